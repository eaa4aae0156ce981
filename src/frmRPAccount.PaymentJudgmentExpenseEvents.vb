Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ' The judgment, review diary, payment and expense parts of the screen: what typing in them
    ' raises, what makes the payment figures recalculate, and the sync heartbeat.

#Region "Payments"

    ''' <summary>
    ''' Any edit of the payment grid marks the payments for SavePayment. UpdatePayments rewrites
    ''' these boxes itself, so it is called from Leave and selections, never from here.
    ''' </summary>
    Private Sub PaymentFields_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtPayment1.TextChanged, txtPayment2.TextChanged, txtPayment3.TextChanged, _
        txtPayment4.TextChanged, txtPayment5.TextChanged, txtRebate1.TextChanged, _
        txtRebate2.TextChanged, txtRebate3.TextChanged, txtRebate4.TextChanged, txtRebate5.TextChanged, _
        txtRecoveryFees1.TextChanged, txtRecoveryFees2.TextChanged, txtRecoveryFees3.TextChanged, _
        txtRecoveryFees4.TextChanged, txtRecoveryFees5.TextChanged, txtCreditorFees1.TextChanged, _
        txtCreditorFees2.TextChanged, txtCreditorFees3.TextChanged, txtCreditorFees4.TextChanged, _
        txtCreditorFees5.TextChanged, txtCourtCosts1.TextChanged, txtCourtCosts2.TextChanged, _
        txtCourtCosts3.TextChanged, txtCourtCosts4.TextChanged, txtCourtCosts5.TextChanged, _
        txtAppPrincipal1.TextChanged, txtAppPrincipal2.TextChanged, txtAppPrincipal3.TextChanged, _
        txtAppPrincipal4.TextChanged, txtAppPrincipal5.TextChanged, txtAppPrincipal6.TextChanged, _
        txtAppPrincipal7.TextChanged, txtAppPrincipal8.TextChanged, txtAppPrincipal9.TextChanged, _
        txtAppPrincipal10.TextChanged, txtAppPrincipal11.TextChanged, txtAppPrincipal12.TextChanged, _
        txtAppCreditorFees1.TextChanged, txtAppCreditorFees2.TextChanged, _
        txtAppCreditorFees3.TextChanged, txtAppCreditorFees4.TextChanged, _
        txtAppCreditorFees5.TextChanged, txtAppCreditorFees6.TextChanged, _
        txtAppCreditorFees7.TextChanged, txtAppCreditorFees8.TextChanged, _
        txtAppCreditorFees9.TextChanged, txtAppCreditorFees10.TextChanged, _
        txtAppCreditorFees11.TextChanged, txtAppCreditorFees12.TextChanged, _
        txtAppCourtCosts1.TextChanged, txtAppCourtCosts2.TextChanged, txtAppCourtCosts3.TextChanged, _
        txtAppCourtCosts4.TextChanged, txtAppCourtCosts5.TextChanged, txtAppCourtCosts6.TextChanged, _
        txtAppCourtCosts7.TextChanged, txtAppCourtCosts8.TextChanged, txtAppCourtCosts9.TextChanged, _
        txtAppCourtCosts10.TextChanged, txtAppCourtCosts11.TextChanged, txtAppCourtCosts12.TextChanged, _
        txtDate1.TextChanged, txtDate2.TextChanged, txtDate3.TextChanged, txtDate4.TextChanged, _
        txtDate5.TextChanged, txtCreditorDate2.TextChanged, txtCreditorDate3.TextChanged, _
        txtCreditorDate4.TextChanged, txtCreditorDate5.TextChanged, txtCreditorDate6.TextChanged, _
        txtCreditorDate7.TextChanged, txtCreditorDate8.TextChanged, txtCreditorDate9.TextChanged, _
        txtCreditorDate10.TextChanged, txtCreditorDate11.TextChanged, txtCreditorDate12.TextChanged, _
        txtAPR1.TextChanged, txtAPR2.TextChanged, txtAPR3.TextChanged, txtAPR4.TextChanged, _
        txtAPR5.TextChanged, txtAppDescription2.TextChanged, txtAppDescription3.TextChanged, _
        txtAppDescription4.TextChanged, txtAppDescription5.TextChanged, txtAppDescription6.TextChanged, _
        txtAppDescription7.TextChanged, txtAppDescription8.TextChanged, txtAppDescription9.TextChanged, _
        txtAppDescription10.TextChanged, txtAppDescription11.TextChanged, _
        txtAppDescription12.TextChanged, cboCPaidTo2.TextChanged, cboCPaidTo3.TextChanged, _
        cboCPaidTo4.TextChanged, cboCPaidTo5.TextChanged, cboCPaidTo6.TextChanged, _
        cboCPaidTo7.TextChanged, cboCPaidTo8.TextChanged, cboCPaidTo9.TextChanged, _
        cboCPaidTo10.TextChanged, cboCPaidTo11.TextChanged, cboCPaidTo12.TextChanged, _
        txtNoteToSelf.TextChanged
        ' Every handler in this file returns at once while m_shoOnShow is 1, so text put into
        ' these boxes while it is 1 marks nothing for saving and starts no recalculation.
        If m_shoOnShow = 1 Then Exit Sub
        ' Only the flag is set here, with no recalculation. Nothing in this file sets it back to
        ' 0, so one keystroke in any listed box, the note box included, leaves the payments
        ' marked.
        m_shoPaymentChanged = 1
    End Sub

    ''' <summary>
    ''' Leaving an amount or rate of the grid recalculates the payments, as a rate check box does.
    ''' Text that is not a number is refused first, since UpdatePayments converts every box.
    ''' </summary>
    Private Sub PaymentAmounts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtPayment1.Leave, txtPayment2.Leave, txtPayment3.Leave, txtPayment4.Leave, txtPayment5.Leave, _
        txtRebate1.Leave, txtRebate2.Leave, txtRebate3.Leave, txtRebate4.Leave, txtRebate5.Leave, _
        txtRecoveryFees1.Leave, txtRecoveryFees2.Leave, txtRecoveryFees3.Leave, txtRecoveryFees4.Leave, _
        txtRecoveryFees5.Leave, txtCreditorFees1.Leave, txtCreditorFees2.Leave, txtCreditorFees3.Leave, _
        txtCreditorFees4.Leave, txtCreditorFees5.Leave, txtCourtCosts1.Leave, txtCourtCosts2.Leave, _
        txtCourtCosts3.Leave, txtCourtCosts4.Leave, txtCourtCosts5.Leave, txtAppPrincipal1.Leave, _
        txtAppPrincipal2.Leave, txtAppPrincipal3.Leave, txtAppPrincipal4.Leave, txtAppPrincipal5.Leave, _
        txtAppPrincipal6.Leave, txtAppPrincipal7.Leave, txtAppPrincipal8.Leave, txtAppPrincipal9.Leave, _
        txtAppPrincipal10.Leave, txtAppPrincipal11.Leave, txtAppPrincipal12.Leave, _
        txtAppCreditorFees1.Leave, txtAppCreditorFees2.Leave, txtAppCreditorFees3.Leave, _
        txtAppCreditorFees4.Leave, txtAppCreditorFees5.Leave, txtAppCreditorFees6.Leave, _
        txtAppCreditorFees7.Leave, txtAppCreditorFees8.Leave, txtAppCreditorFees9.Leave, _
        txtAppCreditorFees10.Leave, txtAppCreditorFees11.Leave, txtAppCreditorFees12.Leave, _
        txtAppCourtCosts1.Leave, txtAppCourtCosts2.Leave, txtAppCourtCosts3.Leave, _
        txtAppCourtCosts4.Leave, txtAppCourtCosts5.Leave, txtAppCourtCosts6.Leave, _
        txtAppCourtCosts7.Leave, txtAppCourtCosts8.Leave, txtAppCourtCosts9.Leave, _
        txtAppCourtCosts10.Leave, txtAppCourtCosts11.Leave, txtAppCourtCosts12.Leave, txtAPR1.Leave, _
        txtAPR2.Leave, txtAPR3.Leave, txtAPR4.Leave, txtAPR5.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' AmountTextOK empties a box whose text is neither empty nor numeric, and the handler
        ' stops, so UpdatePayments never converts bad text. Emptying the box raises its
        ' TextChanged, and PaymentFields_TextChanged then marks the payments changed anyway.
        If Not AmountTextOK(sender) Then Exit Sub
        m_shoPaymentChanged = 1
        ' The flag is set before UpdatePayments runs, so the payments count as changed even if the
        ' recalculation leaves every figure as it was.
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Leaving a date of the grid recalculates the payments (the interest periods run between these
    ''' dates). Text that is not a date is refused first.
    ''' </summary>
    Private Sub PaymentDates_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtDate1.Leave, txtDate2.Leave, txtDate3.Leave, txtDate4.Leave, txtDate5.Leave, _
        txtCreditorDate2.Leave, txtCreditorDate3.Leave, txtCreditorDate4.Leave, txtCreditorDate5.Leave, _
        txtCreditorDate6.Leave, txtCreditorDate7.Leave, txtCreditorDate8.Leave, txtCreditorDate9.Leave, _
        txtCreditorDate10.Leave, txtCreditorDate11.Leave, txtCreditorDate12.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' Dates follow the same rule as amounts. An empty box passes and is recalculated. Text
        ' that IsDate rejects is emptied, and nothing is recalculated.
        If Not DateTextOK(sender) Then Exit Sub
        m_shoPaymentChanged = 1
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Paid-to creditor of an application row ("2" = creditor 2): the owed figures per creditor
    ''' change, so the payments are recalculated.
    ''' </summary>
    Private Sub PaidTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboCPaidTo2.SelectedIndexChanged, cboCPaidTo3.SelectedIndexChanged, _
        cboCPaidTo4.SelectedIndexChanged, cboCPaidTo5.SelectedIndexChanged, _
        cboCPaidTo6.SelectedIndexChanged, cboCPaidTo7.SelectedIndexChanged, _
        cboCPaidTo8.SelectedIndexChanged, cboCPaidTo9.SelectedIndexChanged, _
        cboCPaidTo10.SelectedIndexChanged, cboCPaidTo11.SelectedIndexChanged, _
        cboCPaidTo12.SelectedIndexChanged
        ' A paid-to combo also raises TextChanged, which PaymentFields_TextChanged handles. Only a
        ' selection recalculates here, so typing in the combo's text marks the payments without
        ' recalculating them.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoPaymentChanged = 1
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' The figures UpdatePayments computes and SavePayment stores: a change marks the payments
    ''' for saving, outside the load. UpdatePayments is not called from here, since it writes them.
    ''' </summary>
    Private Sub PaymentLabels_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles lblOwedCreditor11.TextChanged, lblOwedCreditor12.TextChanged, lblOwedCreditor13.TextChanged, _
        lblOwedCreditor14.TextChanged, lblTotalIntPrin1.TextChanged, lblTotalIntPrin2.TextChanged, _
        lblTotalIntPrin3.TextChanged, lblTotalIntPrin4.TextChanged, lblTotalNonExpenses.TextChanged
        ' A recalculation that changes any of these labels' text marks the payments changed here,
        ' even when no payment box was edited, for example after an expense amount is left.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoPaymentChanged = 1
    End Sub

    ''' <summary>
    ''' The payer picked for payment row N goes into txtPaidByN (saved as DebtorPayN): the text
    ''' after the last "#" of an item, or the text itself.
    ''' </summary>
    Private Sub DebtorPay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboDebtorPay1.SelectedIndexChanged, cboDebtorPay2.SelectedIndexChanged, _
        cboDebtorPay3.SelectedIndexChanged, cboDebtorPay4.SelectedIndexChanged, _
        cboDebtorPay5.SelectedIndexChanged, cboDebtorPay1.TextChanged, cboDebtorPay2.TextChanged, _
        cboDebtorPay3.TextChanged, cboDebtorPay4.TextChanged, cboDebtorPay5.TextChanged
        ' Text and Name are read through the Object sender, which is resolved at run time. Both
        ' reads come before the m_shoOnShow test, so they run on every event, including those
        ' raised while it is 1.
        Dim strName As String = Trim(sender.Text)
        ' The slot is the last character of the control's name: cboDebtorPay3 gives 3. Right(…, 1)
        ' relies on the handled combos being numbered 1 to 5, each a single digit.
        Dim shoSlot As Short = CShort(Microsoft.VisualBasic.Right(sender.Name, 1))

        If m_shoOnShow = 1 Then Exit Sub
        ' Only the part after the last # is kept, trimmed: an item A # B # C gives C. Text with no
        ' # is used whole. TextChanged is handled too, so typed text passes through the same rule
        ' as a picked item.
        If InStr(strName, "#") > 0 Then
            strName = Trim(Mid(strName, InStrRev(strName, "#") + 1))
        End If
        ' The txtPaidBy boxes are not among those PaymentFields_TextChanged handles, so writing
        ' one marks nothing by itself. The payment flag is therefore set on the next line.
        PaymentBox("txtPaidBy", shoSlot).Text = strName
        m_shoPaymentChanged = 1
    End Sub

#End Region

#Region "Judgment and review diary"

    ''' <summary>
    ''' Every edit or tick in the judgment, review diary and check-box fields listed here sets only
    ''' m_shoJudgmentChanged. Several amount and date boxes in this list also have Leave handlers
    ''' below. Those check the text and, for the amounts in JudgmentAmounts_Leave and the interest
    ''' date, recalculate the payments.
    ''' </summary>
    Private Sub JudgmentFields_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboPNameLine1.TextChanged, cboPNameLine2.TextChanged, cboPNameLine3.TextChanged, _
        cboPlain1Address.TextChanged, cboPlain2Address.TextChanged, cboPlain3Address.TextChanged, _
        cboDNameLine1.TextChanged, cboDNameLine2.TextChanged, cboDNameLine3.TextChanged, _
        cboDef1Address.TextChanged, cboDef2Address.TextChanged, cboDef3Address.TextChanged, _
        cboJudgeType.TextChanged, txtAccountValue.TextChanged, txtWorkDate.TextChanged, _
        txtAttorneyFees.TextChanged, txtCreditorFees.TextChanged, txtPreJudgmentInterest.TextChanged, _
        txtPrincipalPerC2.TextChanged, txtCostsPerC2.TextChanged, txtOJCFeesPerC2.TextChanged, _
        cboAccountStatus.TextChanged, cboCollectionType.TextChanged, cboCourt.TextChanged, _
        txtAPR.TextChanged, txtAgreementExpires.TextChanged, txtAgreementReceived.TextChanged, _
        txtAgreementSent.TextChanged, txtAmount.TextChanged, txtAttorneyPhone.TextChanged, _
        txtAwardDate.TextChanged, txtCaseNumber.TextChanged, txtClientNotes.TextChanged, _
        txtClosedDate.TextChanged, txtCollected.TextChanged, txtCostsPerC1.TextChanged, _
        txtCounty.TextChanged, txtCountyPostfix.TextChanged, txtCountyPrefix.TextChanged, _
        txtCourtAddress.TextChanged, txtCourtCost.TextChanged, txtCourtOrderedPayment.TextChanged, _
        txtFollowUp1.TextChanged, txtFollowUp2.TextChanged, txtInterestDate.TextChanged, _
        txtJCAgreementName.TextChanged, txtJC_Fee.TextChanged, txtJDAgreementName.TextChanged, _
        txtMaxPayC1.TextChanged, txtMaxPayC2.TextChanged, txtMemo.TextChanged, txtMy_Fee.TextChanged, _
        txtNewNotes.TextChanged, txtOJCFees.TextChanged, txtOJCFeesPerC1.TextChanged, _
        txtOriginalAccountStatus.TextChanged, txtPrincipalPerC1.TextChanged, _
        txtReasonForClose.TextChanged, txtSOL.TextChanged, txtSOLDate.TextChanged, _
        txtSOLStartDate.TextChanged, txtSatisfiedDate.TextChanged, txtSettlement.TextChanged, _
        txtState.TextChanged, txtReviewDate1.TextChanged, txtReviewDate2.TextChanged, _
        txtReviewDate3.TextChanged, txtReviewDate4.TextChanged, txtReviewDate5.TextChanged, _
        txtReviewDate6.TextChanged, txtReviewDate7.TextChanged, txtReviewDate8.TextChanged, _
        txtReviewDate9.TextChanged, txtReviewDate10.TextChanged, txtPTPAmount1.TextChanged, _
        txtPTPAmount2.TextChanged, txtPTPAmount3.TextChanged, txtPTPAmount4.TextChanged, _
        txtPTPAmount5.TextChanged, txtPTPAmount6.TextChanged, txtPTPAmount7.TextChanged, _
        txtPTPAmount8.TextChanged, txtPTPAmount9.TextChanged, txtPTPAmount10.TextChanged, _
        txtReviewDescription1.TextChanged, txtReviewDescription2.TextChanged, _
        txtReviewDescription3.TextChanged, txtReviewDescription4.TextChanged, _
        txtReviewDescription5.TextChanged, txtReviewDescription6.TextChanged, _
        txtReviewDescription7.TextChanged, txtReviewDescription8.TextChanged, _
        txtReviewDescription9.TextChanged, txtReviewDescription10.TextChanged, _
        cboReviewAssigned1.TextChanged, cboReviewAssigned2.TextChanged, cboReviewAssigned3.TextChanged, _
        cboReviewAssigned4.TextChanged, cboReviewAssigned5.TextChanged, cboReviewAssigned6.TextChanged, _
        cboReviewAssigned7.TextChanged, cboReviewAssigned8.TextChanged, cboReviewAssigned9.TextChanged, _
        cboReviewAssigned10.TextChanged, chkActiveDebtorExam.CheckedChanged, _
        chkActiveExecution.CheckedChanged, chkActivePayments.CheckedChanged, _
        chkMarked.CheckedChanged, _
        chkPossDebtorExam.CheckedChanged, chkDeleteReview1.CheckedChanged, _
        chkDeleteReview2.CheckedChanged, chkDeleteReview3.CheckedChanged, _
        chkDeleteReview4.CheckedChanged, chkDeleteReview5.CheckedChanged, _
        chkDeleteReview6.CheckedChanged, chkDeleteReview7.CheckedChanged, _
        chkDeleteReview8.CheckedChanged, chkDeleteReview9.CheckedChanged, _
        chkDeleteReview10.CheckedChanged
        If m_shoOnShow = 1 Then Exit Sub
        ' Only the judgment flag is set here. A judgment amount that feeds the payments also sets
        ' m_shoPaymentChanged, but on Leave in JudgmentAmounts_Leave, not on each keystroke.
        m_shoJudgmentChanged = 1
    End Sub

    ''' <summary>
    ''' Fees, pre-judgment interest and the creditor percentages enter the payment figures.
    ''' </summary>
    Private Sub JudgmentAmounts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtAttorneyFees.Leave, txtCreditorFees.Leave, txtPreJudgmentInterest.Leave, _
        txtPrincipalPerC2.Leave, txtCostsPerC2.Leave, txtOJCFeesPerC2.Leave, txtAmount.Leave, _
        txtAPR.Leave, txtCourtCost.Leave, txtOJCFees.Leave, txtCollected.Leave, txtMaxPayC1.Leave, _
        txtMaxPayC2.Leave, txtPrincipalPerC1.Leave, txtOJCFeesPerC1.Leave, txtCostsPerC1.Leave, _
        txtSettlement.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' If a box here is emptied as bad text, its TextChanged has already set the judgment flag
        ' through JudgmentFields_TextChanged. The payment flag and the recalculation happen only
        ' for text that passes.
        If Not AmountTextOK(sender) Then Exit Sub
        ' These amounts are kept with the judgment, yet the payment flag is set, because
        ' UpdatePayments recomputes the payment figures from them.
        m_shoPaymentChanged = 1
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Agreement, award, closing, statute and review dates are only checked. Bad text is emptied
    ''' with a message, and nothing is recalculated.
    ''' </summary>
    Private Sub JudgmentDates_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtWorkDate.Leave, txtAwardDate.Leave, txtClosedDate.Leave, txtSatisfiedDate.Leave, _
        txtAgreementExpires.Leave, txtAgreementReceived.Leave, txtAgreementSent.Leave, _
        txtSOLDate.Leave, txtSOLStartDate.Leave, txtReviewDate1.Leave, txtReviewDate2.Leave, _
        txtReviewDate3.Leave, txtReviewDate4.Leave, txtReviewDate5.Leave, txtReviewDate6.Leave, _
        txtReviewDate7.Leave, txtReviewDate8.Leave, txtReviewDate9.Leave, txtReviewDate10.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' The result is not needed: whether the text passes or is emptied, the handler ends here.
        DateTextOK(sender)
    End Sub

    ''' <summary>
    ''' The interest date starts the first interest period: the payments are recalculated.
    ''' </summary>
    Private Sub txtInterestDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterestDate.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' Unlike the other judgment dates, this one leads to a recalculation, but only once its
        ' text passes DateTextOK. An emptied box recalculates nothing.
        If Not DateTextOK(sender) Then Exit Sub
        m_shoPaymentChanged = 1
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Compound interest and interest on court costs are saved with the judgment and change how
    ''' UpdatePayments accrues interest.
    ''' </summary>
    Private Sub InterestRules_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkCompoundAPR.CheckedChanged, chkCourtCostInterest.CheckedChanged
        ' Both flags are set: the check boxes' values are kept with the judgment, and the
        ' recalculated payment figures must be saved too. Neither check box is in
        ' JudgmentFields_TextChanged's list, so this is the only place their change is marked.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoJudgmentChanged = 1
        m_shoPaymentChanged = 1
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' The txtPTPAmount boxes are checked only. Bad text is emptied with a message, and nothing is
    ''' recalculated.
    ''' </summary>
    Private Sub ReviewAmounts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtPTPAmount1.Leave, txtPTPAmount2.Leave, txtPTPAmount3.Leave, txtPTPAmount4.Leave, _
        txtPTPAmount5.Leave, txtPTPAmount6.Leave, txtPTPAmount7.Leave, txtPTPAmount8.Leave, _
        txtPTPAmount9.Leave, txtPTPAmount10.Leave
        If m_shoOnShow = 1 Then Exit Sub
        AmountTextOK(sender)
    End Sub

#End Region

#Region "Expenses"

    ''' <summary>
    ''' Amounts, dates and memos of both expense lists mark only m_shoExpensesChanged, which is kept
    ''' apart from the payment and judgment flags.
    ''' </summary>
    Private Sub ExpenseFields_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtExpenseAmount1.TextChanged, txtExpenseAmount2.TextChanged, txtExpenseAmount3.TextChanged, _
        txtExpenseAmount4.TextChanged, txtExpenseAmount5.TextChanged, txtExpenseAmount6.TextChanged, _
        txtExpenseAmount7.TextChanged, txtExpenseAmount8.TextChanged, txtExpenseAmount9.TextChanged, _
        txtExpenseAmount10.TextChanged, txtExpenseAmount11.TextChanged, txtExpenseAmount12.TextChanged, _
        txtExpenseAmount13.TextChanged, txtExpenseAmount14.TextChanged, txtExpenseAmount15.TextChanged, _
        txtExpenseAmount16.TextChanged, txtExpenseAmount17.TextChanged, txtExpenseAmount18.TextChanged, _
        txtNonExpenseAmount1.TextChanged, txtNonExpenseAmount2.TextChanged, _
        txtNonExpenseAmount3.TextChanged, txtNonExpenseAmount4.TextChanged, _
        txtNonExpenseAmount5.TextChanged, txtNonExpenseAmount6.TextChanged, _
        txtNonExpenseAmount7.TextChanged, txtNonExpenseAmount8.TextChanged, _
        txtNonExpenseAmount9.TextChanged, txtNonExpenseAmount10.TextChanged, _
        txtNonExpenseAmount11.TextChanged, txtNonExpenseAmount12.TextChanged, _
        txtNonExpenseAmount13.TextChanged, txtNonExpenseAmount14.TextChanged, _
        txtExpenseDate1.TextChanged, txtExpenseDate2.TextChanged, txtExpenseDate3.TextChanged, _
        txtExpenseDate4.TextChanged, txtExpenseDate5.TextChanged, txtExpenseDate6.TextChanged, _
        txtExpenseDate7.TextChanged, txtExpenseDate8.TextChanged, txtExpenseDate9.TextChanged, _
        txtExpenseDate10.TextChanged, txtExpenseDate11.TextChanged, txtExpenseDate12.TextChanged, _
        txtExpenseDate13.TextChanged, txtExpenseDate14.TextChanged, txtExpenseDate15.TextChanged, _
        txtExpenseDate16.TextChanged, txtExpenseDate17.TextChanged, txtExpenseDate18.TextChanged, _
        txtNonExpenseDate1.TextChanged, txtNonExpenseDate2.TextChanged, txtNonExpenseDate3.TextChanged, _
        txtNonExpenseDate4.TextChanged, txtNonExpenseDate5.TextChanged, txtNonExpenseDate6.TextChanged, _
        txtNonExpenseDate7.TextChanged, txtNonExpenseDate8.TextChanged, txtNonExpenseDate9.TextChanged, _
        txtNonExpenseDate10.TextChanged, txtNonExpenseDate11.TextChanged, _
        txtNonExpenseDate12.TextChanged, txtNonExpenseDate13.TextChanged, _
        txtNonExpenseDate14.TextChanged, txtExpenseMemo1.TextChanged, txtExpenseMemo2.TextChanged, _
        txtExpenseMemo3.TextChanged, txtExpenseMemo4.TextChanged, txtExpenseMemo5.TextChanged, _
        txtExpenseMemo6.TextChanged, txtExpenseMemo7.TextChanged, txtExpenseMemo8.TextChanged, _
        txtExpenseMemo9.TextChanged, txtExpenseMemo10.TextChanged, txtExpenseMemo11.TextChanged, _
        txtExpenseMemo12.TextChanged, txtExpenseMemo13.TextChanged, txtExpenseMemo14.TextChanged, _
        txtExpenseMemo15.TextChanged, txtExpenseMemo16.TextChanged, txtExpenseMemo17.TextChanged, _
        txtExpenseMemo18.TextChanged, txtNonExpenseMemo1.TextChanged, txtNonExpenseMemo2.TextChanged, _
        txtNonExpenseMemo3.TextChanged, txtNonExpenseMemo4.TextChanged, txtNonExpenseMemo5.TextChanged, _
        txtNonExpenseMemo6.TextChanged, txtNonExpenseMemo7.TextChanged, txtNonExpenseMemo8.TextChanged, _
        txtNonExpenseMemo9.TextChanged, txtNonExpenseMemo10.TextChanged, _
        txtNonExpenseMemo11.TextChanged, txtNonExpenseMemo12.TextChanged, _
        txtNonExpenseMemo13.TextChanged, txtNonExpenseMemo14.TextChanged
        If m_shoOnShow = 1 Then Exit Sub
        m_shoExpensesChanged = 1
    End Sub

    ''' <summary>
    ''' Expense amounts are totalled by UpdatePayments.
    ''' </summary>
    Private Sub ExpenseAmounts_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtExpenseAmount1.Leave, txtExpenseAmount2.Leave, txtExpenseAmount3.Leave, _
        txtExpenseAmount4.Leave, txtExpenseAmount5.Leave, txtExpenseAmount6.Leave, _
        txtExpenseAmount7.Leave, txtExpenseAmount8.Leave, txtExpenseAmount9.Leave, _
        txtExpenseAmount10.Leave, txtExpenseAmount11.Leave, txtExpenseAmount12.Leave, _
        txtExpenseAmount13.Leave, txtExpenseAmount14.Leave, txtExpenseAmount15.Leave, _
        txtExpenseAmount16.Leave, txtExpenseAmount17.Leave, txtExpenseAmount18.Leave, _
        txtNonExpenseAmount1.Leave, txtNonExpenseAmount2.Leave, txtNonExpenseAmount3.Leave, _
        txtNonExpenseAmount4.Leave, txtNonExpenseAmount5.Leave, txtNonExpenseAmount6.Leave, _
        txtNonExpenseAmount7.Leave, txtNonExpenseAmount8.Leave, txtNonExpenseAmount9.Leave, _
        txtNonExpenseAmount10.Leave, txtNonExpenseAmount11.Leave, txtNonExpenseAmount12.Leave, _
        txtNonExpenseAmount13.Leave, txtNonExpenseAmount14.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' A bad amount is emptied and stops the handler. The emptying raises TextChanged, which
        ' marks the expenses changed through ExpenseFields_TextChanged.
        If Not AmountTextOK(sender) Then Exit Sub
        m_shoExpensesChanged = 1
        ' UpdatePayments runs after the expense flag is set. If the recalculation changes
        ' lblTotalNonExpenses, PaymentLabels_TextChanged marks the payments changed as well.
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' The collection fee is saved with the expenses, and changes their adjusted totals.
    ''' </summary>
    Private Sub chkCollectionFee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCollectionFee.CheckedChanged
        ' No text check is needed for a check box. The change marks the expenses and recalculates
        ' straight away.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoExpensesChanged = 1
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Expense dates are checked the same way as judgment dates. Nothing is recalculated.
    ''' </summary>
    Private Sub ExpenseDates_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtExpenseDate1.Leave, txtExpenseDate2.Leave, txtExpenseDate3.Leave, txtExpenseDate4.Leave, _
        txtExpenseDate5.Leave, txtExpenseDate6.Leave, txtExpenseDate7.Leave, txtExpenseDate8.Leave, _
        txtExpenseDate9.Leave, txtExpenseDate10.Leave, txtExpenseDate11.Leave, txtExpenseDate12.Leave, _
        txtExpenseDate13.Leave, txtExpenseDate14.Leave, txtExpenseDate15.Leave, txtExpenseDate16.Leave, _
        txtExpenseDate17.Leave, txtExpenseDate18.Leave, txtNonExpenseDate1.Leave, _
        txtNonExpenseDate2.Leave, txtNonExpenseDate3.Leave, txtNonExpenseDate4.Leave, _
        txtNonExpenseDate5.Leave, txtNonExpenseDate6.Leave, txtNonExpenseDate7.Leave, _
        txtNonExpenseDate8.Leave, txtNonExpenseDate9.Leave, txtNonExpenseDate10.Leave, _
        txtNonExpenseDate11.Leave, txtNonExpenseDate12.Leave, txtNonExpenseDate13.Leave, _
        txtNonExpenseDate14.Leave
        If m_shoOnShow = 1 Then Exit Sub
        DateTextOK(sender)
    End Sub

#End Region

#Region "Entry checks"

    ''' <summary>
    ''' A box left with text that is not a date: the user is told and the box is emptied.
    ''' </summary>
    Private Function DateTextOK(ByVal sender As Object) As Boolean
        ' Empty text after Trim counts as valid, so a box may be cleared. The message quotes the
        ' text as typed, spaces included; for abc it reads "abc" is not a valid date.
        If Trim(sender.Text) = "" Or IsDate(Trim(sender.Text)) Then Return True
        MsgBox(Chr(34) & sender.Text & Chr(34) & " is not a valid date.", MsgBoxStyle.Exclamation, "Date")
        ' Emptying the box raises its TextChanged event, so that box's handler marks its record
        ' changed. The caller then sees False and stops.
        sender.Text = ""
        Return False
    End Function

    ''' <summary>
    ''' A box left with text that is not an amount: the user is told and the box is emptied.
    ''' </summary>
    Private Function AmountTextOK(ByVal sender As Object) As Boolean
        ' This follows the same rule as DateTextOK, with IsNumeric. Empty text passes, so a
        ' cleared amount box is accepted. Text such as 12x is refused: the box is emptied and
        ' False is returned.
        If Trim(sender.Text) = "" Or IsNumeric(Trim(sender.Text)) Then Return True
        MsgBox(Chr(34) & sender.Text & Chr(34) & " is not a valid amount.", MsgBoxStyle.Exclamation, "Amount")
        sender.Text = ""
        Return False
    End Function

#End Region

#Region "Sync"

    ''' <summary>
    ''' The sync heartbeat, as the menu's: reads the sync status from SyncIDTable in the work database
    ''' and writes this program's time (RPTime) there, with the timer off during the tick.
    ''' </summary>
    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick
        Dim strSQL As String
        Dim daSync As OleDb.OleDbDataAdapter

        ' The timer is off while the tick runs. The MsgBox in the Catch runs a message loop, and
        ' with the timer on, further ticks could arrive there and stack more boxes. The timer is
        ' switched back on after the Try, whether or not the update failed.
        TimerSync.Enabled = False
        strSQL = "SELECT SyncStatus, SyncTime, RecordStatus FROM SyncIDTable;"
        ' m_ConnectionW is reopened through GetConnectionW when it is Closed or Broken, before the
        ' adapter is built on it.
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        Try
            daSync = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
            ' The table is cleared first so that it holds only this tick's rows, not those of
            ' every earlier tick.
            m_recSelectSync99.Clear()
            daSync.Fill(m_recSelectSync99)
            ' Now, the local date and time of this tick, goes with the statement to
            ' ExecuteCommandW for its single ? placeholder. A failure in the read above or in this
            ' write lands in the same Catch.
            ExecuteCommandW("UPDATE SyncIDTable SET RPTime = ?;", Now)
        Catch excError As Exception
            ' The exception itself is not kept. The user sees one message per failed tick, and the
            ' next tick tries again.
            MsgBox("Unable to update RecoveryPro's Sync Time")
        End Try
        TimerSync.Enabled = True
    End Sub

#End Region

End Class
