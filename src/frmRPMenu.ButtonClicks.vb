' Menu form event handlers that turn button clicks into shared state and then hand off to helper
' routines. List buttons store a key in p_strLastList and call Populate_Main or Populate_Other.
' The add-new, find and change-number buttons set m_shoNewCase to 1, 2 or 3 and clear p_strID.
' With several logs (p_shoMultipleLogs = 1) they show PanelNew with a choice list; otherwise they
' take the first list item and call NewClick at once. Exit and licensing store a destination code
' in m_shoWhereToGo before closing the form.
Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    '********************************************Events for all buttons**********************************************
    '****************************************************************************************************************

    '****************************************************************************************************************
    'Form load event
    '****************************************************************************************************************
    Private Sub frmMenu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intScreenHeight As Integer
        Dim intScreenWidth As Integer
        Dim sizScreen As Size

        ' The wait cursor stays on through SetResolution and the DoEvents pump below; this handler
        ' never resets it to Default.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Normal, not Maximized: the form keeps the size of its controls (AutoSize) and stands centred.
        Me.WindowState = FormWindowState.Normal

        sizScreen = System.Windows.Forms.SystemInformation.PrimaryMonitorSize
        intScreenHeight = sizScreen.Height
        intScreenWidth = sizScreen.Width
        SetResolution()

        ' Lets queued window messages, such as repaints from the resize, run before the handler
        ' finishes.
        System.Windows.Forms.Application.DoEvents()

        ' An empty company ID puts the literal "local" into slot 1 of p_strOnlineID; other slots
        ' are left as they are.
        If p_strCompanyID = "" Then
            p_strOnlineID(1) = "local"
        End If

    End Sub

    '****************************************************************************************************************
    'Check next case button events
    '****************************************************************************************************************
    Private Sub chkUseNextCol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseNextCol.CheckedChanged
        ' Unchecking clears the number box, then still falls through to NextColCaseNumber below.
        If chkUseNextCol.Checked = False Then Me.txtNewCaseNumber.Text = ""
        If chkUseNextCol.Checked Then
            'Create a unique prefix for the account
            If Me.txtNewCaseNumber.Text = m_strColPrefix & m_strNextColCase Then Exit Sub
            Me.txtNewCaseNumber.Text = m_strColPrefix & m_strNextColCase
        End If

        ' Reached both after unchecking and after filling in a changed number, but not on the
        ' early exit above.
        NextColCaseNumber()

    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons. With two buttons at most one is checked, so at least
    ''' one of the first two tests is always true. Every firing therefore unchecks chkUseNextCol,
    ''' which clears the number box through its own handler if it was checked. Each firing disables
    ''' the box too, then enables it again when either option is checked.
    ''' </summary>
    Private Sub rdoColl_Solicit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSolicitation.CheckedChanged, rdoCollection.CheckedChanged
        If rdoCollection.Checked = False Then
            Me.chkUseNextCol.Checked = False
            Me.chkUseNextCol.Enabled = False
        End If
        If rdoSolicitation.Checked = False Then
            Me.chkUseNextCol.Checked = False
            Me.chkUseNextCol.Enabled = False
        End If
        ' These lines come after the disabling blocks, so selecting either option leaves the box
        ' enabled but unchecked.
        If rdoCollection.Checked = True Then Me.chkUseNextCol.Enabled = True
        If rdoSolicitation.Checked = True Then Me.chkUseNextCol.Enabled = True
    End Sub

    ' ##################################################################################################################
    Private Sub cmdContractsOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContractsOut.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The key stored in p_strLastList is the only thing that tells Populate_Other which list
        ' to build; each list button in this file follows the same set-key-then-populate order.
        p_strLastList = "contractsout"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


    '****************************************************************************************************************
    'User defined button events
    '****************************************************************************************************************
    ' ##################################################################################################################
    Private Sub cmdUserDefined1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserDefined1.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "userdefined1"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdUserDefined2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserDefined2.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "userdefined2"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdUserDefined3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserDefined3.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "userdefined3"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdAssigned_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAssigned.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "assigned"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Change number button events
    '****************************************************************************************************************
    Private Sub cmdChangeNumber_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdChangeNumber.Click
        ' The label tells the user what the PanelNew list is for, since the add-new and find
        ' handlers reuse the same panel.
        lblLstNew.Text = "Which Company Gets Change?"
        ' Mode 3 marks a number change; the add-new handler sets 1 and the find handler sets 2, so
        ' NewClick can tell the three apart.
        m_shoNewCase = 3

        ' Cleared first so an ID from an earlier action does not carry over while the user picks
        ' from the panel.
        p_strID = ""
        If p_shoMultipleLogs = 1 Then
            lstNewPool.Visible = False
            lstFindAccount.Visible = False
            lstNewAccount.Visible = True
            PanelNew.Visible = True
        Else
            ' With a single log there is no choice to make. Items(0) raises an out-of-range
            ' exception if lstNewAccount is empty, and the Object item is converted to a String on
            ' assignment.
            p_strID = lstNewAccount.Items(0)
            NewClick()
        End If

    End Sub

    '****************************************************************************************************************
    'Collection button events
    '****************************************************************************************************************
    '******************************************************************************************************************
    Private Sub cmdCollections_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCollections.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "collection"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Satisfied button events
    '****************************************************************************************************************
    Private Sub cmdSatisfied_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSatisfied.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "satisfied"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Closed button events
    '****************************************************************************************************************
    Private Sub cmdClosed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClosed.Click
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "closed"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Credit buttons events
    '****************************************************************************************************************
    Private Sub cmdCreditors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCreditors.Click
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "creditors"
        ' Creditors, debtors and main call Populate_Main; the other list buttons call
        ' Populate_Other.
        Populate_Main()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Debtors button events
    '****************************************************************************************************************
    Private Sub cmdDebtors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDebtors.Click
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "debtors"
        Populate_Main()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Exit option
    '****************************************************************************************************************
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Dim strResponse As MsgBoxResult
        ' DefaultButton2 makes No the default button, so pressing Enter does not close the
        ' program.
        strResponse = MsgBox("Are You Sure You Want To Exit RecoveryPro?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Exit RecoveryPro?")

        If strResponse = MsgBoxResult.Yes Then
            ' Exit stores 0 as the destination; the licensing handler stores 1 before it also
            ' closes this form.
            m_shoWhereToGo = 0
            Me.Close()
        End If
    End Sub

    '****************************************************************************************************************
    '*Find Case Number Button events
    '****************************************************************************************************************
    Private Sub cmdFindCaseNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindCaseNumber.Click
        p_strID = ""
        ' Trim makes a box holding only spaces count as empty, so no search mode is set and no
        ' panel is shown.
        If Trim(txtNewCaseNumber.Text) = "" Then
            MsgBox("You need to enter an Account Number prior to clicking 'Find'", MsgBoxStyle.Information)
            Exit Sub
        End If
        lblLstNew.Text = "Where to Look For Account?"
        m_shoNewCase = 2
        If p_shoMultipleLogs = 1 Then
            lstNewPool.Visible = False
            lstNewAccount.Visible = False
            ' Find uses lstFindAccount, not lstNewAccount, so the choice here is where to search
            ' rather than which company receives the account.
            lstFindAccount.Visible = True
            PanelNew.Visible = True
        Else
            ' Same single-log shortcut as the other panel handlers; an empty lstFindAccount makes
            ' Items(0) throw.
            p_strID = lstFindAccount.Items(0)
            NewClick()
        End If


    End Sub

    Private Sub FindNumber()

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' m_shoAddNew is cleared before the search so FindCaseNumber runs as a lookup, not as part
        ' of adding a record.
        m_shoAddNew = 0
        FindCaseNumber()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Judgments button events
    '****************************************************************************************************************
    Private Sub cmdJudgments_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdJudgments.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "judgment"
        Populate_Other()
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    '****************************************************************************************************************
    'Licensing button events
    '****************************************************************************************************************
    Private Sub cmdLicensing_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLicensing.Click
        ' Zero means no connection; any other value lets the licensing screen open.
        If p_shoHasInternet = 0 Then
            MsgBox("You need an active internet connection to enter the licensing screen!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Connections are closed before the licensing form is shown, because this form normally
        ' closes straight afterwards.
        Call CloseConnections()
        ' Reset to 0 just before Show, so only code that runs while Show is in progress can set it
        ' and keep this menu open.
        p_shoDontCloseMain = 0

        ' Show is modeless and returns once the form is displayed, so the flag check below runs
        ' right away rather than after the licensing form closes.
        frmRPLicense.Show()
        If p_shoDontCloseMain = 0 Then
            ' Destination 1 is stored before Close, so the close path can tell a move to licensing
            ' apart from an exit (0).
            m_shoWhereToGo = 1
            Me.Close()
        End If

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Main button events
    '****************************************************************************************************************
    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        p_strLastList = "main"
        Populate_Main()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '****************************************************************************************************************
    'New case button events
    '****************************************************************************************************************
    Private Sub cmdNewCaseNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewCaseNumber.Click
        p_strID = ""
        ' The same non-blank rule as Find: a number must be typed before the company choice
        ' appears.
        If Trim(txtNewCaseNumber.Text) = "" Then
            MsgBox("You need to enter an Account Number prior to clicking 'Add New'", MsgBoxStyle.Information)
            Exit Sub
        End If

        lblLstNew.Text = "Which Company Gets New Account?"
        ' Mode 1 means the typed number is added as a new account for the chosen company.
        m_shoNewCase = 1
        If p_shoMultipleLogs = 1 Then
            lstNewPool.Visible = False
            lstFindAccount.Visible = False
            lstNewAccount.Visible = True
            PanelNew.Visible = True
        Else
            ' Single-log case: the first lstNewAccount entry becomes p_strID and NewClick runs
            ' without showing PanelNew.
            p_strID = lstNewAccount.Items(0)
            NewClick()
        End If

    End Sub

End Class
