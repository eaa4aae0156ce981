' Recalculates a debt account from the form's text boxes. It fills blanks, formats amounts as
' currency and totals expenses, payments, rebates and fees. It then walks up to five dated periods
' from the oldest, slot 5, to today. Each period accrues simple or 30-day-compounded interest and
' applies its net payment to interest first, then principal. Results go to labels and to
' form-level arrays such as m_decPrincipalOwed, m_decInterestOwed and m_decBalance, which keep
' their values between calls. Amounts owed are split between two creditors by percentage and
' payment caps, and many steps read back labels written just before them.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports VB = Microsoft.VisualBasic
Imports System.ServiceProcess
Imports System.Management
Imports IWshRuntimeLibrary

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once, changing nothing, while m_shoSkipPaymentUpdate or m_shoGotError is 1.
    ''' Otherwise each call rewrites the formatted text of most input boxes as well as every result
    ''' label, so the boxes hold normalized currency and date text after it runs.
    ''' </summary>
    Private Sub UpdatePayments()
        If m_shoSkipPaymentUpdate = 1 Then Exit Sub
        If m_shoGotError = 1 Then Exit Sub
        Dim shoCounter As Short
        Dim lngCounter As Long
        Dim lngTempLngTime As Long
        Dim strDate As String
        Dim strFormat As String
        ' These arrays are used from index 1 upward, matching the numbered text boxes. Element 0
        ' of decAPR and datDates is never assigned. decPayment holds the 18 expense rows and
        ' decNonPayment the 14 non-expense rows.
        Dim decAPR(5) As Decimal
        Dim datDates(5) As Date
        Dim decPayment(18) As Decimal
        Dim decNonPayment(14) As Decimal
        Dim decPayments, decNonPayments, decTotalNonCosts As Decimal
        Dim decPrincipals, decCreditorFees1, decCourtCosts As Decimal
        Dim decPrincipalApp1, decPrincipalApp2, decCreditorFeesApp1, decCreditorFeesApp2, decCourtCostsApp1, decCourtCostsApp2 As Decimal
        ' Each creditor percentage becomes a fraction. Val yields 0 for blank or non-numeric text,
        ' so an empty share box counts as 0%. For example, "60" becomes 0.6.
        Dim decPrincipalApprPerA1 As Decimal = CDec(Val(txtPrincipalPerC1.Text) / 100)
        Dim decPrincipalApprPerA2 As Decimal = CDec(Val(txtPrincipalPerC2.Text) / 100)
        Dim decCreditorFeesApprPerA1 As Decimal = CDec(Val(txtOJCFeesPerC1.Text) / 100)
        Dim decCreditorFeesApprPerA2 As Decimal = CDec(Val(txtOJCFeesPerC2.Text) / 100)
        Dim decCourtCostsApprPerA1 As Decimal = CDec(Val(txtCostsPerC1.Text) / 100)
        Dim decCourtCostsApprPerA2 As Decimal = CDec(Val(txtCostsPerC2.Text) / 100)
        Dim decCollectionFees As Decimal
        Dim decCreditorTotals As Decimal
        Dim decCostsFeesExpenses, decCostsExpenses, decAdjCostsFeesExpenses As Decimal
        Dim decAdjustedOwed, decOwedCostsFeesExpenses, decOwedCostsExpenses As Decimal
        Dim decSavedPayments, decSavedRebates, decSavedCreditorFees, decSavedCourtCosts, decSavedRecoveryFees As Decimal
        Dim decSavedInterest, decTotalInterest As Decimal
        Dim lngMonthsPaid, lngDaysPaid As Long
        Dim decTempAmount, decTempAmount2 As Decimal
        Dim decOwed2 As Decimal
        Dim decDailyInterest As Decimal
        Dim decTotalPayments As Decimal
        Dim decTotalPrinInt, decTotalApprPrin1, decTotalApprPrin2 As Decimal
        Dim decTotalApprCFees1, decTotalApprCFees2 As Decimal
        Dim decTotalApprCC1, decTotalApprCC2 As Decimal

        ' Today is compared with both entries of p_strTodaysDate. If it matches neither, the
        ' message is shown and End stops the whole program immediately, without running the usual
        ' form closing events.
        txtCurrentDate.Text = Today
        If Today <> p_strTodaysDate(1) And Today <> p_strTodaysDate(2) Then
            MsgBox("Error: System Date has changed! Will need to shut down.")
            End
        End If
        ' Blank inputs are defaulted first because FormatCurrency and CDec below throw on empty
        ' text.
        If txtAmount.Text = "" Then txtAmount.Text = "0"
        If txtInterestDate.Text = "" Then txtInterestDate.Text = Today
        If txtAPR.Text = "" Then txtAPR.Text = "0"
        If txtCollected.Text = "" Then txtCollected.Text = "0"
        If txtOJCFees.Text = "" Then txtOJCFees.Text = "0"
        ' These three boxes get the "$0.00" text but are not reformatted or read anywhere else in
        ' this method.
        If txtCreditorFees.Text = "" Then txtCreditorFees.Text = "$0.00"
        If txtAttorneyFees.Text = "" Then txtAttorneyFees.Text = "$0.00"
        If txtPreJudgmentInterest.Text = "" Then txtPreJudgmentInterest.Text = "$0.00"
        If txtCourtCost.Text = "" Then txtCourtCost.Text = "0"
        If txtMaxPayC1.Text = "" Then txtMaxPayC1.Text = "0"
        If txtMaxPayC2.Text = "" Then txtMaxPayC2.Text = "0"
        ' The comparison with "" is true for any non-empty text, so after the defaults above every
        ' one of these boxes is reformatted.
        If txtAmount.Text > "" Then txtAmount.Text = FormatCurrency(txtAmount.Text)
        If txtCollected.Text > "" Then txtCollected.Text = FormatCurrency(txtCollected.Text)
        If txtOJCFees.Text > "" Then txtOJCFees.Text = FormatCurrency(txtOJCFees.Text)
        If txtCourtCost.Text > "" Then txtCourtCost.Text = FormatCurrency(txtCourtCost.Text)
        If txtMaxPayC1.Text > "" Then txtMaxPayC1.Text = FormatCurrency(txtMaxPayC1.Text)
        If txtMaxPayC2.Text > "" Then txtMaxPayC2.Text = FormatCurrency(txtMaxPayC2.Text)
        ' The caps are converted implicitly from currency text to Decimal, which depends on Option
        ' Strict being off and on the current culture accepting the currency symbol. A cap of zero
        ' means no cap in the checks near the end.
        Dim decMaxPayment As Decimal = txtMaxPayC1.Text
        Dim decMaxPayment2 As Decimal = txtMaxPayC2.Text
        ' Shows the sum of each pair of creditor shares, for example 60 and 40 as 100. Nothing
        ' here requires the pair to total 100.
        lblPercentPrincipal.Text = Val(txtPrincipalPerC1.Text) + Val(txtPrincipalPerC2.Text)
        lblPercentCreditorFees.Text = Val(txtOJCFeesPerC1.Text) + Val(txtOJCFeesPerC2.Text)
        lblPercentCourtCosts.Text = Val(txtCostsPerC1.Text) + Val(txtCostsPerC2.Text)
        ' Once payment slot 5 holds money or its rate-change box is ticked, the base loan inputs
        ' are locked. Disabling txtInterestDate also stops the seeding block below from running
        ' again unless m_shoInsertPayment is 1.
        If txtPayment5.Text = "" Then txtPayment5.Text = "$0.00"
        strFormat = FormatCurrency(txtPayment5.Text)
        If strFormat <> "$0.00" Or chkChangeRate5.Checked = True Then
            txtInterestDate.Enabled = False
            txtAmount.Enabled = False
            txtAPR.Enabled = False
            txtCreditorFees.Enabled = False
            txtAttorneyFees.Enabled = False
            txtPreJudgmentInterest.Enabled = False
            ' The court cost box is locked only when court costs earn interest, because only then
            ' do they feed the interest base.
            If chkCourtCostInterest.Checked = True Then
                txtCourtCost.Enabled = False
            End If
            chkCourtCostInterest.Enabled = False
            chkCompoundAPR.Enabled = False
        End If
        ' Slot 5 is the starting point of the timeline. It takes its principal from txtAmount, its
        ' date and APR from the base inputs, zero prior interest and the full court cost. When
        ' this block is skipped, slot 5 keeps whatever earlier calls left in the arrays.
        If m_shoInsertPayment = 1 Or txtInterestDate.Enabled = True Then
            m_decPrincipalOwed(5) = txtAmount.Text
            txtDate5.Text = txtInterestDate.Text
            m_decInterestOwed(5) = 0
            m_decCourtOwed(5) = txtCourtCost.Text
            txtAPR5.Text = txtAPR.Text
        End If
        If txtDate5.Text = "" Then txtDate5.Text = txtInterestDate.Text
        ' An empty newest date becomes today, so the final period from date 1 to today has zero
        ' days.
        If txtDate1.Text = "" Then txtDate1.Text = Today
        txtTempDate1.Text = txtDate1.Text
        txtTempDate2.Text = txtDate2.Text
        txtTempDate3.Text = txtDate3.Text
        txtTempDate4.Text = txtDate4.Text
        txtTempDate5.Text = txtDate5.Text
        ' Blank dates borrow the next older date, which makes that period zero days long. The
        ' order 4, 3, 2, 1 lets a run of blanks cascade. Example: date5 1 Jan, date4 blank and
        ' date3 1 Mar in a non-leap year give period 4 zero days and period 3 59 days.
        If txtTempDate4.Text = "" Then txtTempDate4.Text = txtTempDate5.Text
        If txtTempDate3.Text = "" Then txtTempDate3.Text = txtTempDate4.Text
        If txtTempDate2.Text = "" Then txtTempDate2.Text = txtTempDate3.Text
        If txtTempDate1.Text = "" Then txtTempDate1.Text = txtTempDate2.Text
        ' Each date is round-tripped through CDate, which normalizes its text to the short date
        ' format. Text that is not a date throws here.
        txtTempDate1.Text = CDate(txtTempDate1.Text)
        datDates(1) = CDate(txtTempDate1.Text)
        txtTempDate2.Text = CDate(txtTempDate2.Text)
        datDates(2) = CDate(txtTempDate2.Text)
        txtTempDate3.Text = CDate(txtTempDate3.Text)
        datDates(3) = CDate(txtTempDate3.Text)
        txtTempDate4.Text = CDate(txtTempDate4.Text)
        datDates(4) = CDate(txtTempDate4.Text)
        txtTempDate5.Text = CDate(txtTempDate5.Text)
        datDates(5) = CDate(txtTempDate5.Text)
        ' A bare "0" is also rewritten, so every payment box reads "$0.00" when empty. Later code
        ' compares txtPayment1 against that exact text.
        If txtPayment1.Text = "" Or txtPayment1.Text = "0" Then txtPayment1.Text = "$0.00"
        If txtPayment2.Text = "" Or txtPayment2.Text = "0" Then txtPayment2.Text = "$0.00"
        If txtPayment3.Text = "" Or txtPayment3.Text = "0" Then txtPayment3.Text = "$0.00"
        If txtPayment4.Text = "" Or txtPayment4.Text = "0" Then txtPayment4.Text = "$0.00"
        If txtPayment5.Text = "" Or txtPayment5.Text = "0" Then txtPayment5.Text = "$0.00"
        If txtRebate1.Text = "" Then txtRebate1.Text = "$0.00"
        If txtRebate2.Text = "" Then txtRebate2.Text = "$0.00"
        If txtRebate3.Text = "" Then txtRebate3.Text = "$0.00"
        If txtRebate4.Text = "" Then txtRebate4.Text = "$0.00"
        If txtRebate5.Text = "" Then txtRebate5.Text = "$0.00"
        If txtRecoveryFees1.Text = "" Then txtRecoveryFees1.Text = "$0.00"
        If txtRecoveryFees2.Text = "" Then txtRecoveryFees2.Text = "$0.00"
        If txtRecoveryFees3.Text = "" Then txtRecoveryFees3.Text = "$0.00"
        If txtRecoveryFees4.Text = "" Then txtRecoveryFees4.Text = "$0.00"
        If txtRecoveryFees5.Text = "" Then txtRecoveryFees5.Text = "$0.00"
        If txtCreditorFees1.Text = "" Then txtCreditorFees1.Text = "$0.00"
        If txtCreditorFees2.Text = "" Then txtCreditorFees2.Text = "$0.00"
        If txtCreditorFees3.Text = "" Then txtCreditorFees3.Text = "$0.00"
        If txtCreditorFees4.Text = "" Then txtCreditorFees4.Text = "$0.00"
        If txtCreditorFees5.Text = "" Then txtCreditorFees5.Text = "$0.00"
        If txtCourtCosts1.Text = "" Then txtCourtCosts1.Text = "$0.00"
        If txtCourtCosts2.Text = "" Then txtCourtCosts2.Text = "$0.00"
        If txtCourtCosts3.Text = "" Then txtCourtCosts3.Text = "$0.00"
        If txtCourtCosts4.Text = "" Then txtCourtCosts4.Text = "$0.00"
        If txtCourtCosts5.Text = "" Then txtCourtCosts5.Text = "$0.00"
        ' Rates cascade from oldest to newest. A slot keeps its own APR only when its change-rate
        ' box is ticked and it is not blank; otherwise it copies the next older slot. Example:
        ' APR5 9 with only box 3 ticked and APR3 6 gives slot 4 a rate of 9 and slots 3, 2 and 1 a
        ' rate of 6.
        If txtAPR4.Text = "" Then txtAPR4.Text = txtAPR5.Text
        If chkChangeRate4.Checked = False Then txtAPR4.Text = txtAPR5.Text
        If txtAPR3.Text = "" Then txtAPR3.Text = txtAPR4.Text
        If chkChangeRate3.Checked = False Then txtAPR3.Text = txtAPR4.Text
        If txtAPR2.Text = "" Then txtAPR2.Text = txtAPR3.Text
        If chkChangeRate2.Checked = False Then txtAPR2.Text = txtAPR3.Text
        If txtAPR1.Text = "" Then txtAPR1.Text = txtAPR2.Text
        If chkChangeRate1.Checked = False Then txtAPR1.Text = txtAPR2.Text
        ' Val reads only the leading number, so text like "9%" yields 9. Rates stay as percentages
        ' and are divided by 100 in the interest formulas.
        decAPR(1) = Val(txtAPR1.Text)
        decAPR(2) = Val(txtAPR2.Text)
        decAPR(3) = Val(txtAPR3.Text)
        decAPR(4) = Val(txtAPR4.Text)
        decAPR(5) = Val(txtAPR5.Text)
        If txtExpenseAmount1.Text = "" Then txtExpenseAmount1.Text = "$0.00"
        If txtExpenseAmount2.Text = "" Then txtExpenseAmount2.Text = "$0.00"
        If txtExpenseAmount3.Text = "" Then txtExpenseAmount3.Text = "$0.00"
        If txtExpenseAmount4.Text = "" Then txtExpenseAmount4.Text = "$0.00"
        If txtExpenseAmount5.Text = "" Then txtExpenseAmount5.Text = "$0.00"
        If txtExpenseAmount6.Text = "" Then txtExpenseAmount6.Text = "$0.00"
        If txtExpenseAmount7.Text = "" Then txtExpenseAmount7.Text = "$0.00"
        If txtExpenseAmount8.Text = "" Then txtExpenseAmount8.Text = "$0.00"
        If txtExpenseAmount9.Text = "" Then txtExpenseAmount9.Text = "$0.00"
        If txtExpenseAmount10.Text = "" Then txtExpenseAmount10.Text = "$0.00"
        If txtExpenseAmount11.Text = "" Then txtExpenseAmount11.Text = "$0.00"
        If txtExpenseAmount12.Text = "" Then txtExpenseAmount12.Text = "$0.00"
        If txtExpenseAmount13.Text = "" Then txtExpenseAmount13.Text = "$0.00"
        If txtExpenseAmount14.Text = "" Then txtExpenseAmount14.Text = "$0.00"
        If txtExpenseAmount15.Text = "" Then txtExpenseAmount15.Text = "$0.00"
        If txtExpenseAmount16.Text = "" Then txtExpenseAmount16.Text = "$0.00"
        If txtExpenseAmount17.Text = "" Then txtExpenseAmount17.Text = "$0.00"
        If txtExpenseAmount18.Text = "" Then txtExpenseAmount18.Text = "$0.00"
        If txtNonExpenseAmount1.Text = "" Then txtNonExpenseAmount1.Text = "$0.00"
        If txtNonExpenseAmount2.Text = "" Then txtNonExpenseAmount2.Text = "$0.00"
        If txtNonExpenseAmount3.Text = "" Then txtNonExpenseAmount3.Text = "$0.00"
        If txtNonExpenseAmount4.Text = "" Then txtNonExpenseAmount4.Text = "$0.00"
        If txtNonExpenseAmount5.Text = "" Then txtNonExpenseAmount5.Text = "$0.00"
        If txtNonExpenseAmount6.Text = "" Then txtNonExpenseAmount6.Text = "$0.00"
        If txtNonExpenseAmount7.Text = "" Then txtNonExpenseAmount7.Text = "$0.00"
        If txtNonExpenseAmount8.Text = "" Then txtNonExpenseAmount8.Text = "$0.00"
        If txtNonExpenseAmount9.Text = "" Then txtNonExpenseAmount9.Text = "$0.00"
        If txtNonExpenseAmount10.Text = "" Then txtNonExpenseAmount10.Text = "$0.00"
        If txtNonExpenseAmount11.Text = "" Then txtNonExpenseAmount11.Text = "$0.00"
        If txtNonExpenseAmount12.Text = "" Then txtNonExpenseAmount12.Text = "$0.00"
        If txtNonExpenseAmount13.Text = "" Then txtNonExpenseAmount13.Text = "$0.00"
        If txtNonExpenseAmount14.Text = "" Then txtNonExpenseAmount14.Text = "$0.00"
        If txtAppPrincipal1.Text = "" Then txtAppPrincipal1.Text = "$0.00"
        If txtAppPrincipal2.Text = "" Then txtAppPrincipal2.Text = "$0.00"
        If txtAppPrincipal3.Text = "" Then txtAppPrincipal3.Text = "$0.00"
        If txtAppPrincipal4.Text = "" Then txtAppPrincipal4.Text = "$0.00"
        If txtAppPrincipal5.Text = "" Then txtAppPrincipal5.Text = "$0.00"
        If txtAppPrincipal6.Text = "" Then txtAppPrincipal6.Text = "$0.00"
        If txtAppPrincipal7.Text = "" Then txtAppPrincipal7.Text = "$0.00"
        If txtAppPrincipal8.Text = "" Then txtAppPrincipal8.Text = "$0.00"
        If txtAppPrincipal9.Text = "" Then txtAppPrincipal9.Text = "$0.00"
        If txtAppPrincipal10.Text = "" Then txtAppPrincipal10.Text = "$0.00"
        If txtAppPrincipal11.Text = "" Then txtAppPrincipal11.Text = "$0.00"
        If txtAppPrincipal12.Text = "" Then txtAppPrincipal12.Text = "$0.00"
        If txtAppCreditorFees1.Text = "" Then txtAppCreditorFees1.Text = "$0.00"
        If txtAppCreditorFees2.Text = "" Then txtAppCreditorFees2.Text = "$0.00"
        If txtAppCreditorFees3.Text = "" Then txtAppCreditorFees3.Text = "$0.00"
        If txtAppCreditorFees4.Text = "" Then txtAppCreditorFees4.Text = "$0.00"
        If txtAppCreditorFees5.Text = "" Then txtAppCreditorFees5.Text = "$0.00"
        If txtAppCreditorFees6.Text = "" Then txtAppCreditorFees6.Text = "$0.00"
        If txtAppCreditorFees7.Text = "" Then txtAppCreditorFees7.Text = "$0.00"
        If txtAppCreditorFees8.Text = "" Then txtAppCreditorFees8.Text = "$0.00"
        If txtAppCreditorFees9.Text = "" Then txtAppCreditorFees9.Text = "$0.00"
        If txtAppCreditorFees10.Text = "" Then txtAppCreditorFees10.Text = "$0.00"
        If txtAppCreditorFees11.Text = "" Then txtAppCreditorFees11.Text = "$0.00"
        If txtAppCreditorFees12.Text = "" Then txtAppCreditorFees12.Text = "$0.00"
        If txtAppCourtCosts1.Text = "" Then txtAppCourtCosts1.Text = "$0.00"
        If txtAppCourtCosts2.Text = "" Then txtAppCourtCosts2.Text = "$0.00"
        If txtAppCourtCosts3.Text = "" Then txtAppCourtCosts3.Text = "$0.00"
        If txtAppCourtCosts4.Text = "" Then txtAppCourtCosts4.Text = "$0.00"
        If txtAppCourtCosts5.Text = "" Then txtAppCourtCosts5.Text = "$0.00"
        If txtAppCourtCosts6.Text = "" Then txtAppCourtCosts6.Text = "$0.00"
        If txtAppCourtCosts7.Text = "" Then txtAppCourtCosts7.Text = "$0.00"
        If txtAppCourtCosts8.Text = "" Then txtAppCourtCosts8.Text = "$0.00"
        If txtAppCourtCosts9.Text = "" Then txtAppCourtCosts9.Text = "$0.00"
        If txtAppCourtCosts10.Text = "" Then txtAppCourtCosts10.Text = "$0.00"
        If txtAppCourtCosts11.Text = "" Then txtAppCourtCosts11.Text = "$0.00"
        If txtAppCourtCosts12.Text = "" Then txtAppCourtCosts12.Text = "$0.00"
        If txtSavedPayments.Text = "" Then txtSavedPayments.Text = "$0.00"
        If txtSavedRebates.Text = "" Then txtSavedRebates.Text = "$0.00"
        If txtSavedRecoveryFees.Text = "" Then txtSavedRecoveryFees.Text = "$0.00"
        If txtSavedCreditorFees.Text = "" Then txtSavedCreditorFees.Text = "$0.00"
        If txtSavedCourtCosts.Text = "" Then txtSavedCourtCosts.Text = "$0.00"
        If txtSavedInterest.Text = "" Then txtSavedInterest.Text = "$0.00"
        ' These creditor accumulators start from zero before the row-by-row sums below add to
        ' them.
        decNonPayments = 0
        decPrincipalApp1 = 0
        decCreditorFeesApp1 = 0
        decCourtCostsApp1 = 0
        decPrincipalApp2 = 0
        decCreditorFeesApp2 = 0
        decCourtCostsApp2 = 0
        ' Each expense box is reformatted and then parsed back into the local decPayment. That
        ' array is separate from the form-level m_decPayment, which holds account payments.
        txtExpenseAmount1.Text = FormatCurrency(txtExpenseAmount1.Text)
        decPayment(1) = CDec(txtExpenseAmount1.Text)
        txtExpenseAmount2.Text = FormatCurrency(txtExpenseAmount2.Text)
        decPayment(2) = CDec(txtExpenseAmount2.Text)
        txtExpenseAmount3.Text = FormatCurrency(txtExpenseAmount3.Text)
        decPayment(3) = CDec(txtExpenseAmount3.Text)
        txtExpenseAmount4.Text = FormatCurrency(txtExpenseAmount4.Text)
        decPayment(4) = CDec(txtExpenseAmount4.Text)
        txtExpenseAmount5.Text = FormatCurrency(txtExpenseAmount5.Text)
        decPayment(5) = CDec(txtExpenseAmount5.Text)
        txtExpenseAmount6.Text = FormatCurrency(txtExpenseAmount6.Text)
        decPayment(6) = CDec(txtExpenseAmount6.Text)
        txtExpenseAmount7.Text = FormatCurrency(txtExpenseAmount7.Text)
        decPayment(7) = CDec(txtExpenseAmount7.Text)
        txtExpenseAmount8.Text = FormatCurrency(txtExpenseAmount8.Text)
        decPayment(8) = CDec(txtExpenseAmount8.Text)
        txtExpenseAmount9.Text = FormatCurrency(txtExpenseAmount9.Text)
        decPayment(9) = CDec(txtExpenseAmount9.Text)
        txtExpenseAmount10.Text = FormatCurrency(txtExpenseAmount10.Text)
        decPayment(10) = CDec(txtExpenseAmount10.Text)
        txtExpenseAmount11.Text = FormatCurrency(txtExpenseAmount11.Text)
        decPayment(11) = CDec(txtExpenseAmount11.Text)
        txtExpenseAmount12.Text = FormatCurrency(txtExpenseAmount12.Text)
        decPayment(12) = CDec(txtExpenseAmount12.Text)
        txtExpenseAmount13.Text = FormatCurrency(txtExpenseAmount13.Text)
        decPayment(13) = CDec(txtExpenseAmount13.Text)
        txtExpenseAmount14.Text = FormatCurrency(txtExpenseAmount14.Text)
        decPayment(14) = CDec(txtExpenseAmount14.Text)
        txtExpenseAmount15.Text = FormatCurrency(txtExpenseAmount15.Text)
        decPayment(15) = CDec(txtExpenseAmount15.Text)
        txtExpenseAmount16.Text = FormatCurrency(txtExpenseAmount16.Text)
        decPayment(16) = CDec(txtExpenseAmount16.Text)
        txtExpenseAmount17.Text = FormatCurrency(txtExpenseAmount17.Text)
        decPayment(17) = CDec(txtExpenseAmount17.Text)
        txtExpenseAmount18.Text = FormatCurrency(txtExpenseAmount18.Text)
        decPayment(18) = CDec(txtExpenseAmount18.Text)
        ' Non-expense rows fill decNonPayment. They feed only lblTotalNonExpenses.
        txtNonExpenseAmount1.Text = FormatCurrency(txtNonExpenseAmount1.Text)
        decNonPayment(1) = CDec(txtNonExpenseAmount1.Text)
        txtNonExpenseAmount2.Text = FormatCurrency(txtNonExpenseAmount2.Text)
        decNonPayment(2) = CDec(txtNonExpenseAmount2.Text)
        txtNonExpenseAmount3.Text = FormatCurrency(txtNonExpenseAmount3.Text)
        decNonPayment(3) = CDec(txtNonExpenseAmount3.Text)
        txtNonExpenseAmount4.Text = FormatCurrency(txtNonExpenseAmount4.Text)
        decNonPayment(4) = CDec(txtNonExpenseAmount4.Text)
        txtNonExpenseAmount5.Text = FormatCurrency(txtNonExpenseAmount5.Text)
        decNonPayment(5) = CDec(txtNonExpenseAmount5.Text)
        txtNonExpenseAmount6.Text = FormatCurrency(txtNonExpenseAmount6.Text)
        decNonPayment(6) = CDec(txtNonExpenseAmount6.Text)
        txtNonExpenseAmount7.Text = FormatCurrency(txtNonExpenseAmount7.Text)
        decNonPayment(7) = CDec(txtNonExpenseAmount7.Text)
        txtNonExpenseAmount8.Text = FormatCurrency(txtNonExpenseAmount8.Text)
        decNonPayment(8) = CDec(txtNonExpenseAmount8.Text)
        txtNonExpenseAmount9.Text = FormatCurrency(txtNonExpenseAmount9.Text)
        decNonPayment(9) = CDec(txtNonExpenseAmount9.Text)
        txtNonExpenseAmount10.Text = FormatCurrency(txtNonExpenseAmount10.Text)
        decNonPayment(10) = CDec(txtNonExpenseAmount10.Text)
        txtNonExpenseAmount11.Text = FormatCurrency(txtNonExpenseAmount11.Text)
        decNonPayment(11) = CDec(txtNonExpenseAmount11.Text)
        txtNonExpenseAmount12.Text = FormatCurrency(txtNonExpenseAmount12.Text)
        decNonPayment(12) = CDec(txtNonExpenseAmount12.Text)
        txtNonExpenseAmount13.Text = FormatCurrency(txtNonExpenseAmount13.Text)
        decNonPayment(13) = CDec(txtNonExpenseAmount13.Text)
        txtNonExpenseAmount14.Text = FormatCurrency(txtNonExpenseAmount14.Text)
        decNonPayment(14) = CDec(txtNonExpenseAmount14.Text)
        ' Row 1 of the application grid is the prior amount and goes into its own total. Rows 2 to
        ' 12 go to creditor 2's bucket when that row's cboCPaidTo text is exactly "2", and to
        ' creditor 1's bucket otherwise, including when it is blank.
        txtAppPrincipal1.Text = FormatCurrency(txtAppPrincipal1.Text)
        decPrincipals = CDec(txtAppPrincipal1.Text)
        txtAppPrincipal2.Text = FormatCurrency(txtAppPrincipal2.Text)
        If cboCPaidTo2.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal2.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal2.Text)
        End If
        txtAppPrincipal3.Text = FormatCurrency(txtAppPrincipal3.Text)
        If cboCPaidTo3.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal3.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal3.Text)
        End If
        txtAppPrincipal4.Text = FormatCurrency(txtAppPrincipal4.Text)
        If cboCPaidTo4.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal4.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal4.Text)
        End If
        txtAppPrincipal5.Text = FormatCurrency(txtAppPrincipal5.Text)
        If cboCPaidTo5.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal5.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal5.Text)
        End If
        txtAppPrincipal6.Text = FormatCurrency(txtAppPrincipal6.Text)
        If cboCPaidTo6.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal6.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal6.Text)
        End If
        txtAppPrincipal7.Text = FormatCurrency(txtAppPrincipal7.Text)
        If cboCPaidTo7.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal7.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal7.Text)
        End If
        txtAppPrincipal8.Text = FormatCurrency(txtAppPrincipal8.Text)
        If cboCPaidTo8.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal8.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal8.Text)
        End If
        txtAppPrincipal9.Text = FormatCurrency(txtAppPrincipal9.Text)
        If cboCPaidTo9.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal9.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal9.Text)
        End If
        txtAppPrincipal10.Text = FormatCurrency(txtAppPrincipal10.Text)
        If cboCPaidTo10.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal10.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal10.Text)
        End If
        txtAppPrincipal11.Text = FormatCurrency(txtAppPrincipal11.Text)
        If cboCPaidTo11.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal11.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal11.Text)
        End If
        txtAppPrincipal12.Text = FormatCurrency(txtAppPrincipal12.Text)
        If cboCPaidTo12.Text = "2" Then
            decPrincipalApp2 = decPrincipalApp2 + CDec(txtAppPrincipal12.Text)
        Else
            decPrincipalApp1 = decPrincipalApp1 + CDec(txtAppPrincipal12.Text)
        End If
        ' Creditor fees use the same row-1 and rows-2-to-12 split, with the same cboCPaidTo
        ' selectors as principal.
        txtAppCreditorFees1.Text = FormatCurrency(txtAppCreditorFees1.Text)
        decCreditorFees1 = CDec(txtAppCreditorFees1.Text)
        txtAppCreditorFees2.Text = FormatCurrency(txtAppCreditorFees2.Text)
        If cboCPaidTo2.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees2.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees2.Text)
        End If
        txtAppCreditorFees3.Text = FormatCurrency(txtAppCreditorFees3.Text)
        If cboCPaidTo3.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees3.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees3.Text)
        End If
        txtAppCreditorFees4.Text = FormatCurrency(txtAppCreditorFees4.Text)
        If cboCPaidTo4.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees4.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees4.Text)
        End If
        txtAppCreditorFees5.Text = FormatCurrency(txtAppCreditorFees5.Text)
        If cboCPaidTo5.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees5.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees5.Text)
        End If
        txtAppCreditorFees6.Text = FormatCurrency(txtAppCreditorFees6.Text)
        If cboCPaidTo6.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees6.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees6.Text)
        End If
        txtAppCreditorFees7.Text = FormatCurrency(txtAppCreditorFees7.Text)
        If cboCPaidTo7.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees7.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees7.Text)
        End If
        txtAppCreditorFees8.Text = FormatCurrency(txtAppCreditorFees8.Text)
        If cboCPaidTo8.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees8.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees8.Text)
        End If
        txtAppCreditorFees9.Text = FormatCurrency(txtAppCreditorFees9.Text)
        If cboCPaidTo9.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees9.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees9.Text)
        End If
        txtAppCreditorFees10.Text = FormatCurrency(txtAppCreditorFees10.Text)
        If cboCPaidTo10.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees10.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees10.Text)
        End If
        txtAppCreditorFees11.Text = FormatCurrency(txtAppCreditorFees11.Text)
        If cboCPaidTo11.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees11.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees11.Text)
        End If
        txtAppCreditorFees12.Text = FormatCurrency(txtAppCreditorFees12.Text)
        If cboCPaidTo12.Text = "2" Then
            decCreditorFeesApp2 = decCreditorFeesApp2 + CDec(txtAppCreditorFees12.Text)
        Else
            decCreditorFeesApp1 = decCreditorFeesApp1 + CDec(txtAppCreditorFees12.Text)
        End If
        ' lblTotalPrior is set only here, once the row-1 principal, creditor fees and court costs
        ' are all known.
        txtAppCourtCosts1.Text = FormatCurrency(txtAppCourtCosts1.Text)
        decCourtCosts = CDec(txtAppCourtCosts1.Text)
        lblTotalPrior.Text = decPrincipals + decCreditorFees1 + decCourtCosts
        lblTotalPrior.Text = FormatCurrency(lblTotalPrior.Text)
        txtAppCourtCosts2.Text = FormatCurrency(txtAppCourtCosts2.Text)
        If cboCPaidTo2.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts2.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts2.Text)
        End If
        txtAppCourtCosts3.Text = FormatCurrency(txtAppCourtCosts3.Text)
        If cboCPaidTo3.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts3.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts3.Text)
        End If
        txtAppCourtCosts4.Text = FormatCurrency(txtAppCourtCosts4.Text)
        If cboCPaidTo4.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts4.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts4.Text)
        End If
        txtAppCourtCosts5.Text = FormatCurrency(txtAppCourtCosts5.Text)
        If cboCPaidTo5.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts5.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts5.Text)
        End If
        txtAppCourtCosts6.Text = FormatCurrency(txtAppCourtCosts6.Text)
        If cboCPaidTo6.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts6.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts6.Text)
        End If
        txtAppCourtCosts7.Text = FormatCurrency(txtAppCourtCosts7.Text)
        If cboCPaidTo7.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts7.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts7.Text)
        End If
        txtAppCourtCosts8.Text = FormatCurrency(txtAppCourtCosts8.Text)
        If cboCPaidTo8.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts8.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts8.Text)
        End If
        txtAppCourtCosts9.Text = FormatCurrency(txtAppCourtCosts9.Text)
        If cboCPaidTo9.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts9.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts9.Text)
        End If
        txtAppCourtCosts10.Text = FormatCurrency(txtAppCourtCosts10.Text)
        If cboCPaidTo10.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts10.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts10.Text)
        End If
        txtAppCourtCosts11.Text = FormatCurrency(txtAppCourtCosts11.Text)
        If cboCPaidTo11.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts11.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts11.Text)
        End If
        txtAppCourtCosts12.Text = FormatCurrency(txtAppCourtCosts12.Text)
        If cboCPaidTo12.Text = "2" Then
            decCourtCostsApp2 = decCourtCostsApp2 + CDec(txtAppCourtCosts12.Text)
        Else
            decCourtCostsApp1 = decCourtCostsApp1 + CDec(txtAppCourtCosts12.Text)
        End If
        ' decNonPayments ends as the total of the 18 expense rows, and decTotalNonCosts as the
        ' total of the 14 non-expense rows.
        For shoCounter = 1 To 18
            decNonPayments = decNonPayments + decPayment(shoCounter)
        Next
        For shoCounter = 1 To 14
            decTotalNonCosts = decTotalNonCosts + decNonPayment(shoCounter)
        Next
        lblTotalExpenses.Text = FormatCurrency(decNonPayments)
        lblTotalNonExpenses.Text = FormatCurrency(decTotalNonCosts)
        lblAdjustedTotalExpenses.Text = lblTotalExpenses.Text
        ' With the collection fee box ticked, expense row 1 is left out of the adjusted total,
        ' which is floored at zero. Example: expenses of 500 with row 1 at 150 give 350; row 1 at
        ' 600 gives $0.00.
        If chkCollectionFee.Checked = True Then
            lblAdjustedTotalExpenses.Text = "$0.00"
            If decNonPayments - decPayment(1) > 0 Then
                lblAdjustedTotalExpenses.Text = FormatCurrency(decNonPayments - decPayment(1))
            End If
        End If
        ' The saved totals start from their boxes, and the five current payment rows are added to
        ' them below. The saved boxes themselves are not written back here.
        decSavedPayments = CDec(txtSavedPayments.Text)
        decSavedRebates = CDec(txtSavedRebates.Text)
        decSavedRecoveryFees = CDec(txtSavedRecoveryFees.Text)
        decSavedCreditorFees = CDec(txtSavedCreditorFees.Text)
        decSavedCourtCosts = CDec(txtSavedCourtCosts.Text)
        decSavedInterest = CDec(txtSavedInterest.Text)
        ' Payment, rebate and fee rows fill indices 1 to 5 of the form-level arrays that the
        ' interest loop later reads.
        txtPayment1.Text = FormatCurrency(txtPayment1.Text)
        m_decPayment(1) = CDec(txtPayment1.Text)
        txtPayment2.Text = FormatCurrency(txtPayment2.Text)
        m_decPayment(2) = CDec(txtPayment2.Text)
        txtPayment3.Text = FormatCurrency(txtPayment3.Text)
        m_decPayment(3) = CDec(txtPayment3.Text)
        txtPayment4.Text = FormatCurrency(txtPayment4.Text)
        m_decPayment(4) = CDec(txtPayment4.Text)
        txtPayment5.Text = FormatCurrency(txtPayment5.Text)
        m_decPayment(5) = CDec(txtPayment5.Text)
        txtRebate1.Text = FormatCurrency(txtRebate1.Text)
        m_decRebate(1) = CDec(txtRebate1.Text)
        txtRebate2.Text = FormatCurrency(txtRebate2.Text)
        m_decRebate(2) = CDec(txtRebate2.Text)
        txtRebate3.Text = FormatCurrency(txtRebate3.Text)
        m_decRebate(3) = CDec(txtRebate3.Text)
        txtRebate4.Text = FormatCurrency(txtRebate4.Text)
        m_decRebate(4) = CDec(txtRebate4.Text)
        txtRebate5.Text = FormatCurrency(txtRebate5.Text)
        m_decRebate(5) = CDec(txtRebate5.Text)

        txtRecoveryFees1.Text = FormatCurrency(txtRecoveryFees1.Text)
        m_decAppRecovery(1) = CDec(txtRecoveryFees1.Text)
        txtRecoveryFees2.Text = FormatCurrency(txtRecoveryFees2.Text)
        m_decAppRecovery(2) = CDec(txtRecoveryFees2.Text)
        txtRecoveryFees3.Text = FormatCurrency(txtRecoveryFees3.Text)
        m_decAppRecovery(3) = CDec(txtRecoveryFees3.Text)
        txtRecoveryFees4.Text = FormatCurrency(txtRecoveryFees4.Text)
        m_decAppRecovery(4) = CDec(txtRecoveryFees4.Text)
        txtRecoveryFees5.Text = FormatCurrency(txtRecoveryFees5.Text)
        m_decAppRecovery(5) = CDec(txtRecoveryFees5.Text)
        txtCreditorFees1.Text = FormatCurrency(txtCreditorFees1.Text)
        m_decAppOJC(1) = CDec(txtCreditorFees1.Text)
        txtCreditorFees2.Text = FormatCurrency(txtCreditorFees2.Text)
        m_decAppOJC(2) = CDec(txtCreditorFees2.Text)
        txtCreditorFees3.Text = FormatCurrency(txtCreditorFees3.Text)
        m_decAppOJC(3) = CDec(txtCreditorFees3.Text)
        txtCreditorFees4.Text = FormatCurrency(txtCreditorFees4.Text)
        m_decAppOJC(4) = CDec(txtCreditorFees4.Text)
        txtCreditorFees5.Text = FormatCurrency(txtCreditorFees5.Text)
        m_decAppOJC(5) = CDec(txtCreditorFees5.Text)
        txtCourtCosts1.Text = FormatCurrency(txtCourtCosts1.Text)
        m_decAppCourt(1) = CDec(txtCourtCosts1.Text)
        txtCourtCosts2.Text = FormatCurrency(txtCourtCosts2.Text)
        m_decAppCourt(2) = CDec(txtCourtCosts2.Text)
        txtCourtCosts3.Text = FormatCurrency(txtCourtCosts3.Text)
        m_decAppCourt(3) = CDec(txtCourtCosts3.Text)
        txtCourtCosts4.Text = FormatCurrency(txtCourtCosts4.Text)
        m_decAppCourt(4) = CDec(txtCourtCosts4.Text)
        txtCourtCosts5.Text = FormatCurrency(txtCourtCosts5.Text)
        m_decAppCourt(5) = CDec(txtCourtCosts5.Text)
        ' Adds each current row to its matching saved total.
        For shoCounter = 1 To 5
            decSavedPayments = decSavedPayments + m_decPayment(shoCounter)
            decSavedRebates = decSavedRebates + m_decRebate(shoCounter)
            decSavedRecoveryFees = decSavedRecoveryFees + m_decAppRecovery(shoCounter)
            decSavedCreditorFees = decSavedCreditorFees + m_decAppOJC(shoCounter)
            decSavedCourtCosts = decSavedCourtCosts + m_decAppCourt(shoCounter)
        Next
        ' The net amount for principal and interest is payments plus rebates, minus recovery fees,
        ' creditor fees and court costs. Example: payments 1,000, rebates 0, recovery 100,
        ' creditor fees 50 and court costs 25 give 825.
        decPayments = decSavedPayments + decSavedRebates - decSavedRecoveryFees - decSavedCreditorFees - decSavedCourtCosts
        lblTotalPayments.Text = FormatCurrency(decSavedPayments)
        lblTotalRebates.Text = FormatCurrency(decSavedRebates)
        lblTotalRecoveryFees.Text = FormatCurrency(decSavedRecoveryFees)
        lblTotalJCFees.Text = FormatCurrency(decSavedCreditorFees)
        lblTotalCourtCosts.Text = FormatCurrency(decSavedCourtCosts)
        lblTotalPrinInt.Text = FormatCurrency(decPayments)
        ' Creditor fees still owed are the fees charged in txtOJCFees minus all creditor fees
        ' paid. decOwed2 collects this amount and the next two owed amounts for the final balance.
        decCollectionFees = CDec(txtOJCFees.Text)
        decCollectionFees = decCollectionFees - decSavedCreditorFees
        lblOwedCreditorFees1.Text = FormatCurrency(decCollectionFees)
        lblOwedCreditorFees2.Text = FormatCurrency(decCollectionFees)
        decOwed2 = decCollectionFees
        ' strFormat is a String holding the percentage sum, which the multiplication converts back
        ' to a number implicitly. Example: 200 owed with shares of 40 and 60 puts 200 into the
        ' creditors' totals.
        strFormat = Val(txtOJCFeesPerC1.Text) + Val(txtOJCFeesPerC2.Text)
        decCollectionFees = decCollectionFees * strFormat / 100
        lblCreditorTotals2.Text = FormatCurrency(decCollectionFees)
        decCreditorTotals = decCreditorTotals + decCollectionFees
        ' Court costs still owed are computed the same way against the court cost box. Both owed
        ' labels show the same value.
        decCollectionFees = CDec(txtCourtCost.Text)
        decCollectionFees = decCollectionFees - decSavedCourtCosts
        lblOwedCourtCosts1.Text = FormatCurrency(decCollectionFees)
        lblOwedCourtCosts2.Text = lblOwedCourtCosts1.Text
        decOwed2 = decOwed2 + decCollectionFees
        strFormat = Val(txtCostsPerC1.Text) + Val(txtCostsPerC2.Text)
        decCollectionFees = decCollectionFees * strFormat / 100
        lblCreditorTotals3.Text = FormatCurrency(decCollectionFees)
        decCreditorTotals = decCreditorTotals + decCollectionFees
        ' Recovery fees still owed are total expenses minus recovery fees paid. When the
        ' collection fee box is ticked, the adjusted figure also drops expense row 1 and is
        ' floored at zero, but decOwed2 always takes the unadjusted figure.
        decCollectionFees = decNonPayments - decSavedRecoveryFees
        lblOwedRecoveryFees1.Text = FormatCurrency(decCollectionFees)
        lblOwedRecoveryFees2.Text = lblOwedRecoveryFees1.Text
        lblStillOwedRecoveryFees.Text = lblOwedRecoveryFees1.Text
        lblAdjustedOwed.Text = lblStillOwedRecoveryFees.Text
        If chkCollectionFee.Checked = True Then
            lblAdjustedOwed.Text = "$0.00"
            If decCollectionFees - decPayment(1) > 0 Then
                lblAdjustedOwed.Text = FormatCurrency(decCollectionFees - decPayment(1))
            End If
        End If
        decOwed2 = decOwed2 + decCollectionFees
        ' From here on, strDate and decCollectionFees are reused as scratch holders for parsed
        ' label text, and the "" guards keep CDec from failing on blank labels. The totals built
        ' are fees plus court costs plus expenses, the same with adjusted expenses, and court
        ' costs plus expenses without fees.
        strDate = txtOJCFees.Text
        If strDate = "" Then strDate = "0"
        decCollectionFees = CDec(strDate)
        strDate = txtCourtCost.Text
        If strDate = "" Then strDate = "0"
        decCostsExpenses = CDec(strDate)
        strDate = lblTotalExpenses.Text
        If strDate = "" Then strDate = "0"
        decCostsFeesExpenses = CDec(strDate)
        strDate = lblAdjustedTotalExpenses.Text
        If strDate = "" Then strDate = "0"
        decAdjCostsFeesExpenses = CDec(strDate)
        lblCostsFeesExpenses.Text = FormatCurrency(decCollectionFees + decCostsExpenses + decCostsFeesExpenses)
        lblAdjCostsFeesExpenses.Text = FormatCurrency(decCollectionFees + decCostsExpenses + decAdjCostsFeesExpenses)
        lblCostsExpenses.Text = FormatCurrency(decCostsExpenses + decCostsFeesExpenses)
        lblAdjCostsExpenses.Text = FormatCurrency(decCostsExpenses + decAdjCostsFeesExpenses)
        ' The owed counterparts are recovery owed, or its adjusted value, plus creditor fees owed
        ' plus court costs owed, and a variant without creditor fees.
        strDate = lblStillOwedRecoveryFees.Text
        If strDate = "" Then strDate = "0"
        decCollectionFees = CDec(strDate)
        strDate = lblAdjustedOwed.Text
        If strDate = "" Then strDate = "0"
        decAdjustedOwed = CDec(strDate)
        strDate = lblOwedCreditorFees1.Text
        If strDate = "" Then strDate = "0"
        decOwedCostsFeesExpenses = CDec(strDate)
        strDate = lblOwedCourtCosts1.Text
        If strDate = "" Then strDate = "0"
        decOwedCostsExpenses = CDec(strDate)
        lblOwedCostsFeesExpenses.Text = FormatCurrency(decCollectionFees + decOwedCostsFeesExpenses + decOwedCostsExpenses)
        lblAdjOwedCostsFeesExpenses.Text = FormatCurrency(decAdjustedOwed + decOwedCostsFeesExpenses + decOwedCostsExpenses)
        lblOwedCostsExpenses.Text = FormatCurrency(decCollectionFees + decOwedCostsExpenses)
        lblAdjOwedCostsExpenses.Text = FormatCurrency(decAdjustedOwed + decOwedCostsExpenses)
        ' Each paid figure is the total minus the amount owed, read back from the labels just
        ' written, so the subtraction works on cent-rounded values. The names are reused here:
        ' decAdjustedOwed holds the adjusted total and decOwedCostsExpenses holds the adjusted
        ' owed amount. Example: a total of 1,000 with 300 owed shows 700 paid.
        strDate = lblCostsFeesExpenses.Text
        If strDate = "" Then strDate = "0"
        decCollectionFees = CDec(strDate)
        strDate = lblAdjCostsFeesExpenses.Text
        If strDate = "" Then strDate = "0"
        decAdjustedOwed = CDec(strDate)
        strDate = lblOwedCostsFeesExpenses.Text
        If strDate = "" Then strDate = "0"
        decOwedCostsFeesExpenses = CDec(strDate)
        strDate = lblAdjOwedCostsFeesExpenses.Text
        If strDate = "" Then strDate = "0"
        decOwedCostsExpenses = CDec(strDate)
        lblPaidCostsFeesExpenses.Text = FormatCurrency(decCollectionFees - decOwedCostsFeesExpenses)
        lblAdjPaidCostsFeesExpenses.Text = FormatCurrency(decAdjustedOwed - decOwedCostsExpenses)
        ' The same total-minus-owed pattern is repeated for the combinations that leave out
        ' creditor fees.
        strDate = lblCostsExpenses.Text
        If strDate = "" Then strDate = "0"
        decCollectionFees = CDec(strDate)
        strDate = lblAdjCostsExpenses.Text
        If strDate = "" Then strDate = "0"
        decAdjustedOwed = CDec(strDate)
        strDate = lblOwedCostsExpenses.Text
        If strDate = "" Then strDate = "0"
        decOwedCostsFeesExpenses = CDec(strDate)
        strDate = lblAdjOwedCostsExpenses.Text
        If strDate = "" Then strDate = "0"
        decOwedCostsExpenses = CDec(strDate)
        lblPaidCostsExpenses.Text = FormatCurrency(decCollectionFees - decOwedCostsFeesExpenses)
        lblAdjPaidCostsExpenses.Text = FormatCurrency(decAdjustedOwed - decOwedCostsExpenses)
        ' m_lngDays(n) is the length of period n, from datDates(n+1) to datDates(n), and
        ' m_lngDays(0) runs from the newest date to today. Dates entered out of order give
        ' negative day counts.
        For shoCounter = 1 To 4
            m_lngDays(shoCounter) = DateDiff(DateInterval.Day, datDates(shoCounter + 1), datDates(shoCounter))
        Next
        m_lngDays(0) = DateDiff(DateInterval.Day, datDates(1), Today)
        ' Periods run from oldest, 4, to newest, 0, because each one starts from the owed amounts
        ' the previous step left in slot n+1. Period n accrues at its starting slot's rate,
        ' decAPR(n+1), then applies the entries at index n. For n = 0 these are element 0 of the
        ' form-level arrays, which this method does not fill. The payment in slot 5 enters only
        ' the totals above.
        For shoCounter = 4 To 0 Step -1
            If chkCompoundAPR.Checked = False Then
                decTempAmount = m_decPrincipalOwed(shoCounter + 1)
                If chkCourtCostInterest.Checked = True Then
                    decTempAmount = decTempAmount + m_decCourtOwed(shoCounter + 1)
                End If
                ' Simple interest is the base times APR/365 times the days, divided by 100; unpaid
                ' interest is not part of the base. Example: 10,000 at 9% for 30 days gives about
                ' 73.97.
                m_decInterestSince(shoCounter) = decTempAmount * (decAPR(shoCounter + 1) / 365) * m_lngDays(shoCounter) / 100
            End If
            If chkCompoundAPR.Checked = True Then
                ' Compound mode splits the period into whole 30-day blocks plus leftover days. For
                ' example, 65 days become 2 blocks and 5 leftover days.
                lngMonthsPaid = Int(m_lngDays(shoCounter) / 30)
                lngDaysPaid = m_lngDays(shoCounter) - (lngMonthsPaid * 30)
                ' Here the base includes interest still owed, and each block's interest is added
                ' to the base before the next block. Example: 10,000 at 9% for 65 days accrues
                ' 73.97, then 74.52 on 10,073.97, then 12.51 on 10,148.49 for the 5 leftover days,
                ' about 161.00 in all.
                decTempAmount = m_decPrincipalOwed(shoCounter + 1) + m_decInterestOwed(shoCounter + 1)
                If chkCourtCostInterest.Checked = True Then
                    decTempAmount = decTempAmount + m_decCourtOwed(shoCounter + 1)
                End If
                m_decInterestSince(shoCounter) = 0
                If lngMonthsPaid > 0 Then
                    For lngCounter = 1 To lngMonthsPaid
                        decTempAmount2 = decTempAmount * (Val(decAPR(shoCounter + 1)) / 365) * 30 / 100
                        m_decInterestSince(shoCounter) = m_decInterestSince(shoCounter) + decTempAmount2
                        decTempAmount = decTempAmount + decTempAmount2
                    Next
                End If
                decTempAmount2 = decTempAmount * (Val(decAPR(shoCounter + 1)) / 365) * lngDaysPaid / 100
                m_decInterestSince(shoCounter) = m_decInterestSince(shoCounter) + decTempAmount2
                ' In compound mode only, txtReviewInterest is set to today plus 31 minus the
                ' leftover days. Period 1 sets it first; if payment 1 is non-zero, period 0,
                ' processed last, overwrites it. Example: 5 leftover days give a date 26 days from
                ' today.
                If shoCounter = 1 Then
                    txtReviewInterest.Text = DateAdd(DateInterval.Day, 31 - lngDaysPaid, Today)
                End If
                If txtPayment1.Text <> "$0.00" And shoCounter = 0 Then
                    txtReviewInterest.Text = DateAdd(DateInterval.Day, 31 - lngDaysPaid, Today)
                End If
            End If
            ' Only periods 1 to 4 have their own label; period 0's interest shows only through the
            ' owed totals.
            If shoCounter > 0 Then
                Select Case shoCounter
                    Case 1
                        lblInterestSince1.Text = FormatCurrency(Str(m_decInterestSince(shoCounter)))
                    Case 2
                        lblInterestSince2.Text = FormatCurrency(Str(m_decInterestSince(shoCounter)))
                    Case 3
                        lblInterestSince3.Text = FormatCurrency(Str(m_decInterestSince(shoCounter)))
                    Case 4
                        lblInterestSince4.Text = FormatCurrency(Str(m_decInterestSince(shoCounter)))
                End Select
            End If
            ' The period's net payment (payment plus rebate, minus recovery fees, creditor fees
            ' and court costs) goes to interest first. It is capped at the interest carried in
            ' plus the interest just accrued. Example: a net of 825 with 161 due puts 161 on
            ' interest, and a net of 100 puts all 100 there. A negative net is not capped and so
            ' raises the interest owed.
            m_decAppInterest(shoCounter) = m_decPayment(shoCounter) + m_decRebate(shoCounter) - m_decAppRecovery(shoCounter) - m_decAppOJC(shoCounter) - m_decAppCourt(shoCounter)
            If m_decAppInterest(shoCounter) > (m_decInterestOwed(shoCounter + 1) + m_decInterestSince(shoCounter)) Then
                m_decAppInterest(shoCounter) = m_decInterestOwed(shoCounter + 1) + m_decInterestSince(shoCounter)
            End If
            ' Principal gets whatever is left after interest, so it is zero whenever the net does
            ' not exceed the interest due. Otherwise it is the positive excess; for example, 825
            ' with 161 due puts 664 on principal.
            m_decAppPrincipal(shoCounter) = m_decPayment(shoCounter) + m_decRebate(shoCounter) - m_decAppRecovery(shoCounter)
            m_decAppPrincipal(shoCounter) = m_decAppPrincipal(shoCounter) - m_decAppOJC(shoCounter) - m_decAppCourt(shoCounter)
            m_decAppPrincipal(shoCounter) = m_decAppPrincipal(shoCounter) - m_decAppInterest(shoCounter)
            ' Slot n's owed amounts are slot n+1's amounts carried forward. Interest grows by
            ' accrual and shrinks by the amount applied, principal drops by the principal applied,
            ' and court costs drop by the court costs paid. m_decBalance(n) is principal plus
            ' interest only, without court costs.
            m_decInterestOwed(shoCounter) = m_decInterestOwed(shoCounter + 1) + m_decInterestSince(shoCounter) - m_decAppInterest(shoCounter)
            m_decPrincipalOwed(shoCounter) = m_decPrincipalOwed(shoCounter + 1) - m_decAppPrincipal(shoCounter)
            m_decCourtOwed(shoCounter) = m_decCourtOwed(shoCounter + 1) - m_decAppCourt(shoCounter)
            m_decBalance(shoCounter) = m_decPrincipalOwed(shoCounter) + m_decInterestOwed(shoCounter)
        Next
        ' These are the per-row amounts that reached principal and interest for rows 1 to 4. The
        ' Decimal is assigned to Text first and then reformatted as currency.
        lblTotalIntPrin1.Text = m_decAppPrincipal(1) + m_decAppInterest(1)
        lblTotalIntPrin1.Text = FormatCurrency(lblTotalIntPrin1.Text)
        lblTotalIntPrin2.Text = m_decAppPrincipal(2) + m_decAppInterest(2)
        lblTotalIntPrin2.Text = FormatCurrency(lblTotalIntPrin2.Text)
        lblTotalIntPrin3.Text = m_decAppPrincipal(3) + m_decAppInterest(3)
        lblTotalIntPrin3.Text = FormatCurrency(lblTotalIntPrin3.Text)
        lblTotalIntPrin4.Text = m_decAppPrincipal(4) + m_decAppInterest(4)
        lblTotalIntPrin4.Text = FormatCurrency(lblTotalIntPrin4.Text)
        ' decOwed2, the creditor fees, court costs and recovery fees still owed, is added only to
        ' the newest balance. As a result lblBalance covers everything owed, while the per-period
        ' balances do not.
        m_decBalance(0) = m_decBalance(0) + decOwed2
        ' The creditors' share of principal and interest owed uses the summed principal
        ' percentages. It is the first part of lblCreditorTotals4.
        strFormat = Val(txtPrincipalPerC1.Text) + Val(txtPrincipalPerC2.Text)
        decCollectionFees = m_decInterestOwed(0) + m_decPrincipalOwed(0)
        decCollectionFees = decCollectionFees * strFormat / 100
        decCreditorTotals = decCreditorTotals + decCollectionFees
        lblCreditorTotals1.Text = FormatCurrency(Str(decCollectionFees))
        ' Str converts with a period as the decimal separator regardless of culture, before
        ' FormatCurrency formats the result.
        lblInterestOwed.Text = FormatCurrency(Str(m_decInterestOwed(0)))
        lblPrincipalOwed.Text = FormatCurrency(Str(m_decPrincipalOwed(0)))
        lblBalance.Text = FormatCurrency(Str(m_decBalance(0)))
        lblCurrentBalance.Text = FormatCurrency(Str(m_decBalance(0)))
        lblCreditorTotals4.Text = FormatCurrency(Str(decCreditorTotals))
        ' A formatted "($0.01)", a one-cent negative left by rounding, is shown as $0.00. Any
        ' larger negative amount stays as it is.
        If lblInterestOwed.Text = "($0.01)" Then lblInterestOwed.Text = "$0.00"
        If lblPrincipalOwed.Text = "($0.01)" Then lblPrincipalOwed.Text = "$0.00"
        If lblBalance.Text = "($0.01)" Then lblBalance.Text = "$0.00"
        If lblCurrentBalance.Text = "($0.01)" Then lblCurrentBalance.Text = "$0.00"
        If lblCreditorTotals4.Text = "($0.01)" Then lblCreditorTotals4.Text = "$0.00"
        ' A settlement entry of exactly "1" means a flat $1.00. Any other text is a percentage of
        ' the full balance, and zero or negative results show $0.00. Example: a balance of 5,000
        ' with 40 gives $2,000.00; a blank box reads as 0 through Val and gives $0.00.
        If txtSettlement.Text = "1" Then
            lblSettle.Text = "$1.00"
        Else
            If CDbl(m_decBalance(0)) * (Val(txtSettlement.Text) / 100) <= 0 Then
                lblSettle.Text = "$0.00"
            Else
                lblSettle.Text = FormatCurrency(Str(CDbl(m_decBalance(0)) * (Val(txtSettlement.Text) / 100)))
            End If
        End If
        lblSettle1.Text = lblSettle.Text
        ' The per diem uses the newest rate, decAPR(1), on principal only and is shown to 8
        ' decimals. Example: 10,000 at 9% gives 2.46575342.
        decDailyInterest = decAPR(1) / 365 * m_decPrincipalOwed(0) / 100
        lblPerDiem.Text = FormatCurrency(decDailyInterest, 8)
        If decDailyInterest > 0 Then
            Try
                ' Interest owed divided by the per diem, floored, is the number of days of unpaid
                ' interest. The paid-through date is that many days before today, computed through
                ' OLE Automation date numbers. Example: 246.58 owed at 2.4658 a day gives 100
                ' days. If any conversion throws, the original interest date is shown instead.
                lngTempLngTime = CLng(Int(m_decInterestOwed(0) / decDailyInterest))
                lblInterestPaidThrough.Text = DateTime.FromOADate(Today.ToOADate() - DateTime.FromOADate(lngTempLngTime).ToOADate())
            Catch ex As Exception
                lblInterestPaidThrough.Text = txtInterestDate.Text
            End Try
        End If
        ' With no positive per diem, interest counts as paid through today.
        If decDailyInterest <= 0 Then
            lblInterestPaidThrough.Text = Today
        End If

        ' The amount to split between the two creditors is payments minus recovery fees, creditor
        ' fees, court costs and the prior principal in row 1. Each creditor's principal still due
        ' is its share of that amount minus what rows 2 to 12 already show paid to it. Example:
        ' 1,000 available with creditor 1 at 60% and 450 paid leaves 150.
        decTotalPayments = decSavedPayments - decSavedRecoveryFees - decSavedCreditorFees
        decTotalPayments = decTotalPayments - decSavedCourtCosts - decPrincipals
        decTotalApprPrin1 = decTotalPayments * decPrincipalApprPerA1 - decPrincipalApp1
        decTotalApprPrin2 = decTotalPayments * decPrincipalApprPerA2 - decPrincipalApp2
        ' Differences under two cents in either direction count as settled, so rounding residue
        ' never shows as an amount due.
        If Math.Abs(decTotalApprPrin1) < 0.02 Then decTotalApprPrin1 = 0
        If Math.Abs(decTotalApprPrin2) < 0.02 Then decTotalApprPrin2 = 0
        lblOwedCreditor11.Text = FormatCurrency(Str(decTotalApprPrin1))
        lblOwedCreditor21.Text = FormatCurrency(Str(decTotalApprPrin2))
        decTotalPrinInt = decTotalApprPrin1 + decTotalApprPrin2
        lblTotalAppPrincipal.Text = FormatCurrency(Str(decPrincipalApp1 + decPrincipalApp2))
        ' Creditor fees are split the same way, starting from all creditor fees paid minus the
        ' prior amount in row 1.
        decTotalPayments = decSavedCreditorFees - decCreditorFees1
        decTotalApprCFees1 = decTotalPayments * decCreditorFeesApprPerA1 - decCreditorFeesApp1
        decTotalApprCFees2 = decTotalPayments * decCreditorFeesApprPerA2 - decCreditorFeesApp2
        If Math.Abs(decTotalApprCFees1) < 0.02 Then decTotalApprCFees1 = 0
        If Math.Abs(decTotalApprCFees2) < 0.02 Then decTotalApprCFees2 = 0
        lblOwedCreditor12.Text = FormatCurrency(Str(decTotalApprCFees1))
        lblOwedCreditor22.Text = FormatCurrency(Str(decTotalApprCFees2))
        decTotalPrinInt = decTotalPrinInt + decTotalApprCFees1 + decTotalApprCFees2
        lblTotalAppCreditorFees.Text = FormatCurrency(Str(decCreditorFeesApp1 + decCreditorFeesApp2))
        ' Court costs are split the same way, starting from all court costs paid minus the prior
        ' amount in row 1.
        decTotalPayments = decSavedCourtCosts - decCourtCosts
        decTotalApprCC1 = decTotalPayments * decCourtCostsApprPerA1 - decCourtCostsApp1
        decTotalApprCC2 = decTotalPayments * decCourtCostsApprPerA2 - decCourtCostsApp2
        If Math.Abs(decTotalApprCC1) < 0.02 Then decTotalApprCC1 = 0
        If Math.Abs(decTotalApprCC2) < 0.02 Then decTotalApprCC2 = 0
        lblOwedCreditor13.Text = FormatCurrency(Str(decTotalApprCC1))
        lblOwedCreditor23.Text = FormatCurrency(Str(decTotalApprCC2))
        decTotalPrinInt = decTotalPrinInt + decTotalApprCC1 + decTotalApprCC2
        lblTotalAppCourtCosts.Text = FormatCurrency(Str(decCourtCostsApp1 + decCourtCostsApp2))
        ' This is the total already paid to both creditors across rows 2 to 12.
        lblTotalPaidOJC.Text = FormatCurrency(Str(decPrincipalApp1 + decPrincipalApp2 + decCreditorFeesApp1 + decCreditorFeesApp2 + decCourtCostsApp1 + decCourtCostsApp2))
        decTotalPayments = lblTotalPaidOJC.Text
        ' Each creditor's sum is rebuilt from the labels, so it adds the cent-rounded values shown
        ' after the two-cent zeroing. The label text is converted implicitly to Decimal.
        decTotalApprPrin1 = lblOwedCreditor11.Text
        decTotalApprPrin2 = lblOwedCreditor21.Text
        decTotalApprPrin1 = decTotalApprPrin1 + CDec(lblOwedCreditor12.Text)
        decTotalApprPrin2 = decTotalApprPrin2 + CDec(lblOwedCreditor22.Text)
        decTotalApprPrin1 = decTotalApprPrin1 + CDec(lblOwedCreditor13.Text)
        decTotalApprPrin2 = decTotalApprPrin2 + CDec(lblOwedCreditor23.Text)
        lblOwedCreditor14.Text = FormatCurrency(Str(decTotalApprPrin1))
        lblOwedCreditor24.Text = FormatCurrency(Str(decTotalApprPrin2))
        lblOwedCreditor25.Text = FormatCurrency(Str(decTotalApprPrin1 + decTotalApprPrin2))
        If lblOwedCreditor14.Text = "($0.01)" Then lblOwedCreditor14.Text = "$0.00"
        If lblOwedCreditor24.Text = "($0.01)" Then lblOwedCreditor24.Text = "$0.00"
        If lblOwedCreditor25.Text = "($0.01)" Then lblOwedCreditor25.Text = "$0.00"
        ' When creditor 1 owes nothing, today is stamped into txtDateOwed. A later check
        ' overwrites this only when both creditors show $0.00.
        If lblOwedCreditor14.Text = "$0.00" Then txtDateOwed.Text = Today
        lblMaxPayment.Text = FormatCurrency(Str(decMaxPayment + decMaxPayment2))
        ' Once creditor 1's paid rows reach its cap, its owed lines are cleared and
        ' lblCreditorTotals1 to 4 are recomputed with creditor 2's percentages only.
        ' lblOwedCreditor14 then shows the cap minus the amount paid, which is zero or negative.
        ' Example: a cap of 5,000 with 5,200 paid shows ($200.00).
        If decMaxPayment > 0 Then
            decTotalApprPrin1 = decPrincipalApp1 + decCreditorFeesApp1 + decCourtCostsApp1
            If decTotalApprPrin1 >= decMaxPayment Then
                lblOwedCreditor11.Text = "$0.00"
                lblOwedCreditor12.Text = "$0.00"
                lblOwedCreditor13.Text = "$0.00"
                ' These values are read back from lblPrincipalOwed and lblInterestOwed, after the
                ' one-cent cleanup above.
                decTempAmount = (CDec(lblPrincipalOwed.Text) + CDec(lblInterestOwed.Text)) * decPrincipalApprPerA2
                lblCreditorTotals1.Text = FormatCurrency(Str(decTempAmount))
                decTotalApprPrin2 = decTempAmount
                decTempAmount = CDec(lblOwedCreditorFees1.Text) * decCreditorFeesApprPerA2
                lblCreditorTotals2.Text = FormatCurrency(decTempAmount)
                decTotalApprPrin2 = decTotalApprPrin2 + decTempAmount
                decTempAmount = CDec(lblOwedCourtCosts1.Text) * decCourtCostsApprPerA2
                lblCreditorTotals3.Text = FormatCurrency(decTempAmount)
                decTotalApprPrin2 = decTotalApprPrin2 + decTempAmount
                lblCreditorTotals4.Text = FormatCurrency(decTotalApprPrin2)
                lblOwedCreditor14.Text = FormatCurrency(Str(decMaxPayment - decTotalApprPrin1))
                If lblOwedCreditor14.Text = "($0.01)" Then lblOwedCreditor14.Text = "$0.00"
            End If
        End If
        ' Creditor 2's cap is handled as the mirror image of creditor 1's. If both caps are
        ' reached, this block runs second and its values overwrite lblCreditorTotals1 to 4.
        If decMaxPayment2 > 0 Then
            decTotalApprPrin2 = decPrincipalApp2 + decCreditorFeesApp2 + decCourtCostsApp2
            If decTotalApprPrin2 >= decMaxPayment2 Then
                lblOwedCreditor21.Text = "$0.00"
                lblOwedCreditor22.Text = "$0.00"
                lblOwedCreditor23.Text = "$0.00"
                decTempAmount = (CDec(lblPrincipalOwed.Text) + CDec(lblInterestOwed.Text)) * decPrincipalApprPerA1
                lblCreditorTotals1.Text = FormatCurrency(Str(decTempAmount))
                decTotalApprPrin1 = decTempAmount
                decTempAmount = CDec(lblOwedCreditorFees1.Text) * decCreditorFeesApprPerA1
                lblCreditorTotals2.Text = FormatCurrency(decTempAmount)
                decTotalApprPrin1 = decTotalApprPrin1 + decTempAmount
                decTempAmount = CDec(lblOwedCourtCosts1.Text) * decCourtCostsApprPerA1
                lblCreditorTotals3.Text = FormatCurrency(decTempAmount)
                decTotalApprPrin1 = decTotalApprPrin1 + decTempAmount
                lblCreditorTotals4.Text = FormatCurrency(decTotalApprPrin1)
                lblOwedCreditor24.Text = FormatCurrency(Str(decMaxPayment2 - decTotalApprPrin2))
                If lblOwedCreditor24.Text = "($0.01)" Then lblOwedCreditor24.Text = "$0.00"
            End If
        End If
        ' The grand total owed is rebuilt from the two summary labels so that it reflects any cap
        ' changes. txtDateOwed becomes today only when both summary labels show $0.00.
        lblOwedCreditor25.Text = FormatCurrency(Str(CDec(lblOwedCreditor14.Text) + CDec(lblOwedCreditor24.Text)))
        If lblOwedCreditor25.Text = "($0.01)" Then lblOwedCreditor25.Text = "$0.00"
        If lblOwedCreditor14.Text = "$0.00" And lblOwedCreditor24.Text = "$0.00" Then
            txtDateOwed.Text = Today
        End If
        ' An entered account value is kept and reformatted. A blank or $0.00 value is replaced by
        ' the current balance.
        If txtAccountValue.Text > "" Then
            txtAccountValue.Text = FormatCurrency(txtAccountValue.Text)
        End If
        If txtAccountValue.Text = "" Then
            txtAccountValue.Text = lblCurrentBalance.Text
        End If
        If txtAccountValue.Text = "$0.00" Then
            txtAccountValue.Text = lblCurrentBalance.Text
        End If
        ' Interest labels with no value get "$0.00"; label 5 is never given a computed value in
        ' this method.
        If lblInterestSince1.Text = "" Then
            lblInterestSince1.Text = "$0.00"
        End If
        If lblInterestSince2.Text = "" Then
            lblInterestSince2.Text = "$0.00"
        End If
        If lblInterestSince3.Text = "" Then
            lblInterestSince3.Text = "$0.00"
        End If
        If lblInterestSince4.Text = "" Then
            lblInterestSince4.Text = "$0.00"
        End If
        If lblInterestSince5.Text = "" Then
            lblInterestSince5.Text = "$0.00"
        End If
        ' Interest paid so far is the saved interest plus the interest applied at indices 1
        ' through 6 of m_decAppInterest. Period 0's applied interest is not included. Total
        ' interest is the interest still owed plus that paid amount.
        For shoCounter = 1 To 6
            decSavedInterest = decSavedInterest + m_decAppInterest(shoCounter)
        Next
        decTotalInterest = CDec(lblInterestOwed.Text)
        lblTotalInterest.Text = FormatCurrency(decTotalInterest + decSavedInterest)
        lblInterestPaid2Date.Text = FormatCurrency(decSavedInterest)
    End Sub

End Class
