' Steps back and forth through the rows of m_recSelectContact, one account at a time, and resets
' the form between accounts. Next and Previous share one sequence. They check the bound, show a
' wait cursor and disable the buttons, optionally save, and move m_shoRowNumber. They then read
' the row's account number and database number into p_strAccountNumber and p_shoDataBase. After
' that they run the close, clear, disable and variable-reset routines before DoOnLoad and
' DoOnShown fill the form again. The Clear routines below empty text boxes, untick check boxes and
' empty list items. They restore default captions and set each per-record module field back to
' zero or an empty string, so nothing from the account being left carries into the next one.
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Partial Public Class frmRPAccount
    Inherits Form

    ''' <summary>
    ''' Moves to the row after m_shoRowNumber and reloads the whole form for it; cmdPrevious_Click
    ''' runs the same sequence in the other direction.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        '****************************************************************************************
        'The user has selected the next record in the recordset to be displayed.                 *
        '****************************************************************************************
        Dim shoCurrentClient As Short
        Dim strNewClient As String
        ' Keeps the database number of the account being left so that it can be compared after the
        ' new row's value is read.
        shoCurrentClient = p_shoDataBase

        ' This stops at the last row, so the row index never passes Rows.Count - 1 (nor moves in
        ' an empty list).
        If m_shoRowNumber >= m_recSelectContact.Rows.Count - 1 Then
            Exit Sub
        End If
        ' The wait cursor and DisableButtons come before any saving or loading, so the user cannot
        ' click again while the reload runs.
        Cursor.Current = Cursors.WaitCursor
        DisableButtons()
        ' Processes pending window messages so that the wait cursor and disabled buttons are
        ' painted before the long reload blocks the UI thread.
        Application.DoEvents()

        ' SaveAll runs before the index moves, while m_shoRowNumber and p_strAccountNumber still
        ' refer to the account currently on screen.
        If chkSaveOnNext.Checked = True Then
            SaveAll()
        End If
        ' The box is ticked again after every move, so unticking it skips the save for a single
        ' move only.
        chkSaveOnNext.Checked = True

        ' For example, with 5 rows and the form on index 2 (shown as "3 of 5"), the index becomes
        ' 3; the guard above stopped the click at index 4.
        m_shoRowNumber = m_shoRowNumber + 1

        ' Both values are trimmed because the label and later lookups use them as plain keys;
        ' ToString turns a DBNull into an empty string.
        p_strAccountNumber = Trim(m_recSelectContact.Rows(m_shoRowNumber).Item("AccountNo").ToString)
        strNewClient = Trim(m_recSelectContact.Rows(m_shoRowNumber).Item("strDatabase").ToString)
        ' Val reads the leading number of the string, so "7" gives 7 and text with no leading
        ' digits gives 0.
        p_shoDataBase = Val(strNewClient)
        ' Order matters: DoOnClose runs for the old state, then every screen area is cleared and
        ' locked, and only then are the module fields reset and DoOnLoad called for the new
        ' account.
        DoOnClose()
        ClearAll()
        ClearCreditor1()
        ClearCreditor2()
        ClearDebtor1()
        ClearDebtor2()
        ClearDebtor1Letters()
        ClearDebtor2Letters()
        ClearDebtorExam()
        ClearGarnishment()
        ClearSolicitationLetters()
        ClearFields1()
        ClearPayment1()
        ClearJudgment()
        DisableCreditor1()
        DisableCreditor2()
        DisableDebtor1()
        DisableDebtor2()
        DisableDebtor1Letters()
        DisableDebtor2Letters()
        ' Module fields are reset after the controls are emptied and before DoOnLoad, so loading
        ' starts from zeroed flags and empty IDs.
        ClearVaribles()
        DoOnLoad()
        ' DoOnShownOnce runs only when the new row belongs to a different database; for example,
        ' moving from a row with strDatabase "3" to another "3" skips it, while moving to "5" runs
        ' it.
        If shoCurrentClient <> p_shoDataBase Then
            DoOnShownOnce()
        End If

        DoOnShown()
        ' The index is zero-based, so index 0 in a list of 10 rows shows "Record #: 1 of 10".
        lblDebtorCount.Text = "Record #: " & CStr(m_shoRowNumber + 1) & " of " & m_recSelectContact.Rows.Count
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Moves to the row before m_shoRowNumber and reloads the form; the steps match cmdNext_Click
    ''' apart from the bound check and the decrement.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevious.Click
        '****************************************************************************************
        'The user has selected the pervious record in the recordset to be displayed.               *
        '****************************************************************************************
        Dim shoCurrentClient As Short
        Dim strNewClient As String

        shoCurrentClient = p_shoDataBase

        ' At index 0 nothing happens, which also covers an empty list while the index is still 0.
        If m_shoRowNumber = 0 Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        DisableButtons()
        Application.DoEvents()

        ' Saving happens before the index changes, so SaveAll still sees the account that is being
        ' left.
        If chkSaveOnNext.Checked = True Then
            SaveAll()
        End If
        chkSaveOnNext.Checked = True

        ' For example, from index 3 ("4 of 5") the index becomes 2 and the label will read "3 of
        ' 5".
        m_shoRowNumber = m_shoRowNumber - 1

        p_strAccountNumber = Trim(m_recSelectContact.Rows(m_shoRowNumber).Item("AccountNo").ToString)
        strNewClient = Trim(m_recSelectContact.Rows(m_shoRowNumber).Item("strDatabase").ToString)

        ' A strDatabase value that does not start with digits gives 0 here, and the comparison
        ' below treats that as a change of database if the previous value was not 0.
        p_shoDataBase = Val(strNewClient)

        DoOnClose()
        ClearAll()
        ClearCreditor1()
        ClearCreditor2()
        ClearDebtor1()
        ClearDebtor2()
        ClearDebtor1Letters()
        ClearDebtor2Letters()
        ClearDebtorExam()
        ClearGarnishment()
        ClearSolicitationLetters()
        ClearFields1()
        ClearPayment1()
        ClearJudgment()
        DisableCreditor1()
        DisableCreditor2()
        DisableDebtor1()
        DisableDebtor2()
        DisableDebtor1Letters()
        DisableDebtor2Letters()
        ClearVaribles()
        DoOnLoad()
        ' The same rule as in cmdNext_Click applies: the once-per-database setup is repeated only
        ' when the database number actually changes.
        If shoCurrentClient <> p_shoDataBase Then
            DoOnShownOnce()
        End If
        DoOnShown()
        lblDebtorCount.Text = "Record #: " & CStr(m_shoRowNumber + 1) & " of " & m_recSelectContact.Rows.Count
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resets the form's per-record module fields. Numeric flags get vbEmpty, whose value is 0, and
    ''' strings get "". Both navigation handlers call it after the Clear routines and before
    ''' DoOnLoad. A new per-record field needs a line here, or its value will carry over to the next
    ''' account.
    ''' </summary>
    Public Sub ClearVaribles()
        m_shoWhereToGo = vbEmpty
        m_shoFirstTime = vbEmpty
        m_strAccountNumber = ""
        m_shoDebtor1Changed = vbEmpty
        m_shoDebtor2Changed = vbEmpty
        m_shoCreditor1Changed = vbEmpty
        m_shoCreditor2Changed = vbEmpty
        m_shoSolicitationLettersChanged = vbEmpty
        m_shoDebtor1LettersChanged = vbEmpty
        m_shoDebtor2LettersChanged = vbEmpty
        m_shoJudgmentChanged = vbEmpty
        m_shoUserDefinedChanged = vbEmpty
        m_shoPaymentChanged = vbEmpty
        m_shoFromTypeChange = vbEmpty
        m_strDebtor1ID = ""
        m_strDebtor2ID = ""
        m_strCreditor1ID = ""
        m_strCreditor2ID = ""
        m_shoGotError = vbEmpty
        m_shoOnShow = vbEmpty
        m_shoLastPop = vbEmpty
        m_shoAccountType = vbEmpty
        m_shoLetterChanged1 = vbEmpty
        m_shoDebtor1New = vbEmpty
        m_shoDebtor2New = vbEmpty
        m_shoIsLockedC1 = vbEmpty
        m_shoIsLockedC2 = vbEmpty
        m_strWhoOpenedC1 = ""
        m_strWhoOpenedC2 = ""
        m_shoIsLockedD1 = vbEmpty
        m_strWhoOpenedD1 = ""
        m_shoIsLockedD2 = vbEmpty
        m_strWhoOpenedD2 = ""
        m_shoIsLockedJ = vbEmpty
        m_strWhoOpenedJ = ""
        m_shoSkipUpdate = vbEmpty
        m_shoStatusBar = vbEmpty
        m_shoIsRemove = vbEmpty
        m_strSQL = ""
        m_shoTimer1 = vbEmpty
        m_strCreditorID = ""
        m_strC_CreditorsIDName = ""
        m_strC_PrimaryLastName = ""
        m_strC_PrimaryFirstName = ""
        m_strC_PrimaryMailname = ""
        m_strC_PrimaryMailname2 = ""
        m_strC_PrimaryEmail = ""
        m_strC_PrimaryPhone1 = ""
        m_strC_PrimaryPhone2 = ""
        m_strC_PrimaryAddress1 = ""
        m_strC_PrimaryAddress2 = ""
        m_strC_PrimaryCity = ""
        m_strC_PrimaryState = ""
        m_strC_PrimaryZip = ""
        m_strReasonForClose = ""
        ' Set to the literal 0, which is the same value vbEmpty gives the other flags.
        m_shoInsertPayment = 0
        m_shoCheckFirst = vbEmpty
        m_strUserId = ""
        m_shoIsGarnishMarked = vbEmpty
        m_shoIsMarked = vbEmpty

    End Sub

    ''' <summary>
    ''' Empties every judgment-screen control and the related list and combo items. It restores the
    ''' generic User Defined captions and finishes by clearing the user-defined text boxes.
    ''' </summary>
    Private Sub ClearJudgment()
        '****************************************************************************************
        'This subroutine clears the fields on the Judgment screen.                               *
        '****************************************************************************************

        lblAccountNumber.Text = ""
        txtCaseNumber.Text = ""
        txtJCAgreementName.Text = ""
        txtJDAgreementName.Text = ""
        cboPNameLine1.Text = ""
        cboPNameLine2.Text = ""
        cboPNameLine3.Text = ""
        cboPlain1Address.Text = ""
        cboPlain2Address.Text = ""
        cboPlain3Address.Text = ""
        cboDNameLine1.Text = ""
        cboDNameLine2.Text = ""
        cboDNameLine3.Text = ""
        cboDef1Address.Text = ""
        cboDef2Address.Text = ""
        cboDef3Address.Text = ""
        cboCourt.Text = ""
        txtCourtAddress.Text = ""
        txtCountyPrefix.Text = ""
        txtCountyPostfix.Text = ""
        txtCounty.Text = ""
        txtState.Text = ""
        txtAmount.Text = ""
        txtAwardDate.Text = ""
        txtInterestDate.Text = ""
        txtAPR.Text = ""
        chkCompoundAPR.Checked = False
        txtCourtCost.Text = ""
        chkCourtCostInterest.Checked = False
        txtOJCFees.Text = ""
        txtCreditorFees.Text = ""
        txtAttorneyFees.Text = ""
        txtPreJudgmentInterest.Text = ""
        txtCollected.Text = ""
        cboJudgeType.Text = ""
        txtSOL.Text = ""
        txtSOLStartDate.Text = ""
        txtCourtOrderedPayment.Text = ""
        txtMemo.Text = ""
        txtNewNotes.Text = ""
        txtClientNotes.Text = ""
        txtAgreementSent.Text = ""
        txtFollowUp1.Text = ""
        txtFollowUp2.Text = ""
        txtAgreementReceived.Text = ""
        txtAgreementExpires.Text = ""
        txtClosedDate.Text = ""
        txtReasonForClose.Text = ""
        txtSatisfiedDate.Text = ""
        ' vbFalse has the value 0, so assigning it to Checked converts to False, the same as the
        ' Boolean assignments above.
        chkActiveDebtorExam.Checked = vbFalse
        chkPossDebtorExam.Checked = vbFalse
        chkActiveExecution.Checked = vbFalse
        chkActivePayments.Checked = vbFalse
        chkMarked.Checked = vbFalse
        chkMarkedPrint.Checked = vbFalse
        txtCreditorsIDName1.Text = ""
        txtCreditorsIDName2.Text = ""
        txtJudgmentCreditor1ID.Text = ""
        txtJudgmentCreditor2ID.Text = ""
        txtJC_Fee.Text = ""
        txtMy_Fee.Text = ""
        txtPrincipalPerC1.Text = ""
        txtPrincipalPerC2.Text = ""
        txtOJCFeesPerC1.Text = ""
        txtOJCFeesPerC2.Text = ""
        txtCostsPerC1.Text = ""
        txtCostsPerC2.Text = ""
        txtAttorney.Text = ""
        txtAttorneyAddress.Text = ""
        txtAttorneyPhone.Text = ""
        txtMaxPayC1.Text = ""
        txtMaxPayC2.Text = ""
        txtAccountValue.Text = ""
        txtOriginalAccountStatus.Text = ""
        txtSettlement.Text = ""
        cboCollectionType.Text = ""
        lblWhoAssigned.Text = ""
        txtReviewDate1.Text = ""
        txtReviewDate2.Text = ""
        txtReviewDate3.Text = ""
        txtReviewDate4.Text = ""
        txtReviewDate5.Text = ""
        txtReviewDate6.Text = ""
        txtReviewDate7.Text = ""
        txtReviewDate8.Text = ""
        txtReviewDate9.Text = ""
        txtReviewDate10.Text = ""
        cboReviewAssigned1.Text = ""
        cboReviewAssigned2.Text = ""
        cboReviewAssigned3.Text = ""
        cboReviewAssigned4.Text = ""
        cboReviewAssigned5.Text = ""
        cboReviewAssigned6.Text = ""
        cboReviewAssigned7.Text = ""
        cboReviewAssigned8.Text = ""
        cboReviewAssigned9.Text = ""
        cboReviewAssigned10.Text = ""
        txtReviewDescription1.Text = ""
        txtReviewDescription2.Text = ""
        txtReviewDescription3.Text = ""
        txtReviewDescription4.Text = ""
        txtReviewDescription5.Text = ""
        txtReviewDescription6.Text = ""
        txtReviewDescription7.Text = ""
        txtReviewDescription8.Text = ""
        txtReviewDescription9.Text = ""
        txtReviewDescription10.Text = ""
        txtPTPAmount1.Text = ""
        txtPTPAmount2.Text = ""
        txtPTPAmount3.Text = ""
        txtPTPAmount4.Text = ""
        txtPTPAmount5.Text = ""
        txtPTPAmount6.Text = ""
        txtPTPAmount7.Text = ""
        txtPTPAmount8.Text = ""
        txtPTPAmount9.Text = ""
        txtPTPAmount10.Text = ""

        ' Items.Clear removes the list entries themselves, not only the selection, so entries from
        ' the previous account cannot remain when the lists are filled again.
        lstDebtorList.Items.Clear()
        lstLetters.Items.Clear()
        lstDocList1.Items.Clear()
        lstReview.Items.Clear()
        lstWhoAssigned.Items.Clear()

        ' These combos had their Text emptied earlier; clearing Items as well removes the choices
        ' that the load code provides for each account.
        cboReviewAssigned1.Items.Clear()
        cboReviewAssigned2.Items.Clear()
        cboReviewAssigned3.Items.Clear()
        cboReviewAssigned4.Items.Clear()
        cboReviewAssigned5.Items.Clear()
        cboReviewAssigned6.Items.Clear()
        cboReviewAssigned7.Items.Clear()
        cboReviewAssigned8.Items.Clear()
        cboReviewAssigned9.Items.Clear()
        cboReviewAssigned10.Items.Clear()

        cboActiveCreditor1.Items.Clear()
        cboActiveCreditor2.Items.Clear()
        cboActiveDebtor.Items.Clear()
        cboDebtorPay1.Items.Clear()
        cboDebtorPay2.Items.Clear()
        cboDebtorPay3.Items.Clear()
        cboDebtorPay4.Items.Clear()
        cboDebtorPay5.Items.Clear()
        cboInActiveCreditor1.Items.Clear()
        cboInActiveCreditor2.Items.Clear()
        cboInActiveDebtor.Items.Clear()
        cboPaidID.Items.Clear()

        ' Captions go back to generic numbered labels: 30 for the main user-defined fields and 10
        ' each for the D1 and D2 sets, replacing any captions the previous account loaded.
        lblUserDefined1.Text = "User Defined #1:"
        lblUserDefined2.Text = "User Defined #2:"
        lblUserDefined3.Text = "User Defined #3:"
        lblUserDefined4.Text = "User Defined #4:"
        lblUserDefined5.Text = "User Defined #5:"
        lblUserDefined6.Text = "User Defined #6:"
        lblUserDefined7.Text = "User Defined #7:"
        lblUserDefined8.Text = "User Defined #8:"
        lblUserDefined9.Text = "User Defined #9:"
        lblUserDefined10.Text = "User Defined #10:"
        lblUserDefined11.Text = "User Defined #11:"
        lblUserDefined12.Text = "User Defined #12:"
        lblUserDefined13.Text = "User Defined #13:"
        lblUserDefined14.Text = "User Defined #14:"
        lblUserDefined15.Text = "User Defined #15:"
        lblUserDefined16.Text = "User Defined #16:"
        lblUserDefined17.Text = "User Defined #17:"
        lblUserDefined18.Text = "User Defined #18:"
        lblUserDefined19.Text = "User Defined #19:"
        lblUserDefined20.Text = "User Defined #20:"
        lblUserDefined21.Text = "User Defined #21:"
        lblUserDefined22.Text = "User Defined #22:"
        lblUserDefined23.Text = "User Defined #23:"
        lblUserDefined24.Text = "User Defined #24:"
        lblUserDefined25.Text = "User Defined #25:"
        lblUserDefined26.Text = "User Defined #26:"
        lblUserDefined27.Text = "User Defined #27:"
        lblUserDefined28.Text = "User Defined #28:"
        lblUserDefined29.Text = "User Defined #29:"
        lblUserDefined30.Text = "User Defined #30:"

        lblUserDefinedD11.Text = "User Defined #1:"
        lblUserDefinedD12.Text = "User Defined #2:"
        lblUserDefinedD13.Text = "User Defined #3:"
        lblUserDefinedD14.Text = "User Defined #4:"
        lblUserDefinedD15.Text = "User Defined #5:"
        lblUserDefinedD16.Text = "User Defined #6:"
        lblUserDefinedD17.Text = "User Defined #7:"
        lblUserDefinedD18.Text = "User Defined #8:"
        lblUserDefinedD19.Text = "User Defined #9:"
        lblUserDefinedD110.Text = "User Defined #10:"

        lblUserDefinedD21.Text = "User Defined #1:"
        lblUserDefinedD22.Text = "User Defined #2:"
        lblUserDefinedD23.Text = "User Defined #3:"
        lblUserDefinedD24.Text = "User Defined #4:"
        lblUserDefinedD25.Text = "User Defined #5:"
        lblUserDefinedD26.Text = "User Defined #6:"
        lblUserDefinedD27.Text = "User Defined #7:"
        lblUserDefinedD28.Text = "User Defined #8:"
        lblUserDefinedD29.Text = "User Defined #9:"
        lblUserDefinedD210.Text = "User Defined #10:"

        ' The user-defined text values are cleared after their captions are reset.
        ClearUserDefined()

    End Sub

    ''' <summary>
    ''' Empties the 30 user-defined text boxes, numbered 1 to 30; ClearJudgment calls it as its last
    ''' step.
    ''' </summary>
    Private Sub ClearUserDefined()
        '****************************************************************************************
        'This subroutine clears the user defined fields.                                         *
        '****************************************************************************************
        txtUserDefined1.Text = ""
        txtUserDefined2.Text = ""
        txtUserDefined3.Text = ""
        txtUserDefined4.Text = ""
        txtUserDefined5.Text = ""
        txtUserDefined6.Text = ""
        txtUserDefined7.Text = ""
        txtUserDefined8.Text = ""
        txtUserDefined9.Text = ""
        txtUserDefined10.Text = ""
        txtUserDefined11.Text = ""
        txtUserDefined12.Text = ""
        txtUserDefined13.Text = ""
        txtUserDefined14.Text = ""
        txtUserDefined15.Text = ""
        txtUserDefined16.Text = ""
        txtUserDefined17.Text = ""
        txtUserDefined18.Text = ""
        txtUserDefined19.Text = ""
        txtUserDefined20.Text = ""
        txtUserDefined21.Text = ""
        txtUserDefined22.Text = ""
        txtUserDefined23.Text = ""
        txtUserDefined24.Text = ""
        txtUserDefined25.Text = ""
        txtUserDefined26.Text = ""
        txtUserDefined27.Text = ""
        txtUserDefined28.Text = ""
        txtUserDefined29.Text = ""
        txtUserDefined30.Text = ""


    End Sub


    ''' <summary>
    ''' Resets payment rows 2 to 5, the applied-amount rows 1 to 12, the saved totals and the
    ''' per-row owed amounts held in module arrays.
    ''' </summary>
    Private Sub ClearPayment1()
        '****************************************************************************************
        'This subroutine clears Payment1 fields.                                                 *
        '****************************************************************************************
        Dim shoCount As Short

        txtDate2.Text = ""
        txtDate3.Text = ""
        txtDate4.Text = ""
        txtDate5.Text = ""
        txtPayment2.Text = ""
        txtPayment3.Text = ""
        txtPayment4.Text = ""
        txtPayment5.Text = ""
        txtPayment5.Text = ""
        txtRebate2.Text = ""
        txtRebate3.Text = ""
        txtRebate4.Text = ""
        txtRebate5.Text = ""
        txtRecoveryFees2.Text = ""
        txtRecoveryFees3.Text = ""
        txtRecoveryFees4.Text = ""
        txtRecoveryFees5.Text = ""
        txtCreditorFees2.Text = ""
        txtCreditorFees3.Text = ""
        txtCreditorFees4.Text = ""
        txtCreditorFees5.Text = ""
        txtCourtCosts2.Text = ""
        txtCourtCosts3.Text = ""
        txtCourtCosts4.Text = ""
        txtCourtCosts5.Text = ""
        txtAPR2.Text = ""
        txtAPR3.Text = ""
        txtAPR4.Text = ""
        txtAPR5.Text = ""
        txtAccountType2.Text = ""
        txtAccountType3.Text = ""
        txtAccountType4.Text = ""
        txtAccountType5.Text = ""
        txtNoteToSelf.Text = ""
        txtCreditorDate2.Text = ""
        txtCreditorDate3.Text = ""
        txtCreditorDate4.Text = ""
        txtCreditorDate5.Text = ""
        txtCreditorDate6.Text = ""
        txtCreditorDate7.Text = ""
        txtCreditorDate8.Text = ""
        txtCreditorDate9.Text = ""
        txtCreditorDate10.Text = ""
        txtCreditorDate11.Text = ""
        txtCreditorDate12.Text = ""
        txtAppPrincipal1.Text = ""
        txtAppPrincipal2.Text = ""
        txtAppPrincipal3.Text = ""
        txtAppPrincipal4.Text = ""
        txtAppPrincipal5.Text = ""
        txtAppPrincipal6.Text = ""
        txtAppPrincipal7.Text = ""
        txtAppPrincipal8.Text = ""
        txtAppPrincipal9.Text = ""
        txtAppPrincipal10.Text = ""
        txtAppPrincipal11.Text = ""
        txtAppPrincipal12.Text = ""
        txtAppCreditorFees1.Text = ""
        txtAppCreditorFees2.Text = ""
        txtAppCreditorFees3.Text = ""
        txtAppCreditorFees4.Text = ""
        txtAppCreditorFees5.Text = ""
        txtAppCreditorFees6.Text = ""
        txtAppCreditorFees7.Text = ""
        txtAppCreditorFees8.Text = ""
        txtAppCreditorFees9.Text = ""
        txtAppCreditorFees10.Text = ""
        txtAppCreditorFees11.Text = ""
        txtAppCreditorFees12.Text = ""
        txtAppCourtCosts1.Text = ""
        txtAppCourtCosts2.Text = ""
        txtAppCourtCosts3.Text = ""
        txtAppCourtCosts4.Text = ""
        txtAppCourtCosts5.Text = ""
        txtAppCourtCosts6.Text = ""
        txtAppCourtCosts7.Text = ""
        txtAppCourtCosts8.Text = ""
        txtAppCourtCosts9.Text = ""
        txtAppCourtCosts10.Text = ""
        txtAppCourtCosts11.Text = ""
        txtAppCourtCosts12.Text = ""
        txtSavedPayments.Text = ""
        ' These two totals are reset to "$0.00" rather than an empty string, unlike the other
        ' saved totals.
        txtSavedRebates.Text = "$0.00"
        txtSavedRecoveryFees.Text = ""
        txtSavedCreditorFees.Text = ""
        txtSavedCourtCosts.Text = ""
        txtSavedInterest.Text = "$0.00"
        txtAppDescription2.Text = ""
        txtAppDescription3.Text = ""
        txtAppDescription4.Text = ""
        txtAppDescription5.Text = ""
        txtAppDescription6.Text = ""
        txtAppDescription7.Text = ""
        txtAppDescription8.Text = ""
        txtAppDescription9.Text = ""
        txtAppDescription10.Text = ""
        txtAppDescription11.Text = ""
        txtAppDescription12.Text = ""
        ' The paid-to combos and cboStateName are reset to "1" rather than left blank.
        cboCPaidTo2.Text = "1"
        cboCPaidTo3.Text = "1"
        cboCPaidTo4.Text = "1"
        cboCPaidTo5.Text = "1"
        cboCPaidTo6.Text = "1"
        cboCPaidTo7.Text = "1"
        cboCPaidTo8.Text = "1"
        cboCPaidTo9.Text = "1"
        cboCPaidTo10.Text = "1"
        cboCPaidTo11.Text = "1"
        cboCPaidTo12.Text = "1"
        cboStateName.Text = "1"
        txtDateOwed.Text = ""
        chkCollectionFee.Checked = False
        chkChangeRate2.Checked = False
        chkChangeRate3.Checked = False
        chkChangeRate4.Checked = False
        chkChangeRate5.Checked = False

        ' Indexes 1 to 5 of the four arrays are zeroed, so each array needs an upper bound of at
        ' least 5 or this loop raises an IndexOutOfRangeException.
        For shoCount = 1 To 5
            m_decAppInterest(shoCount) = 0
            m_decInterestOwed(shoCount) = 0
            m_decPrincipalOwed(shoCount) = 0
            m_decCourtOwed(shoCount) = 0
        Next

    End Sub

    ''' <summary>
    ''' Unticks and blanks the solicitation-letter controls, returns the schedule choice to monthly
    ''' and clears the section's change flag.
    ''' </summary>
    Private Sub ClearSolicitationLetters()
        '****************************************************************************************
        'This subroutine clears solicitation letter fields.                                      *
        '****************************************************************************************
        chkLetter02.Checked = False
        lblPrintedDate02.Text = ""
        txtToPrintDate02.Text = ""
        chkNeedLetter03.Checked = False
        lblPrintedDate03.Text = ""
        txtToPrintDate03.Text = ""
        chkNeedLetter04.Checked = False
        lblPrintedDate04.Text = ""
        txtToPrintDate04.Text = ""
        chkNeedLetter05.Checked = False
        lblPrintedDate05.Text = ""
        txtToPrintDate05.Text = ""
        chkNeedLetter06.Checked = False
        lblPrintedDate06.Text = ""
        txtToPrintDate06.Text = ""
        chkNeedLetter07.Checked = False
        lblPrintedDate07.Text = ""
        txtToPrintDate07.Text = ""
        chkNeedLetter08.Checked = False
        lblPrintedDate08.Text = ""
        txtToPrintDate08.Text = ""
        chkNeedLetter09.Checked = False
        lblPrintedDate09.Text = ""
        txtToPrintDate09.Text = ""
        chkNeedLetter10.Checked = False
        lblPrintedDate10.Text = ""
        txtToPrintDate10.Text = ""
        chkNeedLetter11.Checked = False
        lblPrintedDate11.Text = ""
        txtToPrintDate11.Text = ""
        ' Both radio buttons are cleared first and rdoMonthly is ticked at the end, so monthly is
        ' the default after every clear.
        rdoDays.Checked = False
        rdoMonthly.Checked = False
        txtNumberofDays.Text = ""
        txtPaymentStartDate.Text = ""
        txtReviewDate.Text = ""
        txtIDNumberSolicit.Text = ""
        txtCaseNumberLetters.Text = ""
        rdoMonthly.Checked = True
        ' The flag is reset after the controls have been changed, so the clearing itself does not
        ' leave the section marked as changed; ClearVaribles resets it again during navigation.
        m_shoSolicitationLettersChanged = vbEmpty

    End Sub

End Class
