' Edits one garnishee record on this form, doubles the apostrophes in its fields, and saves it,
' after which the form pauses, reloads the name list and turns the lists back on. CreateNew,
' cmdSave_Click and the name-list double-click all save the same way: CheckGarnishees, then
' SaveRecord, then a Thread.Sleep of m_lngTimerMin or m_lngTimerMax chosen by
' m_shoIDFieldsChanged, then PopulateNameList. The Short fields act as 0/1 flags shared by these
' methods. m_shoAddressChanged marks unsaved edits and decides whether the user is asked to save,
' and ClearFields resets it together with m_shoIDFieldsChanged. EnableFields and DisableFields
' switch the same set of controls between editable and read-only.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports VB = Microsoft.VisualBasic

Partial Public Class frmRPGarnishees
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkGroup1 As CheckBox
    Friend WithEvents txtNotes As RichTextBox

	'Flags and Timers
	Private m_shoIsNew As Short
    ''' <summary>
    ''' Set to 0 when CreateNew readies the fields for a new record.
    ''' </summary>
    Private m_shoIsLocked As Short
    ''' <summary>
    ''' A value of 1 means the shown record has unsaved edits; CreateNew and the list double-click
    ''' then ask whether to save, clearing it to 0 before asking so the prompt isn't repeated.
    ''' </summary>
    Private m_shoAddressChanged As Short
    ''' <summary>
    ''' Picks the pause after a save: 0 waits m_lngTimerMin, 1 waits m_lngTimerMax, and every save
    ''' path sets it back to 0 after the pause.
    ''' </summary>
    Private m_shoIDFieldsChanged As Short
    ''' <summary>
    ''' Passed to Thread.Sleep, so it is read as milliseconds and must fit in an Integer when Option
    ''' Strict Off converts it.
    ''' </summary>
    Private m_lngTimerMin As Long
    Private m_lngTimerMax As Long
	''' <summary>
	''' Lets only the first CreateNew after arriving from the "subprime" screen skip the save prompt
	''' and keep the fields; it is set to 1 during that call.
	''' </summary>
	Private m_shoDoneOnce As Short

	
    Private Sub CreateNew()
        'This subroutine creates a new record. If this routine is called when a record
        'is being shown that has already been changed, then the user is asked whether
        'to save the record before clearing the fields in preparation for a new record.

        Dim l_shoReturn As Short
        Dim l_strMsg1 As String
        Dim l_strMsg2 As String
        Dim l_lngStyle As Integer
        Dim l_dlgResponse As MsgBoxResult

        ' On that first call any pending change flag is dropped, so no save prompt appears and
        ' whatever the fields already hold is kept for the new record.
        If p_strFromScreen = "subprime" And m_shoDoneOnce = 0 Then
            m_shoAddressChanged = 0
        End If

        ' New stays disabled until a save turns it back on, which only the Yes branch below does.
        cmdNew.Enabled = False

        If m_shoAddressChanged = 1 Then

            ' Cleared before asking, so answering No discards the edits and the same changes never
            ' prompt twice.
            m_shoAddressChanged = 0
            cmdSave.Enabled = False

            Dim strName As String
            strName = Trim(txtListName.Text)

            l_strMsg1 = "Do you want to save changes to " & strName & "?"
            l_lngStyle = MsgBoxStyle.YesNo
            l_strMsg2 = "Save Name?"

            l_dlgResponse = MsgBox(l_strMsg1, l_lngStyle, l_strMsg2)

            Select Case l_dlgResponse

                ' Only Yes saves; No falls through, and the edits are lost when ClearFields runs
                ' below.
                Case MsgBoxResult.Yes
                    ' Apostrophes are doubled in the text boxes before SaveRecord runs.
                    Call CheckGarnishees()
                    Call SaveRecord()

                    'Wait for the minimum display time after saving the record
                    If m_shoIDFieldsChanged = 0 Then
                        Thread.Sleep(m_lngTimerMin)
                    End If

                    'Wait for the maximum display time after saving the record
                    If m_shoIDFieldsChanged = 1 Then
                        Thread.Sleep(m_lngTimerMax)
                    End If
                    m_shoIDFieldsChanged = 0

                    Call PopulateNameList()

                    cmdNew.Enabled = True

                    lstOtherNames.Enabled = True
                    lstLetters.Enabled = True

                    m_shoIsNew = 0

            End Select

        End If

        ' Set to 1 even after a save in the Yes branch, since the form is now starting a new
        ' record.
        m_shoIsNew = 1
        l_shoReturn = 1

        ' Example: the first call from "subprime" sets l_shoReturn to 0 and skips ClearFields,
        ' while a second call finds m_shoDoneOnce at 1 and clears as usual.
        If p_strFromScreen = "subprime" And m_shoDoneOnce = 0 Then
            l_shoReturn = 0
            m_shoDoneOnce = 1
        End If

        If l_shoReturn = 1 Then
            Call ClearFields()
        End If

        ' ClearFields unchecks chkUpLow, so it is checked here as the default for every new
        ' record, including the uncleared "subprime" case.
        Me.chkUpLow.Checked = True

        Call EnableFields()

        m_shoIsLocked = 0
        txtListName.Focus()

    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        'This subroutine saves the current record being edited and displayed.

        If Trim(txtListName.Text) > "" Then

            ' Reached only when the trimmed list name isn't blank; otherwise the message below is
            ' shown and nothing is saved. Both lists stay off through the save and the pause, so
            ' another record can't be picked mid-save.
            lstOtherNames.Enabled = False
            lstLetters.Enabled = False

            Call CheckGarnishees()
            Call SaveRecord()
            ' ClearFields also resets both change flags and disables Save. m_shoIDFieldsChanged is
            ' kept across this call so the wait below can read it.
            Dim l_shoIDFieldsChanged As Short = m_shoIDFieldsChanged
            Call ClearFields()
            m_shoIDFieldsChanged = l_shoIDFieldsChanged
            ' After a save the form is read-only until New or a double-click on the name list
            ' makes it editable again.
            Call DisableFields()

            'Wait for the minimum display time after saving the record
            If m_shoIDFieldsChanged = 0 Then
                Thread.Sleep(m_lngTimerMin)
            End If
            'Wait for the maximum display time after saving the record
            If m_shoIDFieldsChanged = 1 Then
                Thread.Sleep(m_lngTimerMax)
            End If
            m_shoIDFieldsChanged = 0

            ' Reloaded after the pause, so the list shows the record just saved.
            Call PopulateNameList()

            cmdNew.Enabled = True

            lstOtherNames.Enabled = True
            lstLetters.Enabled = True

            m_shoIsNew = 0

        Else
            MsgBox("You need to fill in the field 'What this Garnishee is known by in list' in order to save!", MsgBoxStyle.Critical, Nothing)

        End If


    End Sub
    Private Sub lstOtherNames_MouseClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lstOtherNames.MouseClick
        ' Delete is offered only while an entry is selected; the double-click handler turns it off
        ' again.
        If lstOtherNames.SelectedIndex > -1 Then
            cmdDelete.Enabled = True
        End If
    End Sub
    Private Sub lstOtherNames_MouseDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lstOtherNames.MouseDoubleClick
        Dim l_strPlainText As String
        Dim l_strName As String

        Dim l_strMsg1 As String
        Dim l_strMsg2 As String
        Dim l_lngStyle As Integer
        Dim l_strName2 As String
        Dim l_dlgResponse As MsgBoxResult

        If lstOtherNames.SelectedIndex > -1 Then

            ' The list text is cut after its last "#", and what remains is treated as the record's
            ' ID. Example: "A#B#17" has length 6 with "#" at 2, so Right keeps 4 characters
            ' ("B#17"); the next pass keeps 2 ("17"). Text with no "#" is kept whole, because
            ' InStr returns 0 and Right takes the full length.
            l_strPlainText = lstOtherNames.Text
            Do
                l_strPlainText = VB.Right(l_strPlainText, Len(l_strPlainText) - InStr(l_strPlainText, "#"))
            Loop While InStr(l_strPlainText, "#") <> 0

            l_strName = l_strPlainText
            lstOtherNames.SelectedIndex = -1

            ' If the clicked entry is the record already shown, nothing reloads and any unsaved
            ' edits stay on screen.
            If txtIdNumber.Text = l_strName Then cmdDelete.Enabled = False : Exit Sub

            If m_shoAddressChanged = 1 Then

                m_shoAddressChanged = 0
                cmdSave.Enabled = False

                l_strName2 = Trim(txtListName.Text)

                l_strMsg1 = "Do you want to save changes to " & l_strName2 & "?"
                ' Unlike CreateNew, this prompt shows the critical icon.
                l_lngStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
                l_strMsg2 = "Save Changes First?"

                l_dlgResponse = MsgBox(l_strMsg1, l_lngStyle, l_strMsg2)

                Select Case l_dlgResponse

                    Case MsgBoxResult.Yes
                        lstOtherNames.Enabled = False
                        lstLetters.Enabled = False

                        Call CheckGarnishees()
                        Call SaveRecord()

                        'Wait for the minimum display time after saving the record
                        If m_shoIDFieldsChanged = 0 Then
                            Thread.Sleep(m_lngTimerMin)
                        End If
                        'Wait for the maximum display time after saving the record
                        If m_shoIDFieldsChanged = 1 Then
                            Thread.Sleep(m_lngTimerMax)
                        End If
                        m_shoIDFieldsChanged = 0

                        Call PopulateNameList()

                        cmdNew.Enabled = True

                        lstOtherNames.Enabled = True
                        lstLetters.Enabled = True

                        m_shoIsNew = 0
                End Select
            End If

            ' ClearFields also resets both change flags, so the loaded record starts out
            ' unchanged.
            Call ClearFields()
            ' The ID is put in txtIdNumber after clearing and before PopulateFields runs.
            txtIdNumber.Text = l_strName
            Call EnableFields()
            Call PopulateFields()
            ' The loaded record now counts as an existing one.
            m_shoIsNew = 0

        End If

        ' The first click of a double-click raises MouseClick, which can enable Delete; it is
        ' turned off here either way.
        cmdDelete.Enabled = False

    End Sub
    Private Sub CommandButtons_MouseLeave(ByVal Sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.MouseLeave, cmdSave.MouseLeave, cmdClose.MouseLeave, cmdDelete.MouseLeave, cmdOpenLetter3.MouseLeave

        'Change the cursor and the back color back to default
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Sender is typed Object, so BackColor is resolved late-bound at run time under Option
        ' Strict Off; this works for each of the listed buttons.
        Sender.BackColor = p_clrBackColorDefault

    End Sub
    Private Sub CommandButtons_MouseMove(ByVal Sender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdNew.MouseMove, cmdSave.MouseMove, cmdClose.MouseMove, cmdDelete.MouseMove, cmdOpenLetter3.MouseMove

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Hand
        Sender.backcolor = p_clrBackColorMove

    End Sub
    Private Sub LinkLabels_MouseLeave(ByVal Sender As System.Object, ByVal eventArgs As System.EventArgs) Handles LinkLabel1.MouseLeave, LinkLabel3.MouseLeave
        'Change the cursor back to default
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub LinkLabels_MouseMove(ByVal Sender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles LinkLabel1.MouseMove, LinkLabel3.MouseMove
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub CheckGarnishees()

        'This subroutine checks all fields for apostrophes and doubles them.

        Dim Strvar As String
        Dim l_strHolder As String
        Dim i As Short

        ' The wait cursor stays on until every field has been processed.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'STRINGS SECTION
        'Take the field and break it down letter by letter.  If the field contains
        'an apostrophe (found using an InStr), every apostrophe is doubled up and
        'the field is replaced by the result.
        Strvar = Trim(txtListName.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            ' Every character is copied, and an extra apostrophe is placed before each apostrophe.
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtListName.Text = l_strHolder
        End If

        Strvar = Trim(txtFullName.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtFullName.Text = l_strHolder
        End If

        Strvar = Trim(txtAddress1.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtAddress1.Text = l_strHolder
        End If

        Strvar = Trim(txtAddress2.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtAddress2.Text = l_strHolder
        End If

        Strvar = Trim(txtContact.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtContact.Text = l_strHolder
        End If

        Strvar = Trim(txtPhone1.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtPhone1.Text = l_strHolder
        End If

        Strvar = Trim(txtPhone2.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtPhone2.Text = l_strHolder
        End If

        Strvar = Trim(txtCell.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtCell.Text = l_strHolder
        End If

        Strvar = Trim(txtFax.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtFax.Text = l_strHolder
        End If

        Strvar = Trim(txtWebSite.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtWebSite.Text = l_strHolder
        End If

        Strvar = Trim(txtEmail.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtEmail.Text = l_strHolder
        End If

        Strvar = Trim(txtNotes.Text)
        If InStr(Strvar, "'") > 0 Then
            l_strHolder = ""
            For i = 1 To Len(Strvar)
                If Mid(Strvar, i, 1) = "'" Then
                    l_strHolder = l_strHolder & "'"
                End If
                l_strHolder = l_strHolder & Mid(Strvar, i, 1)
            Next
            txtNotes.Text = l_strHolder
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Blanks every text field and checkbox, disables both link labels and Save, and resets both
    ''' change flags, while leaving each control's Enabled state alone. Any caller that needs
    ''' m_shoIDFieldsChanged afterwards must keep it first, as cmdSave_Click does. DoEvents lets the
    ''' cleared controls repaint before the caller carries on.
    ''' </summary>
    Private Sub ClearFields()
        txtListName.Text = ""
        txtFullName.Text = ""
        txtContact.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtPhone1.Text = ""
        txtPhone2.Text = ""
        txtCell.Text = ""
        txtFax.Text = ""
        txtWebSite.Text = ""
        txtEmail.Text = ""
        txtNotes.Text = ""
        txtIdNumber.Text = ""
        chkGroup1.Checked = False
        chkGroup2.Checked = False
        chkGroup3.Checked = False
        chkGroup4.Checked = False
        chkGroup5.Checked = False
        chkGroup6.Checked = False
        chkUpLow.Checked = False

        LinkLabel3.Enabled = False
        LinkLabel1.Enabled = False
        m_shoAddressChanged = 0
        m_shoIDFieldsChanged = 0
        cmdSave.Enabled = False
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Turns every editable control on. The link labels are only ever switched on here, never off,
    ''' so turning them off is left to ClearFields and DisableFields.
    ''' </summary>
    Private Sub EnableFields()
        txtFullName.Enabled = True
        txtListName.Enabled = True
        txtContact.Enabled = True
        txtAddress1.Enabled = True
        txtAddress2.Enabled = True
        txtPhone1.Enabled = True
        txtPhone2.Enabled = True
        txtCell.Enabled = True
        txtFax.Enabled = True
        txtWebSite.Enabled = True
        txtEmail.Enabled = True
        txtNotes.Enabled = True
        txtIdNumber.Enabled = True
        chkGroup1.Enabled = True
        chkGroup2.Enabled = True
        chkGroup3.Enabled = True
        chkGroup4.Enabled = True
        chkGroup5.Enabled = True
        chkGroup6.Enabled = True
        chkUpLow.Enabled = True
        ' Any trimmed string that isn't empty compares greater than "", so the website link is
        ' enabled only when that field has text.
        If Trim(txtWebSite.Text) > "" Then
            LinkLabel3.Enabled = True
        End If
        If Trim(txtEmail.Text) > "" Then
            LinkLabel1.Enabled = True
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Makes the record read-only, including both link labels, and pumps messages so the change
    ''' shows at once.
    ''' </summary>
    Private Sub DisableFields()
        txtListName.Enabled = False
        txtFullName.Enabled = False
        txtContact.Enabled = False
        txtAddress1.Enabled = False
        txtAddress2.Enabled = False
        txtPhone1.Enabled = False
        txtPhone2.Enabled = False
        txtCell.Enabled = False
        txtFax.Enabled = False
        txtWebSite.Enabled = False
        txtEmail.Enabled = False
        txtNotes.Enabled = False
        txtIdNumber.Enabled = False
        chkGroup1.Enabled = False
        chkGroup2.Enabled = False
        chkGroup3.Enabled = False
        chkGroup4.Enabled = False
        chkGroup5.Enabled = False
        chkGroup6.Enabled = False
        chkUpLow.Enabled = False
        LinkLabel3.Enabled = False
        LinkLabel1.Enabled = False
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
