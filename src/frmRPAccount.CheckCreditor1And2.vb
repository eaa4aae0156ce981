' Copies two parallel sets of creditor and contact text boxes into private string fields, trimming
' each value and doubling every apostrophe in it. CheckCreditor1 reads the boxes whose names end
' in 1 into the first field group. CheckCreditor2 does the same for the boxes ending in 2 and
' fills the second group. Both give a blank creditor name the placeholder "UnNamed Creditor" and
' write it back into the text box before reading it. The fields hold the box contents as they were
' at the last call and change only when one of these methods runs again.
Option Strict Off
Option Explicit On

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' First creditor group, filled only by CheckCreditor1. Each field holds the trimmed text of
    ''' its matching box with any apostrophe doubled, so it can be longer than the box text:
    ''' "D'Arcy" is stored as "D''Arcy".
    ''' </summary>
    Private m_strTxtC_CreditorsIDName1 As String 'Contacts : Last
    Private m_strTxtC_PrimaryLastName As String 'Contacts : Last
    Private m_strTxtC_PrimaryFirstName As String 'Contacts : First
    Private m_strTxtC_PrimaryMailname11 As String 'Contacts : Mailname1
    Private m_strTxtC_PrimaryMailname21 As String 'Contacts : Mailname2
    Private m_strTxtC_PrimaryEmail As String 'Contacts : Email
    Private m_strTxtC_PrimaryPhone11 As String 'Contacts : ContactPhone1
    Private m_strTxtC_PrimaryPhone21 As String 'Contacts : ContactPhone2
    Private m_strTxtC_PrimaryAddress11 As String 'Contacts : ContactAddress1
    Private m_strTxtC_PrimaryAddress21 As String 'Contacts : ContactAddress2
    Private m_strTxtC_PrimaryCity As String 'Contacts : ContactCity
    Private m_strTxtC_PrimaryState As String 'Contacts : ContactState
    Private m_strTxtC_PrimaryZip As String 'Contacts : Zip
    Private m_strTxtC_PrimarySSN As String 'Contacts : SSN
    ''' <summary>
    ''' Trimmed, quote-doubled copy of txtCreditorOther1. Unlike the creditor name it gets no
    ''' default, so it stays empty when the box is blank.
    ''' </summary>
    Private m_strTxtCreditorOther As String
    ''' <summary>
    ''' Second creditor group, filled only by CheckCreditor2 from the boxes whose names end in 2, in
    ''' the same way as the fields above.
    ''' </summary>
    Private m_strTxtC_CreditorsIDName2 As String 'Contacts : Last
    Private m_strTxtC_PrimaryLastName2 As String 'Contacts : Last
    Private m_strTxtC_PrimaryFirstName2 As String 'Contacts : First
    Private m_strTxtC_PrimaryMailname12 As String 'Contacts : Mailname1
    Private m_strTxtC_PrimaryMailname22 As String 'Contacts : Mailname2
    Private m_strTxtC_PrimaryEmail2 As String 'Contacts : Email
    Private m_strTxtC_PrimaryPhone12 As String 'Contacts : ContactPhone1
    Private m_strTxtC_PrimaryPhone22 As String 'Contacts : ContactPhone2
    Private m_strTxtC_PrimaryAddress12 As String 'Contacts : ContactAddress1
    Private m_strTxtC_PrimaryAddress22 As String 'Contacts : ContactAddress2
    Private m_strTxtC_PrimaryCity2 As String 'Contacts : ContactCity
    Private m_strTxtC_PrimaryState2 As String 'Contacts : ContactState
    Private m_strTxtC_PrimaryZip2 As String 'Contacts : Zip
    Private m_strTxtC_PrimarySSN2 As String 'Contacts : SSN
    ''' <summary>
    ''' Copy of txtCreditorOther2 after trimming and apostrophe doubling. It is empty when the box
    ''' is blank.
    ''' </summary>
    Private m_strTxtCreditorOther2 As String

    ''' <summary>
    ''' Text boxes for the two creditors. The methods below only read them, except that a blank
    ''' creditor name box gets the placeholder text.
    ''' </summary>
    Friend WithEvents txtC_PrimaryAddress21 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryAddress11 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryState1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryCity1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryPhone11 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryPhone21 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryZip1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimarySSN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryMailname21 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryLastName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryFirstName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryMailname11 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryAddress22 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryAddress12 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryState2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryCity2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryPhone12 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryPhone22 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryZip2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimarySSN2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryMailname22 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryLastName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryFirstName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryMailname12 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_PrimaryEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditorOther2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditorOther1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC_CreditorsIDName2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Captures the first creditor's boxes into the first field group. Each block trims the box
    ''' text and stores it. Only if the text holds an apostrophe does the block rebuild it with each
    ''' apostrophe doubled and overwrite the stored value. The loop counter is a Short, so a trimmed
    ''' value longer than 32,767 characters that contains an apostrophe overflows when the loop
    ''' limit is set.
    ''' </summary>
    Private Sub CheckCreditor1()
        Dim x As String
        Dim y As String
        Dim t As String
        Dim i As Short

        ' Shows the wait cursor while the fields are filled. It is put back to the default only at
        ' the very end, after every field is set.
        Cursor.Current = Cursors.WaitCursor

        'SET CREDITOR NAME
        If Trim(txtC_CreditorsIDName1.Text) = "" Then
            ' The default must be written before the name is read below, so that both the box and
            ' the stored field show the placeholder. A name made only of spaces counts as blank
            ' because it is trimmed before the test.
            txtC_CreditorsIDName1.Text = "UnNamed Creditor"
        End If
        ' x holds the trimmed text that the loop scans. The field gets the same trimmed text now,
        ' so a name with no apostrophe needs no further step.
        x = Trim(txtC_CreditorsIDName1.Text)
        m_strTxtC_CreditorsIDName1 = Trim(txtC_CreditorsIDName1.Text)
        ' InStr returns 0 when no apostrophe is found, which includes an empty string. In that
        ' case the loop is skipped and the plain trimmed value stands.
        If InStr(x, "'") > 0 Then
            y = ""
            ' Builds y one character at a time, adding an extra apostrophe just before each one
            ' found. Trace for "A'B": after i=1 y is "A", at i=2 y becomes "A''", and at i=3 y is
            ' "A''B". The length grows by one for each apostrophe.
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            ' Replaces the plain trimmed value stored above with the doubled version. Every later
            ' block in this method repeats this pattern for its own box and field.
            m_strTxtC_CreditorsIDName1 = y
        End If

        'CREDITOR PRIMARY CONTACT LAST NAME
        x = Trim(txtC_PrimaryLastName1.Text)
        ' Unlike the name, a blank last name is stored as an empty string with no placeholder. The
        ' same holds for every box handled after the name.
        m_strTxtC_PrimaryLastName = Trim(txtC_PrimaryLastName1.Text)
        If InStr(x, "'") > 0 Then
            ' y is cleared before each rebuild because it still holds the result built by the
            ' previous block.
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryLastName = y
        End If

        'CREDITOR PRIMARY CONTACT FIRST NAME
        x = Trim(txtC_PrimaryFirstName1.Text)
        m_strTxtC_PrimaryFirstName = Trim(txtC_PrimaryFirstName1.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryFirstName = y
        End If

        'CREDITOR PRIMARY CONTACT MAILNAME 1
        x = Trim(txtC_PrimaryMailname11.Text)
        m_strTxtC_PrimaryMailname11 = Trim(txtC_PrimaryMailname11.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryMailname11 = y
        End If

        'CREDITOR PRIMARY CONTACT MAIL 2
        x = Trim(txtC_PrimaryMailname21.Text)
        m_strTxtC_PrimaryMailname21 = Trim(txtC_PrimaryMailname21.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryMailname21 = y
        End If

        'CREDITOR PRIMARY CONTACT EMAIL
        x = Trim(txtC_PrimaryEmail1.Text)
        ' An e-mail or phone value is treated as plain text here. Only trimming and apostrophe
        ' doubling are applied, with no check of its format.
        m_strTxtC_PrimaryEmail = Trim(txtC_PrimaryEmail1.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryEmail = y
        End If

        'CREDITOR PRIMARY CONTACT PHONE 1
        x = Trim(txtC_PrimaryPhone11.Text)
        m_strTxtC_PrimaryPhone11 = Trim(txtC_PrimaryPhone11.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryPhone11 = y
        End If

        'CREDITOR PRIMARY CONTACT PHONE 2
        x = Trim(txtC_PrimaryPhone21.Text)
        m_strTxtC_PrimaryPhone21 = Trim(txtC_PrimaryPhone21.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryPhone21 = y
        End If

        'CREDITOR ADDRESS 1
        x = Trim(txtC_PrimaryAddress11.Text)
        ' Trim removes only leading and trailing spaces, so spaces inside an address are kept: "
        ' 12  Elm St " is stored as "12  Elm St".
        m_strTxtC_PrimaryAddress11 = Trim(txtC_PrimaryAddress11.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryAddress11 = y
        End If

        'CREDITOR ADDRESS 2
        x = Trim(txtC_PrimaryAddress21.Text)
        m_strTxtC_PrimaryAddress21 = Trim(txtC_PrimaryAddress21.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryAddress21 = y
        End If

        'CREDITOR CITY
        x = Trim(txtC_PrimaryCity1.Text)
        m_strTxtC_PrimaryCity = Trim(txtC_PrimaryCity1.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryCity = y
        End If

        'CREDITOR STATE
        x = Trim(txtC_PrimaryState1.Text)
        m_strTxtC_PrimaryState = Trim(txtC_PrimaryState1.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryState = y
        End If

        'CREDITOR ZIP
        x = Trim(txtC_PrimaryZip1.Text)
        m_strTxtC_PrimaryZip = Trim(txtC_PrimaryZip1.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryZip = y
        End If

        'CREDITOR SSN
        x = Trim(txtC_PrimarySSN1.Text)
        ' The SSN is stored as typed apart from trimming and apostrophe doubling, so any dashes or
        ' spaces inside it are kept.
        m_strTxtC_PrimarySSN = Trim(txtC_PrimarySSN1.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimarySSN = y
        End If

        'Creditor Other Lender
        x = Trim(txtCreditorOther1.Text)
        ' Fields are filled in the order of these blocks. If reading a box raises an error, the
        ' fields after it keep their values from the previous call, and this method does not reset
        ' the wait cursor.
        m_strTxtCreditorOther = Trim(txtCreditorOther1.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtCreditorOther = y
        End If

        '--------------------------------------------------------------------------------------------
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Does the same for the second creditor, with the same steps in the same order. It reads the
    ''' boxes ending in 2 and writes only the second field group, so the two methods never touch
    ''' each other's fields.
    ''' </summary>
    Private Sub CheckCreditor2()
        Dim x As String
        Dim y As String
        Dim t As String
        Dim i As Short

        ' Wait cursor as in CheckCreditor1. Calling both methods one after the other sets and
        ' resets it twice.
        Cursor.Current = Cursors.WaitCursor

        'SET CREDITOR NAME
        If Trim(txtC_CreditorsIDName2.Text) = "" Then
            ' The second creditor gets the same placeholder as the first. If both names are blank,
            ' the two stored names end up equal after both methods run.
            txtC_CreditorsIDName2.Text = "UnNamed Creditor"
        End If
        x = Trim(txtC_CreditorsIDName2.Text)
        m_strTxtC_CreditorsIDName2 = Trim(txtC_CreditorsIDName2.Text)
        ' Doubling applies only when an apostrophe is present. For example, "Smith & Sons" is
        ' stored unchanged, while "O'Hara's" becomes "O''Hara''s".
        If InStr(x, "'") > 0 Then
            y = ""
            ' The loop reads Len(x) once when it starts, so its limit is the trimmed length before
            ' any apostrophes are added. Growing y does not extend the loop.
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_CreditorsIDName2 = y
        End If

        'CREDITOR PRIMARY CONTACT LAST NAME
        x = Trim(txtC_PrimaryLastName2.Text)
        m_strTxtC_PrimaryLastName2 = Trim(txtC_PrimaryLastName2.Text)
        If InStr(x, "'") > 0 Then
            ' y is emptied again so the last name is not appended to the creditor name built in
            ' the block above.
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryLastName2 = y
        End If

        'CREDITOR PRIMARY CONTACT FIRST NAME
        x = Trim(txtC_PrimaryFirstName2.Text)
        m_strTxtC_PrimaryFirstName2 = Trim(txtC_PrimaryFirstName2.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryFirstName2 = y
        End If

        'CREDITOR PRIMARY CONTACT MAILNAME 1
        x = Trim(txtC_PrimaryMailname12.Text)
        m_strTxtC_PrimaryMailname12 = Trim(txtC_PrimaryMailname12.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryMailname12 = y
        End If

        'CREDITOR PRIMARY CONTACT MAIL 2
        x = Trim(txtC_PrimaryMailname22.Text)
        m_strTxtC_PrimaryMailname22 = Trim(txtC_PrimaryMailname22.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryMailname22 = y
        End If

        'CREDITOR PRIMARY CONTACT EMAIL
        x = Trim(txtC_PrimaryEmail2.Text)
        m_strTxtC_PrimaryEmail2 = Trim(txtC_PrimaryEmail2.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryEmail2 = y
        End If

        'CREDITOR PRIMARY CONTACT PHONE 1
        x = Trim(txtC_PrimaryPhone12.Text)
        m_strTxtC_PrimaryPhone12 = Trim(txtC_PrimaryPhone12.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryPhone12 = y
        End If

        'CREDITOR PRIMARY CONTACT PHONE 2
        x = Trim(txtC_PrimaryPhone22.Text)
        m_strTxtC_PrimaryPhone22 = Trim(txtC_PrimaryPhone22.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryPhone22 = y
        End If

        'CREDITOR ADDRESS 1
        x = Trim(txtC_PrimaryAddress12.Text)
        m_strTxtC_PrimaryAddress12 = Trim(txtC_PrimaryAddress12.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryAddress12 = y
        End If

        'CREDITOR ADDRESS 2
        x = Trim(txtC_PrimaryAddress22.Text)
        ' A blank second address line is stored as an empty string rather than skipped. This
        ' clears any value left from an earlier call.
        m_strTxtC_PrimaryAddress22 = Trim(txtC_PrimaryAddress22.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryAddress22 = y
        End If

        'CREDITOR CITY
        x = Trim(txtC_PrimaryCity2.Text)
        m_strTxtC_PrimaryCity2 = Trim(txtC_PrimaryCity2.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryCity2 = y
        End If

        'CREDITOR STATE
        x = Trim(txtC_PrimaryState2.Text)
        m_strTxtC_PrimaryState2 = Trim(txtC_PrimaryState2.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryState2 = y
        End If

        'CREDITOR ZIP
        x = Trim(txtC_PrimaryZip2.Text)
        m_strTxtC_PrimaryZip2 = Trim(txtC_PrimaryZip2.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimaryZip2 = y
        End If

        'CREDITOR SSN
        x = Trim(txtC_PrimarySSN2.Text)
        ' Like the first creditor's SSN, this keeps every inner character. Only the outer spaces
        ' are removed and each apostrophe is doubled.
        m_strTxtC_PrimarySSN2 = Trim(txtC_PrimarySSN2.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            m_strTxtC_PrimarySSN2 = y
        End If

        'Creditor Other Lender
        x = Trim(txtCreditorOther2.Text)
        ' This is the last box read for the second creditor. Like the first group's other-lender
        ' field, it has no default.
        m_strTxtCreditorOther2 = Trim(txtCreditorOther2.Text)
        If InStr(x, "'") > 0 Then
            y = ""
            For i = 1 To Len(x)
                t = Mid(x, i, 1)
                If t = "'" Then
                    y = y & "'"
                End If
                y = y & t
            Next i
            ' The doubled form exists only in the field. txtCreditorOther2 itself still shows the
            ' single apostrophes the user typed.
            m_strTxtCreditorOther2 = y
        End If

        '--------------------------------------------------------------------------------------------
        Cursor.Current = Cursors.Default
    End Sub

End Class
