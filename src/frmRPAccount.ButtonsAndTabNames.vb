' Groups the form's command buttons so they can be enabled or disabled together, and builds the
' debtor tab and radio-button captions from the debtor name boxes. When a debtor or attorney field
' loses focus, its text is passed to UpLow through the shared m_strSender field and read back from
' it, so that field must be set just before each UpLow call. The debtor handler also keeps the
' mailing name in step with the names, and keeps the last-seen trimmed names in two fields to
' detect edits.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb

Imports System.Security.Cryptography
Imports WshShortcut = IWshRuntimeLibrary.WshShortcut

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ' Debtor/Account
    Dim m_strDebtor1LastNameChanged As String
    ''' <summary>
    ''' These two fields hold the trimmed first and last names from the previous Leave. Both start
    ''' as Nothing, which VB string comparison treats as "", so leaving two empty boxes the first
    ''' time does not count as a change.
    ''' </summary>
    Dim m_strDebtor1FirstNameChanged As String
    ''' <summary>
    ''' Carries text into UpLow and its result back out; it is only meaningful between setting it
    ''' and reading it back.
    ''' </summary>
    Dim m_strSender As String

    Public WithEvents cmdLockUnlock As Button
    Friend WithEvents cmdCancel As Button
    Public WithEvents cmdSave As Button
    Public WithEvents cmdLockUnlockCreditor1 As Button
    Public WithEvents cmdRecordPayment As Button
    Public WithEvents cmdLockUnlockDebtor As Button
    Public WithEvents cmdRemove As Button
    Friend WithEvents cmdViewAllPayments As Button
    Friend WithEvents cmdMonthlyStatement1 As Button
    Friend WithEvents cmdStatementOfAccount1 As Button
    Friend WithEvents cmdPayAsYouGo1 As Button
    Friend WithEvents cmdJDStatementOfAccount As Button
    Friend WithEvents cmdPayAsYouGo As Button
    Friend WithEvents cmdStatementOfAccount As Button
    Friend WithEvents cmdMonthlyStatement As Button
    Public WithEvents cmdLockUnlockCreditor2 As Button
    Public WithEvents cmdOpenLetter3 As Button
    Public WithEvents cmdPrint As Button
    Public WithEvents cmdNext As Button
    Public WithEvents cmdPrevious As Button
    Friend WithEvents cmdRequestClose As Button
    Friend WithEvents cmdSpellCheck1 As Button
    Friend WithEvents cmdSpellCheck2 As Button
    Friend WithEvents cmdSpellCheck As Button
    Friend WithEvents cmdSpellCheck3 As Button
    Friend WithEvents cmdSubmit As Button
    Friend WithEvents cmdSubmit1 As Button
    Friend WithEvents cmdSubmit2 As Button
    Friend WithEvents cmdSubprime As Button
    Friend WithEvents cmdPopRestore As Button
    Friend WithEvents cmdMoveJC1 As Button
    Friend WithEvents cmdViewNotes As Button

    ''' <summary>
    ''' Turns every listed control on unconditionally, so any button disabled for another reason
    ''' becomes enabled again. The list matches DisableButtons item for item, and a control added to
    ''' one list should be added to the other.
    ''' </summary>
    Private Sub EnableButtons()
        chkSaveOnNext.Enabled = True
        cmdPrevious.Enabled = True
        cmdNext.Enabled = True
        cmdSave.Enabled = True
        cmdSubprime.Enabled = True

        cmdCourtsSheriffs.Enabled = True
        cmdOtherAddresses.Enabled = True
        cmdRequestClose.Enabled = True
        cmdCancel.Enabled = True
        cmdMoveJC1.Enabled = True
        cmdPopRestore.Enabled = True
        cmdLockUnlock.Enabled = True
        cmdLockUnlockCreditor1.Enabled = True
        cmdLockUnlockCreditor2.Enabled = True
        cmdLockUnlockDebtor.Enabled = True
        cmdRecordPayment.Enabled = True
        cmdRemove.Enabled = True
        cmdDeleteAccount.Enabled = True
        cmdViewAllPayments.Enabled = True
        cmdNewGarnishees.Enabled = True
        cmdViewNotes.Enabled = True
        cmdAddGarnishment.Enabled = True
        cmdDeleteGarn.Enabled = True

        cmdSubprime.Enabled = True
        cmdCourtsSheriffs.Enabled = True
        cmdOtherAddresses.Enabled = True
        cmdNewEmployOrBank1.Enabled = True
        cmdNewEmployOrBank2.Enabled = True
        cmdPayAsYouGo.Enabled = True
        cmdPayAsYouGo1.Enabled = True
        cmdMonthlyStatement.Enabled = True
        cmdMonthlyStatement1.Enabled = True
        cmdStatementOfAccount.Enabled = True
        cmdStatementOfAccount1.Enabled = True
        cmdJDStatementOfAccount.Enabled = True
        cmdPrint.Enabled = True
        cmdOpenLetter3.Enabled = True

        cmdSpellCheck.Enabled = True
        cmdSpellCheck1.Enabled = True
        cmdSpellCheck2.Enabled = True
        cmdSpellCheck3.Enabled = True
        cmdSubmit.Enabled = True
        cmdSubmit1.Enabled = True
        cmdSubmit2.Enabled = True

    End Sub

    ''' <summary>
    ''' Mirror of EnableButtons; pairing the two calls brings the same set of controls back on.
    ''' </summary>
    Private Sub DisableButtons()
        chkSaveOnNext.Enabled = False
        cmdPrevious.Enabled = False
        cmdNext.Enabled = False
        cmdSave.Enabled = False
        cmdSubprime.Enabled = False

        cmdCourtsSheriffs.Enabled = False
        cmdOtherAddresses.Enabled = False
        cmdRequestClose.Enabled = False
        cmdCancel.Enabled = False
        cmdMoveJC1.Enabled = False
        cmdPopRestore.Enabled = False
        cmdLockUnlock.Enabled = False
        cmdLockUnlockCreditor1.Enabled = False
        cmdLockUnlockCreditor2.Enabled = False
        cmdLockUnlockDebtor.Enabled = False
        cmdRecordPayment.Enabled = False
        cmdRemove.Enabled = False
        cmdDeleteAccount.Enabled = False
        cmdViewAllPayments.Enabled = False
        cmdNewGarnishees.Enabled = False
        cmdViewNotes.Enabled = False
        cmdAddGarnishment.Enabled = False
        cmdDeleteGarn.Enabled = False

        cmdSubprime.Enabled = False
        cmdCourtsSheriffs.Enabled = False
        cmdOtherAddresses.Enabled = False
        cmdNewEmployOrBank1.Enabled = False
        cmdNewEmployOrBank2.Enabled = False
        cmdPayAsYouGo.Enabled = False
        cmdPayAsYouGo1.Enabled = False
        cmdMonthlyStatement.Enabled = False
        cmdMonthlyStatement1.Enabled = False
        cmdStatementOfAccount.Enabled = False
        cmdStatementOfAccount1.Enabled = False
        cmdJDStatementOfAccount.Enabled = False
        cmdPrint.Enabled = False
        cmdOpenLetter3.Enabled = False

        cmdSpellCheck.Enabled = False
        cmdSpellCheck1.Enabled = False
        cmdSpellCheck2.Enabled = False
        cmdSpellCheck3.Enabled = False
        cmdSubmit.Enabled = False
        cmdSubmit1.Enabled = False
        cmdSubmit2.Enabled = False

    End Sub

    ''' <summary>
    ''' Builds "Last, First" and adds the comma only when a first name exists. Trim removes spaces
    ''' but not the comma, so last "" with first "Ann" gives ", Ann". The radio button gets the full
    ''' name, while the tab caption is cut to 20 characters and padded with two spaces on each side.
    ''' </summary>
    Private Sub NameDebtorTab1()

        Dim Name As String
        Name = txtD_LAST_NAME1.Text
        If txtD_FIRST_NAME1.Text > "" Then
            Name = Name & ", "
        End If
        Name = Name & txtD_FIRST_NAME1.Text
        Name = Trim(Name)
        rdoDebtor1.Text = Name
        If Len(Name) > 20 Then
            Name = Microsoft.VisualBasic.Left(Name, 20)
        End If
        ' An empty name leaves the tab's previous caption in place rather than blanking it.
        If Name > "" Then
            TabDebtor1.Text = "  " & Name & "  "
        End If
    End Sub

    ''' <summary>
    ''' Same rules as NameDebtorTab1, applied to the second debtor's boxes and controls.
    ''' </summary>
    Private Sub NameDebtorTab2()
        Dim Name As String
        Name = txtD_LAST_NAME2.Text
        If txtD_FIRST_NAME2.Text > "" Then
            Name = Name & ", "
        End If
        Name = Name & txtD_FIRST_NAME2.Text
        Name = Trim(Name)
        rdoDebtor2.Text = Name
        If Len(Name) > 20 Then
            Name = Microsoft.VisualBasic.Left(Name, 20)
        End If
        If Name > "" Then
            TabDebtor2.Text = "  " & Name & "  "
        End If
    End Sub

    ''' <summary>
    ''' Runs for both first-name and last-name boxes, so the handler reads the box from sender,
    ''' which is late-bound.
    ''' </summary>
    Private Sub Debtor1Name_Leave(sender As Object, e As EventArgs) Handles txtD_LAST_NAME1.Leave, txtD_FIRST_NAME1.Leave

        ' Recasing happens only when the checkbox is ticked and the box is not blank. The text is
        ' trimmed and lowercased before UpLow sees it.
        If chkUpLowD1.Checked = True And Trim(sender.text) > "" Then
            m_strSender = Trim(LCase(sender.text))
            UpLow()
            sender.text = m_strSender
        End If

        ' A blank mailing name, or one equal to just the last or just the first name, is rebuilt
        ' as "First Last". Any other customised mailing name survives this step.
        If Trim(txtD_MAILNAME1.Text) = "" Or
            Trim(txtD_MAILNAME1.Text) = Trim(txtD_LAST_NAME1.Text) Or
            Trim(txtD_MAILNAME1.Text) = Trim(txtD_FIRST_NAME1.Text) Then
            txtD_MAILNAME1.Text = Trim(txtD_FIRST_NAME1.Text & " " & txtD_LAST_NAME1.Text)
        End If

        ' Any change to either name since the last Leave overwrites the mailing name, even a
        ' customised one. The new names are then stored, so leaving again without edits changes
        ' nothing.
        If Trim(txtD_LAST_NAME1.Text) <> m_strDebtor1LastNameChanged Or
            Trim(txtD_FIRST_NAME1.Text) <> m_strDebtor1FirstNameChanged Then
            'something changed
            txtD_MAILNAME1.Text = Trim(txtD_FIRST_NAME1.Text & " " & txtD_LAST_NAME1.Text)
            m_strDebtor1LastNameChanged = Trim(txtD_LAST_NAME1.Text)
            m_strDebtor1FirstNameChanged = Trim(txtD_FIRST_NAME1.Text)
        End If

        ' This is called after recasing so the captions show the final text.
        NameDebtorTab1()

        ' This is called last so it sees the updated names and mailing name.
        PopDebtorPullName()
    End Sub


    ''' <summary>
    ''' Unlike the debtor handler, this has no checkbox or blank check. Every Leave sends the
    ''' trimmed, lowercased text through UpLow and writes it back.
    ''' </summary>
    Private Sub Attorney_Leave(sender As Object, e As EventArgs) Handles txtAttorney.Leave, txtAttorneyAddress.Leave
        m_strSender = Trim(LCase(sender.text))
        UpLow()
        sender.text = m_strSender
    End Sub

End Class
