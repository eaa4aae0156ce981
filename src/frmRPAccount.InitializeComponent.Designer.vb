Partial Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ' Controls the code uses that no other piece declares.
    Friend WithEvents cboAccountStatus As ComboBox
    Friend WithEvents cboAccountStatus1 As ComboBox
    Friend WithEvents cboCollectionType As ComboBox
    Friend WithEvents cboCounty As ComboBox
    Friend WithEvents cboCourt As ComboBox
    Friend WithEvents cboLastResult1 As ComboBox
    Friend WithEvents cboLastResult2 As ComboBox
    Friend WithEvents cboPaidID As ComboBox
    Friend WithEvents cboStateName As ComboBox
    Friend WithEvents chkActiveCreditor2 As CheckBox
    Friend WithEvents chkActiveDebtorExam As CheckBox
    Friend WithEvents chkActiveExecution As CheckBox
    Friend WithEvents chkActivePayments As CheckBox
    Friend WithEvents chkCollectionFee As CheckBox
    Friend WithEvents chkCompoundAPR As CheckBox
    Friend WithEvents chkCourtCostInterest As CheckBox
    Friend WithEvents chkCreditorMarked2 As CheckBox
    Friend WithEvents chkDoEmployment31 As CheckBox
    Friend WithEvents chkDoEmployment32 As CheckBox
    Friend WithEvents chkDoEmployment41 As CheckBox
    Friend WithEvents chkDoEmployment42 As CheckBox
    Friend WithEvents chkDoNotCall1 As CheckBox
    Friend WithEvents chkDoNotCall2 As CheckBox
    Friend WithEvents chkDoSubPrime11 As CheckBox
    Friend WithEvents chkDoSubPrime12 As CheckBox
    Friend WithEvents chkDoSubPrime21 As CheckBox
    Friend WithEvents chkDoSubPrime22 As CheckBox
    Friend WithEvents chkExamDone As CheckBox
    Friend WithEvents chkGarnishmentMarked As CheckBox
    Friend WithEvents chkMarkDebtor2 As CheckBox
    Friend WithEvents chkMarked As CheckBox
    Friend WithEvents chkMarkedPrint As CheckBox
    Friend WithEvents chkNeither1 As CheckBox
    Friend WithEvents chkNeither2 As CheckBox
    Friend WithEvents chkPossDebtorExam As CheckBox
    Friend WithEvents chkPossExecution1 As CheckBox
    Friend WithEvents chkPossExecution2 As CheckBox
    Friend WithEvents cmdNote2Debtor1 As Button
    Friend WithEvents cmdNote2Debtor2 As Button
    Friend WithEvents cmdPaidSearches2 As Button
    Friend WithEvents cmdResetDates As Button
    Friend WithEvents cmdSend1 As Button
    Friend WithEvents cmdSend2 As Button
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents DateTimePicker10 As DateTimePicker
    Friend WithEvents DateTimePicker13 As DateTimePicker
    Friend WithEvents DateTimePicker14 As DateTimePicker
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker3 As DateTimePicker
    Friend WithEvents DateTimePicker4 As DateTimePicker
    Friend WithEvents DateTimePicker5 As DateTimePicker
    Friend WithEvents DateTimePicker6 As DateTimePicker
    Friend WithEvents DateTimePicker7 As DateTimePicker
    Friend WithEvents DateTimePicker8 As DateTimePicker
    Friend WithEvents DateTimePicker9 As DateTimePicker
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents lblAdjCostsExpenses As Label
    Friend WithEvents lblAdjCostsFeesExpenses As Label
    Friend WithEvents lblAdjOwedCostsExpenses As Label
    Friend WithEvents lblAdjOwedCostsFeesExpenses As Label
    Friend WithEvents lblAdjPaidCostsExpenses As Label
    Friend WithEvents lblAdjPaidCostsFeesExpenses As Label
    Friend WithEvents lblAdjustedOwed As Label
    Friend WithEvents lblAdjustedTotalExpenses As Label
    Friend WithEvents lblAge1 As Label
    Friend WithEvents lblAge2 As Label
    Friend WithEvents lblAmountC As Label
    Friend WithEvents lblAmountJ As Label
    Friend WithEvents lblBalance As Label
    Friend WithEvents lblCostsExpenses As Label
    Friend WithEvents lblCostsFeesExpenses As Label
    Friend WithEvents lblDateC As Label
    Friend WithEvents lblDateJ As Label
    Friend WithEvents lblDebtor1 As Label
    Friend WithEvents lblDebtor1Warn As Label
    Friend WithEvents lblDebtor2 As Label
    Friend WithEvents lblDebtorCount As Label
    Friend WithEvents lblHeader As Label
    Friend WithEvents lblInterestOwed As Label
    Friend WithEvents lblInterestPaid2Date As Label
    Friend WithEvents lblInterestPaidThrough As Label
    Friend WithEvents lblInterestSince1 As Label
    Friend WithEvents lblInterestSince2 As Label
    Friend WithEvents lblInterestSince3 As Label
    Friend WithEvents lblInterestSince4 As Label
    Friend WithEvents lblInterestSince5 As Label
    Friend WithEvents lblMaxPayment As Label
    Friend WithEvents lblOwedCostsExpenses As Label
    Friend WithEvents lblOwedCostsFeesExpenses As Label
    Friend WithEvents lblOwedCourtCosts1 As Label
    Friend WithEvents lblOwedCourtCosts2 As Label
    Friend WithEvents lblOwedCreditor21 As Label
    Friend WithEvents lblOwedCreditor22 As Label
    Friend WithEvents lblOwedCreditor23 As Label
    Friend WithEvents lblOwedCreditor24 As Label
    Friend WithEvents lblOwedCreditor25 As Label
    Friend WithEvents lblOwedCreditorFees1 As Label
    Friend WithEvents lblOwedCreditorFees2 As Label
    Friend WithEvents lblOwedRecoveryFees1 As Label
    Friend WithEvents lblOwedRecoveryFees2 As Label
    Friend WithEvents lblPaidCostsExpenses As Label
    Friend WithEvents lblPaidCostsFeesExpenses As Label
    Friend WithEvents lblPercentCourtCosts As Label
    Friend WithEvents lblPercentCreditorFees As Label
    Friend WithEvents lblPercentPrincipal As Label
    Friend WithEvents lblPerDiem As Label
    Friend WithEvents lblPrincipalOwed As Label
    Friend WithEvents lblPrintedDate011 As Label
    Friend WithEvents lblPrintedDate021 As Label
    Friend WithEvents lblPrintedDate031 As Label
    Friend WithEvents lblPrintedDate041 As Label
    Friend WithEvents lblPrintedDate051 As Label
    Friend WithEvents lblPrintedDate061 As Label
    Friend WithEvents lblPrintedDate071 As Label
    Friend WithEvents lblPrintedDate081 As Label
    Friend WithEvents lblPrintedDate091 As Label
    Friend WithEvents lblPrintedDate101 As Label
    Friend WithEvents lblPrintedDate121 As Label
    Friend WithEvents lblRestore As Label
    Friend WithEvents lblSettle As Label
    Friend WithEvents lblSettle1 As Label
    Friend WithEvents lblStillOwedRecoveryFees As Label
    Friend WithEvents lblTotalAppCourtCosts As Label
    Friend WithEvents lblTotalAppCreditorFees As Label
    Friend WithEvents lblTotalAppPrincipal As Label
    Friend WithEvents lblTotalCourtCosts As Label
    Friend WithEvents lblTotalExpenses As Label
    Friend WithEvents lblTotalInterest As Label
    Friend WithEvents lblTotalJCFees As Label
    Friend WithEvents lblTotalPaidOJC As Label
    Friend WithEvents lblTotalPayments As Label
    Friend WithEvents lblTotalPrinInt As Label
    Friend WithEvents lblTotalPrior As Label
    Friend WithEvents lblTotalRebates As Label
    Friend WithEvents lblTotalRecoveryFees As Label
    Friend WithEvents lblUserDefinedD11 As Label
    Friend WithEvents lblUserDefinedD110 As Label
    Friend WithEvents lblUserDefinedD12 As Label
    Friend WithEvents lblUserDefinedD13 As Label
    Friend WithEvents lblUserDefinedD14 As Label
    Friend WithEvents lblUserDefinedD15 As Label
    Friend WithEvents lblUserDefinedD16 As Label
    Friend WithEvents lblUserDefinedD17 As Label
    Friend WithEvents lblUserDefinedD18 As Label
    Friend WithEvents lblUserDefinedD19 As Label
    Friend WithEvents lblUserDefinedG1 As Label
    Friend WithEvents lblUserDefinedG2 As Label
    Friend WithEvents lblUserDefinedG3 As Label
    Friend WithEvents lblUserDefinedG4 As Label
    Friend WithEvents lblUserDefinedG5 As Label
    Friend WithEvents lblUserDefinedG6 As Label
    Friend WithEvents lblUserDefinedG7 As Label
    Friend WithEvents lblUserDefinedG8 As Label
    Friend WithEvents lblWhoAssigned As Label
    Friend WithEvents lblYourPercent As Label
    Friend WithEvents lblYourPercent1 As Label
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents LinkLabel6 As LinkLabel
    Friend WithEvents lstReview As ListBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel99 As Panel
    Friend WithEvents PanelLetter1 As Panel
    Friend WithEvents PanelLetter2 As Panel
    Friend WithEvents Pick10_1 As DateTimePicker
    Friend WithEvents Pick11_1 As DateTimePicker
    Friend WithEvents Pick12_1 As DateTimePicker
    Friend WithEvents Pick13_1 As DateTimePicker
    Friend WithEvents Pick14_1 As DateTimePicker
    Friend WithEvents Pick15_1 As DateTimePicker
    Friend WithEvents Pick1_1 As DateTimePicker
    Friend WithEvents Pick1_2 As DateTimePicker
    Friend WithEvents Pick2_1 As DateTimePicker
    Friend WithEvents Pick2_2 As DateTimePicker
    Friend WithEvents Pick3_1 As DateTimePicker
    Friend WithEvents Pick3_2 As DateTimePicker
    Friend WithEvents Pick4_1 As DateTimePicker
    Friend WithEvents Pick4_2 As DateTimePicker
    Friend WithEvents Pick5_1 As DateTimePicker
    Friend WithEvents Pick5_2 As DateTimePicker
    Friend WithEvents Pick6_1 As DateTimePicker
    Friend WithEvents Pick6_2 As DateTimePicker
    Friend WithEvents Pick7_1 As DateTimePicker
    Friend WithEvents Pick7_2 As DateTimePicker
    Friend WithEvents Pick8_1 As DateTimePicker
    Friend WithEvents Pick9_1 As DateTimePicker
    Friend WithEvents PickExpenseDate1 As DateTimePicker
    Friend WithEvents PickNonExpenseDate1 As DateTimePicker
    Friend WithEvents PickNonExpenseDate2 As DateTimePicker
    Friend WithEvents PickNonExpenseDate3 As DateTimePicker
    Friend WithEvents PickNonExpenseDate4 As DateTimePicker
    Friend WithEvents PickNonExpenseDate5 As DateTimePicker
    Friend WithEvents PickNonExpenseDate6 As DateTimePicker
    Friend WithEvents pnlD1 As Panel
    Friend WithEvents PnlD2 As Panel
    Friend WithEvents rdoAnnualUpdates1 As RadioButton
    Friend WithEvents rdoAnnualUpdates2 As RadioButton
    Friend WithEvents rdoBiAnnualUpdates1 As RadioButton
    Friend WithEvents rdoBiAnnualUpdates2 As RadioButton
    Friend WithEvents rdoDays As RadioButton
    Friend WithEvents rdoMonthly As RadioButton
    Friend WithEvents rdoMonthlyUpdates1 As RadioButton
    Friend WithEvents rdoMonthlyUpdates2 As RadioButton
    Friend WithEvents rdoNoUpdates1 As RadioButton
    Friend WithEvents rdoNoUpdates2 As RadioButton
    Friend WithEvents rdoQuarterlyUpdates1 As RadioButton
    Friend WithEvents rdoQuarterlyUpdates2 As RadioButton
    Friend WithEvents TabControl5 As TabControl
    Friend WithEvents tbcControl1 As TabControl
    Friend WithEvents tbcControl2 As TabControl
    Friend WithEvents tbcControl4 As TabControl
    Friend WithEvents TimerUser As System.Windows.Forms.Timer
    Friend WithEvents txtACCOUNT11 As TextBox
    Friend WithEvents txtAccountNumber1Letters As TextBox
    Friend WithEvents txtAccountNumber2Letters As TextBox
    Friend WithEvents txtAccountType1 As TextBox
    Friend WithEvents txtAccountType2 As TextBox
    Friend WithEvents txtAccountType3 As TextBox
    Friend WithEvents txtAccountType4 As TextBox
    Friend WithEvents txtAccountType5 As TextBox
    Friend WithEvents txtAddress_Date2 As TextBox
    Friend WithEvents txtAddress_Verified_Date2 As TextBox
    Friend WithEvents txtAgreementExpires As TextBox
    Friend WithEvents txtAgreementReceived As TextBox
    Friend WithEvents txtAgreementSent As TextBox
    Friend WithEvents txtAmount As TextBox
    Friend WithEvents txtAppPrincipal10 As TextBox
    Friend WithEvents txtAPR As TextBox
    Friend WithEvents txtASSETS21 As TextBox
    Friend WithEvents txtASSETSDATE21 As TextBox
    Friend WithEvents txtAttorney As TextBox
    Friend WithEvents txtAttorneyAddress As TextBox
    Friend WithEvents txtAttorneyPhone As TextBox
    Friend WithEvents txtAwardDate As TextBox
    Friend WithEvents txtBackColor As TextBox
    Friend WithEvents txtBADDRESS11 As TextBox
    Friend WithEvents txtBANKDATE11 As TextBox
    Friend WithEvents txtBANKNAME11 As TextBox
    Friend WithEvents txtBankPhone11 As TextBox
    Friend WithEvents txtBankPhone12 As TextBox
    Friend WithEvents txtC_PrimaryDOB1 As TextBox
    Friend WithEvents txtC_PrimaryDOB2 As TextBox
    Friend WithEvents txtCaseNumber As TextBox
    Friend WithEvents txtCaseNumberLetters As TextBox
    Friend WithEvents txtClientNotes As TextBox
    Friend WithEvents txtClosedDate As TextBox
    Friend WithEvents txtCollected As TextBox
    Friend WithEvents txtCostsPerC1 As TextBox
    Friend WithEvents txtCounty As TextBox
    Friend WithEvents txtCountyPostfix As TextBox
    Friend WithEvents txtCountyPrefix As TextBox
    Friend WithEvents txtCountyResidence2 As TextBox
    Friend WithEvents txtCourtAddress As TextBox
    Friend WithEvents txtCourtCost As TextBox
    Friend WithEvents txtCourtCosts1 As TextBox
    Friend WithEvents txtCourtOrderedPayment As TextBox
    Friend WithEvents txtCreditorDate10 As TextBox
    Friend WithEvents txtCreditorFees1 As TextBox
    Friend WithEvents txtCreditorID1 As TextBox
    Friend WithEvents txtCreditorID2 As TextBox
    Friend WithEvents txtCreditorsIDName1 As TextBox
    Friend WithEvents txtCreditorsIDName2 As TextBox
    Friend WithEvents txtCurrentDate As TextBox
    Friend WithEvents txtD_DL2 As TextBox
    Friend WithEvents txtD_DL_STATE2 As TextBox
    Friend WithEvents txtD_EMAIL2 As TextBox
    Friend WithEvents txtD_SSN2 As TextBox
    Friend WithEvents txtDate1 As TextBox
    Friend WithEvents txtDateOwed As TextBox
    Friend WithEvents txtDebtorRemarks1 As TextBox
    Friend WithEvents txtDebtorRemarks2 As TextBox
    Friend WithEvents txtDueDate011 As TextBox
    Friend WithEvents txtDueDate021 As TextBox
    Friend WithEvents txtDueDate031 As TextBox
    Friend WithEvents txtDueDate041 As TextBox
    Friend WithEvents txtDueDate051 As TextBox
    Friend WithEvents txtDueDate061 As TextBox
    Friend WithEvents txtDueDate071 As TextBox
    Friend WithEvents txtDueDate081 As TextBox
    Friend WithEvents txtDueDate091 As TextBox
    Friend WithEvents txtDueDate101 As TextBox
    Friend WithEvents txtDueDate121 As TextBox
    Friend WithEvents txtEADDRESS1 As TextBox
    Friend WithEvents txtEContact_Name1 As TextBox
    Friend WithEvents txtEDATE1 As TextBox
    Friend WithEvents txtENAME1 As TextBox
    Friend WithEvents txtEPHONE1 As TextBox
    Friend WithEvents txtEResultsDate31 As TextBox
    Friend WithEvents txtEResultsDate32 As TextBox
    Friend WithEvents txtEResultsDate41 As TextBox
    Friend WithEvents txtEResultsDate42 As TextBox
    Friend WithEvents txtESearchDate31 As TextBox
    Friend WithEvents txtESearchDate32 As TextBox
    Friend WithEvents txtESearchDate41 As TextBox
    Friend WithEvents txtESearchDate42 As TextBox
    Friend WithEvents txtExpenseAmount1 As TextBox
    Friend WithEvents txtExpenseAmount10 As TextBox
    Friend WithEvents txtExpenseAmount11 As TextBox
    Friend WithEvents txtExpenseAmount12 As TextBox
    Friend WithEvents txtExpenseAmount13 As TextBox
    Friend WithEvents txtExpenseAmount14 As TextBox
    Friend WithEvents txtExpenseAmount15 As TextBox
    Friend WithEvents txtExpenseAmount16 As TextBox
    Friend WithEvents txtExpenseAmount17 As TextBox
    Friend WithEvents txtExpenseAmount18 As TextBox
    Friend WithEvents txtExpenseAmount2 As TextBox
    Friend WithEvents txtExpenseAmount3 As TextBox
    Friend WithEvents txtExpenseAmount4 As TextBox
    Friend WithEvents txtExpenseAmount5 As TextBox
    Friend WithEvents txtExpenseAmount6 As TextBox
    Friend WithEvents txtExpenseAmount7 As TextBox
    Friend WithEvents txtExpenseAmount8 As TextBox
    Friend WithEvents txtExpenseAmount9 As TextBox
    Friend WithEvents txtExpenseDate1 As TextBox
    Friend WithEvents txtExpenseDate10 As TextBox
    Friend WithEvents txtExpenseDate11 As TextBox
    Friend WithEvents txtExpenseDate12 As TextBox
    Friend WithEvents txtExpenseDate13 As TextBox
    Friend WithEvents txtExpenseDate14 As TextBox
    Friend WithEvents txtExpenseDate15 As TextBox
    Friend WithEvents txtExpenseDate16 As TextBox
    Friend WithEvents txtExpenseDate17 As TextBox
    Friend WithEvents txtExpenseDate18 As TextBox
    Friend WithEvents txtExpenseDate2 As TextBox
    Friend WithEvents txtExpenseDate3 As TextBox
    Friend WithEvents txtExpenseDate4 As TextBox
    Friend WithEvents txtExpenseDate5 As TextBox
    Friend WithEvents txtExpenseDate6 As TextBox
    Friend WithEvents txtExpenseDate7 As TextBox
    Friend WithEvents txtExpenseDate8 As TextBox
    Friend WithEvents txtExpenseDate9 As TextBox
    Friend WithEvents txtExpenseMemo1 As TextBox
    Friend WithEvents txtExpenseMemo10 As TextBox
    Friend WithEvents txtExpenseMemo11 As TextBox
    Friend WithEvents txtExpenseMemo12 As TextBox
    Friend WithEvents txtExpenseMemo13 As TextBox
    Friend WithEvents txtExpenseMemo14 As TextBox
    Friend WithEvents txtExpenseMemo15 As TextBox
    Friend WithEvents txtExpenseMemo16 As TextBox
    Friend WithEvents txtExpenseMemo17 As TextBox
    Friend WithEvents txtExpenseMemo18 As TextBox
    Friend WithEvents txtExpenseMemo2 As TextBox
    Friend WithEvents txtExpenseMemo3 As TextBox
    Friend WithEvents txtExpenseMemo9 As TextBox
    Friend WithEvents txtFollowUp1 As TextBox
    Friend WithEvents txtFollowUp2 As TextBox
    Friend WithEvents txtIDNumberSolicit As TextBox
    Friend WithEvents txtInterestDate As TextBox
    Friend WithEvents txtJC_Fee As TextBox
    Friend WithEvents txtJCAgreementName As TextBox
    Friend WithEvents txtJDAgreementName As TextBox
    Friend WithEvents txtLandlor2 As TextBox
    Friend WithEvents txtLandlor_Date2 As TextBox
    Friend WithEvents txtLastWorked As TextBox
    Friend WithEvents txtLetterReviewDate1 As TextBox
    Friend WithEvents txtLetterReviewDate2 As TextBox
    Friend WithEvents txtLetterSettle1 As TextBox
    Friend WithEvents txtLetterSettle2 As TextBox
    Friend WithEvents txtLetterSettlePer1 As TextBox
    Friend WithEvents txtLetterSettlePer2 As TextBox
    Friend WithEvents txtMaxPayC1 As TextBox
    Friend WithEvents txtMaxPayC2 As TextBox
    Friend WithEvents txtMemo As TextBox
    Friend WithEvents txtMy_Fee As TextBox
    Friend WithEvents txtNewNotes As TextBox
    Friend WithEvents txtNewNotes1 As TextBox
    Friend WithEvents txtNewNotes2 As TextBox
    Friend WithEvents txtNonExpenseAmount1 As TextBox
    Friend WithEvents txtNonExpenseAmount2 As TextBox
    Friend WithEvents txtNonExpenseAmount3 As TextBox
    Friend WithEvents txtNonExpenseAmount4 As TextBox
    Friend WithEvents txtNonExpenseAmount5 As TextBox
    Friend WithEvents txtNonExpenseAmount6 As TextBox
    Friend WithEvents txtNonExpenseAmount7 As TextBox
    Friend WithEvents txtNonExpenseAmount8 As TextBox
    Friend WithEvents txtNonExpenseDate1 As TextBox
    Friend WithEvents txtNonExpenseDate2 As TextBox
    Friend WithEvents txtNonExpenseDate3 As TextBox
    Friend WithEvents txtNonExpenseDate4 As TextBox
    Friend WithEvents txtNonExpenseDate5 As TextBox
    Friend WithEvents txtNonExpenseDate6 As TextBox
    Friend WithEvents txtNonExpenseDate7 As TextBox
    Friend WithEvents txtNonExpenseDate8 As TextBox
    Friend WithEvents txtNonExpenseMemo7 As TextBox
    Friend WithEvents txtNonExpenseMemo8 As TextBox
    Friend WithEvents txtNotes1 As TextBox
    Friend WithEvents txtNotes2 As TextBox
    Friend WithEvents txtNoteToSelf As TextBox
    Friend WithEvents txtNumberofDays As TextBox
    Friend WithEvents txtOJCFees As TextBox
    Friend WithEvents txtOJCFeesPerC1 As TextBox
    Friend WithEvents txtOTHER11 As TextBox
    Friend WithEvents txtOTHER21 As TextBox
    Friend WithEvents txtPaidBy1 As TextBox
    Friend WithEvents txtPaidBy2 As TextBox
    Friend WithEvents txtPaidBy3 As TextBox
    Friend WithEvents txtPaidBy4 As TextBox
    Friend WithEvents txtPaidBy5 As TextBox
    Friend WithEvents txtPayment1 As TextBox
    Friend WithEvents txtPaymentStartDate As TextBox
    Friend WithEvents txtPaymentStartDate1 As TextBox
    Friend WithEvents txtPhone2Date2 As TextBox
    Friend WithEvents txtPrincipalPerC1 As TextBox
    Friend WithEvents txtReasonForClose As TextBox
    Friend WithEvents txtRebate1 As TextBox
    Friend WithEvents txtRecoveryFees1 As TextBox
    Friend WithEvents txtReviewDate As TextBox
    Friend WithEvents txtReviewInterest As TextBox
    Friend WithEvents txtROUTINGNUMBER11 As TextBox
    Friend WithEvents txtSatisfiedDate As TextBox
    Friend WithEvents txtSavedCourtCosts As TextBox
    Friend WithEvents txtSavedCreditorFees As TextBox
    Friend WithEvents txtSavedInterest As TextBox
    Friend WithEvents txtSavedPayments As TextBox
    Friend WithEvents txtSavedRebates As TextBox
    Friend WithEvents txtSavedRecoveryFees As TextBox
    Friend WithEvents txtScore11 As TextBox
    Friend WithEvents txtScore12 As TextBox
    Friend WithEvents txtScore21 As TextBox
    Friend WithEvents txtScore22 As TextBox
    Friend WithEvents txtSearch02_Date2 As TextBox
    Friend WithEvents txtSearch05_Date2 As TextBox
    Friend WithEvents txtSearch10_Date2 As TextBox
    Friend WithEvents txtSettlement As TextBox
    Friend WithEvents txtSOL As TextBox
    Friend WithEvents txtSOLDate As TextBox
    Friend WithEvents txtSOLStartDate As TextBox
    Friend WithEvents txtState As TextBox
    Friend WithEvents txtSubPrimeDate11 As TextBox
    Friend WithEvents txtSubPrimeDate12 As TextBox
    Friend WithEvents txtSubPrimeDate21 As TextBox
    Friend WithEvents txtSubPrimeDate22 As TextBox
    Friend WithEvents txtSubSearchDate11 As TextBox
    Friend WithEvents txtSubSearchDate12 As TextBox
    Friend WithEvents txtSubSearchDate21 As TextBox
    Friend WithEvents txtSubSearchDate22 As TextBox
    Friend WithEvents txtToPrintDate121 As TextBox
    Friend WithEvents txtUserDefinedD110 As TextBox
    Friend WithEvents txtUserDefinedD12 As TextBox
    Friend WithEvents txtUserDefinedD13 As TextBox
    Friend WithEvents txtUserDefinedD14 As TextBox
    Friend WithEvents txtUserDefinedD16 As TextBox
    Friend WithEvents txtUserDefinedD17 As TextBox
    Friend WithEvents txtUserDefinedD18 As TextBox
    Friend WithEvents txtUserDefinedD19 As TextBox

    ' Creates every control of the form. Label captions beside the boxes reuse the form's numbered
    ' labels, which no code reads.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPAccount))
        Me.cboAccountStatus = New System.Windows.Forms.ComboBox()
        Me.cboAccountStatus1 = New System.Windows.Forms.ComboBox()
        Me.cboActiveCreditor1 = New System.Windows.Forms.ComboBox()
        Me.cboActiveCreditor2 = New System.Windows.Forms.ComboBox()
        Me.cboActiveDebtor = New System.Windows.Forms.ComboBox()
        Me.cboBank11 = New System.Windows.Forms.ComboBox()
        Me.cboBank12 = New System.Windows.Forms.ComboBox()
        Me.cboBank21 = New System.Windows.Forms.ComboBox()
        Me.cboBank22 = New System.Windows.Forms.ComboBox()
        Me.cboCollectionType = New System.Windows.Forms.ComboBox()
        Me.cboCounty = New System.Windows.Forms.ComboBox()
        Me.cboCourt = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo10 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo11 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo12 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo2 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo3 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo4 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo5 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo6 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo7 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo8 = New System.Windows.Forms.ComboBox()
        Me.cboCPaidTo9 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorName1 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorName2 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorName3 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorName4 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorPay1 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorPay2 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorPay3 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorPay4 = New System.Windows.Forms.ComboBox()
        Me.cboDebtorPay5 = New System.Windows.Forms.ComboBox()
        Me.cboDebtPool = New System.Windows.Forms.ComboBox()
        Me.cboDef1Address = New System.Windows.Forms.ComboBox()
        Me.cboDef2Address = New System.Windows.Forms.ComboBox()
        Me.cboDef3Address = New System.Windows.Forms.ComboBox()
        Me.cboDNameLine1 = New System.Windows.Forms.ComboBox()
        Me.cboDNameLine2 = New System.Windows.Forms.ComboBox()
        Me.cboDNameLine3 = New System.Windows.Forms.ComboBox()
        Me.cboEmployer1 = New System.Windows.Forms.ComboBox()
        Me.cboEmployer2 = New System.Windows.Forms.ComboBox()
        Me.cboGarnishees = New System.Windows.Forms.ComboBox()
        Me.cboInActiveCreditor1 = New System.Windows.Forms.ComboBox()
        Me.cboInActiveCreditor2 = New System.Windows.Forms.ComboBox()
        Me.cboInActiveDebtor = New System.Windows.Forms.ComboBox()
        Me.cboJudgeType = New System.Windows.Forms.ComboBox()
        Me.cboLastResult1 = New System.Windows.Forms.ComboBox()
        Me.cboLastResult2 = New System.Windows.Forms.ComboBox()
        Me.cboPaidID = New System.Windows.Forms.ComboBox()
        Me.cboPlain1Address = New System.Windows.Forms.ComboBox()
        Me.cboPlain2Address = New System.Windows.Forms.ComboBox()
        Me.cboPlain3Address = New System.Windows.Forms.ComboBox()
        Me.cboPNameLine1 = New System.Windows.Forms.ComboBox()
        Me.cboPNameLine2 = New System.Windows.Forms.ComboBox()
        Me.cboPNameLine3 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned1 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned10 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned2 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned3 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned4 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned5 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned6 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned7 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned8 = New System.Windows.Forms.ComboBox()
        Me.cboReviewAssigned9 = New System.Windows.Forms.ComboBox()
        Me.cboStateName = New System.Windows.Forms.ComboBox()
        Me.chkActiveCreditor1 = New System.Windows.Forms.CheckBox()
        Me.chkActiveCreditor2 = New System.Windows.Forms.CheckBox()
        Me.chkActiveDebtor1 = New System.Windows.Forms.CheckBox()
        Me.chkActiveDebtor2 = New System.Windows.Forms.CheckBox()
        Me.chkActiveDebtorExam = New System.Windows.Forms.CheckBox()
        Me.chkActiveExecution = New System.Windows.Forms.CheckBox()
        Me.chkActiveExecution1 = New System.Windows.Forms.CheckBox()
        Me.chkActiveExecution2 = New System.Windows.Forms.CheckBox()
        Me.chkActiveGarnishment = New System.Windows.Forms.CheckBox()
        Me.chkActivePayment1 = New System.Windows.Forms.CheckBox()
        Me.chkActivePayment2 = New System.Windows.Forms.CheckBox()
        Me.chkActivePayments = New System.Windows.Forms.CheckBox()
        Me.chkChangeRate1 = New System.Windows.Forms.CheckBox()
        Me.chkChangeRate2 = New System.Windows.Forms.CheckBox()
        Me.chkChangeRate3 = New System.Windows.Forms.CheckBox()
        Me.chkChangeRate4 = New System.Windows.Forms.CheckBox()
        Me.chkChangeRate5 = New System.Windows.Forms.CheckBox()
        Me.chkCollectionFee = New System.Windows.Forms.CheckBox()
        Me.chkCompoundAPR = New System.Windows.Forms.CheckBox()
        Me.chkCourtCostInterest = New System.Windows.Forms.CheckBox()
        Me.chkCreditorMarked1 = New System.Windows.Forms.CheckBox()
        Me.chkCreditorMarked2 = New System.Windows.Forms.CheckBox()
        Me.chkDead_End1 = New System.Windows.Forms.CheckBox()
        Me.chkDead_End2 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteD1Review = New System.Windows.Forms.CheckBox()
        Me.chkDeleteD2Review = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview1 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview10 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview2 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview3 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview4 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview5 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview6 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview7 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview8 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteReview9 = New System.Windows.Forms.CheckBox()
        Me.chkDeleteSReview = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment11 = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment12 = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment21 = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment22 = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment31 = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment32 = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment41 = New System.Windows.Forms.CheckBox()
        Me.chkDoEmployment42 = New System.Windows.Forms.CheckBox()
        Me.chkDoNotCall1 = New System.Windows.Forms.CheckBox()
        Me.chkDoNotCall2 = New System.Windows.Forms.CheckBox()
        Me.chkDoSubPrime11 = New System.Windows.Forms.CheckBox()
        Me.chkDoSubPrime12 = New System.Windows.Forms.CheckBox()
        Me.chkDoSubPrime21 = New System.Windows.Forms.CheckBox()
        Me.chkDoSubPrime22 = New System.Windows.Forms.CheckBox()
        Me.chkExamDone = New System.Windows.Forms.CheckBox()
        Me.chkGarnishmentMarked = New System.Windows.Forms.CheckBox()
        Me.chkIsCollection1 = New System.Windows.Forms.CheckBox()
        Me.chkIsCollection2 = New System.Windows.Forms.CheckBox()
        Me.chkIsJudgment1 = New System.Windows.Forms.CheckBox()
        Me.chkIsJudgment2 = New System.Windows.Forms.CheckBox()
        Me.chkLetter011 = New System.Windows.Forms.CheckBox()
        Me.chkLetter012 = New System.Windows.Forms.CheckBox()
        Me.chkLetter02 = New System.Windows.Forms.CheckBox()
        Me.chkLetter021 = New System.Windows.Forms.CheckBox()
        Me.chkLetter022 = New System.Windows.Forms.CheckBox()
        Me.chkLetter03 = New System.Windows.Forms.CheckBox()
        Me.chkLetter031 = New System.Windows.Forms.CheckBox()
        Me.chkLetter032 = New System.Windows.Forms.CheckBox()
        Me.chkLetter04 = New System.Windows.Forms.CheckBox()
        Me.chkLetter041 = New System.Windows.Forms.CheckBox()
        Me.chkLetter042 = New System.Windows.Forms.CheckBox()
        Me.chkLetter05 = New System.Windows.Forms.CheckBox()
        Me.chkLetter051 = New System.Windows.Forms.CheckBox()
        Me.chkLetter052 = New System.Windows.Forms.CheckBox()
        Me.chkLetter06 = New System.Windows.Forms.CheckBox()
        Me.chkLetter061 = New System.Windows.Forms.CheckBox()
        Me.chkLetter062 = New System.Windows.Forms.CheckBox()
        Me.chkLetter07 = New System.Windows.Forms.CheckBox()
        Me.chkLetter071 = New System.Windows.Forms.CheckBox()
        Me.chkLetter072 = New System.Windows.Forms.CheckBox()
        Me.chkLetter08 = New System.Windows.Forms.CheckBox()
        Me.chkLetter081 = New System.Windows.Forms.CheckBox()
        Me.chkLetter082 = New System.Windows.Forms.CheckBox()
        Me.chkLetter09 = New System.Windows.Forms.CheckBox()
        Me.chkLetter091 = New System.Windows.Forms.CheckBox()
        Me.chkLetter092 = New System.Windows.Forms.CheckBox()
        Me.chkLetter10 = New System.Windows.Forms.CheckBox()
        Me.chkLetter101 = New System.Windows.Forms.CheckBox()
        Me.chkLetter102 = New System.Windows.Forms.CheckBox()
        Me.chkLetter11 = New System.Windows.Forms.CheckBox()
        Me.chkLetter111 = New System.Windows.Forms.CheckBox()
        Me.chkLetter112 = New System.Windows.Forms.CheckBox()
        Me.chkLetter121 = New System.Windows.Forms.CheckBox()
        Me.chkLetter122 = New System.Windows.Forms.CheckBox()
        Me.chkMarkDebtor1 = New System.Windows.Forms.CheckBox()
        Me.chkMarkDebtor2 = New System.Windows.Forms.CheckBox()
        Me.chkMarked = New System.Windows.Forms.CheckBox()
        Me.chkMarkedPrint = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter011 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter012 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter02 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter021 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter022 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter03 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter031 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter032 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter04 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter041 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter042 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter05 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter051 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter052 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter06 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter061 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter062 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter07 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter071 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter072 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter08 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter081 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter082 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter09 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter091 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter092 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter10 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter101 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter102 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter11 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter111 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter112 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter121 = New System.Windows.Forms.CheckBox()
        Me.chkNeedLetter122 = New System.Windows.Forms.CheckBox()
        Me.chkNeither1 = New System.Windows.Forms.CheckBox()
        Me.chkNeither2 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll011 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll012 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll021 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll022 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll031 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll032 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll041 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll042 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll051 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll052 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll061 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll062 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll071 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll072 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll081 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll082 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll091 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll092 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll101 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll102 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll111 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll112 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll121 = New System.Windows.Forms.CheckBox()
        Me.chkPayroll122 = New System.Windows.Forms.CheckBox()
        Me.chkPossDebtorExam = New System.Windows.Forms.CheckBox()
        Me.chkPossExecution1 = New System.Windows.Forms.CheckBox()
        Me.chkPossExecution2 = New System.Windows.Forms.CheckBox()
        Me.chkRestrict1 = New System.Windows.Forms.CheckBox()
        Me.chkSaveOnNext = New System.Windows.Forms.CheckBox()
        Me.chkSearch02_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch02_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch03_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch03_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch04_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch04_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch05_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch05_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch06_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch06_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch07_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch07_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch08_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch08_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch09_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch09_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch10_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch10_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch11_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch11_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch12_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch12_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch13_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch13_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch14_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch14_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSearch15_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSearch15_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSkiptrace_Needed1 = New System.Windows.Forms.CheckBox()
        Me.chkSkiptrace_Needed2 = New System.Windows.Forms.CheckBox()
        Me.chkSSI1 = New System.Windows.Forms.CheckBox()
        Me.chkSSI2 = New System.Windows.Forms.CheckBox()
        Me.chkUpLowC1 = New System.Windows.Forms.CheckBox()
        Me.chkUpLowC2 = New System.Windows.Forms.CheckBox()
        Me.chkUpLowD1 = New System.Windows.Forms.CheckBox()
        Me.chkUpLowD2 = New System.Windows.Forms.CheckBox()
        Me.chkVerifiedAddress1 = New System.Windows.Forms.CheckBox()
        Me.chkVerifiedAddress2 = New System.Windows.Forms.CheckBox()
        Me.cmdAddGarnishment = New System.Windows.Forms.Button()
        Me.cmdAddNew = New System.Windows.Forms.Button()
        Me.cmdAddNewCreditor1 = New System.Windows.Forms.Button()
        Me.cmdAddNewCreditor2 = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdCourtsSheriffs = New System.Windows.Forms.Button()
        Me.cmdDelete1 = New System.Windows.Forms.Button()
        Me.cmdDeleteAccount = New System.Windows.Forms.Button()
        Me.cmdDeleteGarn = New System.Windows.Forms.Button()
        Me.cmdJDStatementOfAccount = New System.Windows.Forms.Button()
        Me.cmdLetterSave1 = New System.Windows.Forms.Button()
        Me.cmdLockUnlock = New System.Windows.Forms.Button()
        Me.cmdLockUnlockCreditor1 = New System.Windows.Forms.Button()
        Me.cmdLockUnlockCreditor2 = New System.Windows.Forms.Button()
        Me.cmdLockUnlockDebtor = New System.Windows.Forms.Button()
        Me.cmdMonthlyStatement = New System.Windows.Forms.Button()
        Me.cmdMonthlyStatement1 = New System.Windows.Forms.Button()
        Me.cmdMoveJC1 = New System.Windows.Forms.Button()
        Me.cmdNamePath1 = New System.Windows.Forms.Button()
        Me.cmdNew1 = New System.Windows.Forms.Button()
        Me.cmdNewEmployOrBank1 = New System.Windows.Forms.Button()
        Me.cmdNewEmployOrBank2 = New System.Windows.Forms.Button()
        Me.cmdNewGarnishees = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdNote2Debtor1 = New System.Windows.Forms.Button()
        Me.cmdNote2Debtor2 = New System.Windows.Forms.Button()
        Me.cmdOpenLetter1 = New System.Windows.Forms.Button()
        Me.cmdOpenLetter3 = New System.Windows.Forms.Button()
        Me.cmdOtherAddresses = New System.Windows.Forms.Button()
        Me.cmdPaidSearches1 = New System.Windows.Forms.Button()
        Me.cmdPaidSearches2 = New System.Windows.Forms.Button()
        Me.cmdPayAsYouGo = New System.Windows.Forms.Button()
        Me.cmdPayAsYouGo1 = New System.Windows.Forms.Button()
        Me.cmdPopRestore = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdRecordPayment = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdRemoveCreditor1 = New System.Windows.Forms.Button()
        Me.cmdRemoveCreditor2 = New System.Windows.Forms.Button()
        Me.cmdRequestClose = New System.Windows.Forms.Button()
        Me.cmdResetDates = New System.Windows.Forms.Button()
        Me.cmdResetDates1 = New System.Windows.Forms.Button()
        Me.cmdResetDates2 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdScore1 = New System.Windows.Forms.Button()
        Me.cmdScore2 = New System.Windows.Forms.Button()
        Me.cmdSend1 = New System.Windows.Forms.Button()
        Me.cmdSend2 = New System.Windows.Forms.Button()
        Me.cmdSpellCheck = New System.Windows.Forms.Button()
        Me.cmdSpellCheck1 = New System.Windows.Forms.Button()
        Me.cmdSpellCheck2 = New System.Windows.Forms.Button()
        Me.cmdSpellCheck3 = New System.Windows.Forms.Button()
        Me.cmdStatementOfAccount = New System.Windows.Forms.Button()
        Me.cmdStatementOfAccount1 = New System.Windows.Forms.Button()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.cmdSubmit1 = New System.Windows.Forms.Button()
        Me.cmdSubmit2 = New System.Windows.Forms.Button()
        Me.cmdSubprime = New System.Windows.Forms.Button()
        Me.cmdViewAllPayments = New System.Windows.Forms.Button()
        Me.cmdViewNotes = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker10 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker13 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker14 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker9 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label297 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label315 = New System.Windows.Forms.Label()
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label317 = New System.Windows.Forms.Label()
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label320 = New System.Windows.Forms.Label()
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label323 = New System.Windows.Forms.Label()
        Me.Label324 = New System.Windows.Forms.Label()
        Me.Label325 = New System.Windows.Forms.Label()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.Label327 = New System.Windows.Forms.Label()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label329 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label330 = New System.Windows.Forms.Label()
        Me.Label331 = New System.Windows.Forms.Label()
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label334 = New System.Windows.Forms.Label()
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label338 = New System.Windows.Forms.Label()
        Me.Label339 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label344 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label369 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label371 = New System.Windows.Forms.Label()
        Me.Label373 = New System.Windows.Forms.Label()
        Me.Label374 = New System.Windows.Forms.Label()
        Me.Label376 = New System.Windows.Forms.Label()
        Me.Label377 = New System.Windows.Forms.Label()
        Me.Label378 = New System.Windows.Forms.Label()
        Me.Label379 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label380 = New System.Windows.Forms.Label()
        Me.Label381 = New System.Windows.Forms.Label()
        Me.Label382 = New System.Windows.Forms.Label()
        Me.Label383 = New System.Windows.Forms.Label()
        Me.Label384 = New System.Windows.Forms.Label()
        Me.Label386 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label395 = New System.Windows.Forms.Label()
        Me.Label396 = New System.Windows.Forms.Label()
        Me.Label397 = New System.Windows.Forms.Label()
        Me.Label398 = New System.Windows.Forms.Label()
        Me.Label399 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label400 = New System.Windows.Forms.Label()
        Me.Label401 = New System.Windows.Forms.Label()
        Me.Label402 = New System.Windows.Forms.Label()
        Me.Label403 = New System.Windows.Forms.Label()
        Me.Label404 = New System.Windows.Forms.Label()
        Me.Label405 = New System.Windows.Forms.Label()
        Me.Label406 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label564 = New System.Windows.Forms.Label()
        Me.Label576 = New System.Windows.Forms.Label()
        Me.Label577 = New System.Windows.Forms.Label()
        Me.Label590 = New System.Windows.Forms.Label()
        Me.Label592 = New System.Windows.Forms.Label()
        Me.Label594 = New System.Windows.Forms.Label()
        Me.Label596 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label606 = New System.Windows.Forms.Label()
        Me.Label607 = New System.Windows.Forms.Label()
        Me.Label610 = New System.Windows.Forms.Label()
        Me.Label612 = New System.Windows.Forms.Label()
        Me.Label613 = New System.Windows.Forms.Label()
        Me.Label614 = New System.Windows.Forms.Label()
        Me.Label615 = New System.Windows.Forms.Label()
        Me.Label616 = New System.Windows.Forms.Label()
        Me.Label617 = New System.Windows.Forms.Label()
        Me.Label618 = New System.Windows.Forms.Label()
        Me.Label619 = New System.Windows.Forms.Label()
        Me.Label621 = New System.Windows.Forms.Label()
        Me.Label622 = New System.Windows.Forms.Label()
        Me.Label624 = New System.Windows.Forms.Label()
        Me.Label629 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label630 = New System.Windows.Forms.Label()
        Me.Label631 = New System.Windows.Forms.Label()
        Me.Label632 = New System.Windows.Forms.Label()
        Me.Label633 = New System.Windows.Forms.Label()
        Me.Label634 = New System.Windows.Forms.Label()
        Me.Label635 = New System.Windows.Forms.Label()
        Me.Label636 = New System.Windows.Forms.Label()
        Me.Label637 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.lbl131 = New System.Windows.Forms.Label()
        Me.lbl136 = New System.Windows.Forms.Label()
        Me.lbl137 = New System.Windows.Forms.Label()
        Me.lbl140 = New System.Windows.Forms.Label()
        Me.lbl141 = New System.Windows.Forms.Label()
        Me.lbl17 = New System.Windows.Forms.Label()
        Me.lbl241 = New System.Windows.Forms.Label()
        Me.lbl604 = New System.Windows.Forms.Label()
        Me.lbl620 = New System.Windows.Forms.Label()
        Me.lbl623 = New System.Windows.Forms.Label()
        Me.lbl625 = New System.Windows.Forms.Label()
        Me.lbl626 = New System.Windows.Forms.Label()
        Me.lbl627 = New System.Windows.Forms.Label()
        Me.lbl628 = New System.Windows.Forms.Label()
        Me.lbl72A = New System.Windows.Forms.Label()
        Me.lbl73 = New System.Windows.Forms.Label()
        Me.lbl74 = New System.Windows.Forms.Label()
        Me.lbl75 = New System.Windows.Forms.Label()
        Me.lbl76 = New System.Windows.Forms.Label()
        Me.lbl79 = New System.Windows.Forms.Label()
        Me.lbl80 = New System.Windows.Forms.Label()
        Me.lbl81 = New System.Windows.Forms.Label()
        Me.lblAccountNumber = New System.Windows.Forms.Label()
        Me.lblAccountNumber1 = New System.Windows.Forms.Label()
        Me.lblAccountTypeHeader = New System.Windows.Forms.Label()
        Me.lblAdjCostsExpenses = New System.Windows.Forms.Label()
        Me.lblAdjCostsFeesExpenses = New System.Windows.Forms.Label()
        Me.lblAdjOwedCostsExpenses = New System.Windows.Forms.Label()
        Me.lblAdjOwedCostsFeesExpenses = New System.Windows.Forms.Label()
        Me.lblAdjPaidCostsExpenses = New System.Windows.Forms.Label()
        Me.lblAdjPaidCostsFeesExpenses = New System.Windows.Forms.Label()
        Me.lblAdjustedOwed = New System.Windows.Forms.Label()
        Me.lblAdjustedTotalExpenses = New System.Windows.Forms.Label()
        Me.lblAdmin = New System.Windows.Forms.Label()
        Me.lblAdmin1 = New System.Windows.Forms.Label()
        Me.lblAdmin2 = New System.Windows.Forms.Label()
        Me.lblAge1 = New System.Windows.Forms.Label()
        Me.lblAge2 = New System.Windows.Forms.Label()
        Me.lblAmountC = New System.Windows.Forms.Label()
        Me.lblAmountJ = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.lblCostsExpenses = New System.Windows.Forms.Label()
        Me.lblCostsFeesExpenses = New System.Windows.Forms.Label()
        Me.lblCreditorTotals1 = New System.Windows.Forms.Label()
        Me.lblCreditorTotals2 = New System.Windows.Forms.Label()
        Me.lblCreditorTotals3 = New System.Windows.Forms.Label()
        Me.lblCreditorTotals4 = New System.Windows.Forms.Label()
        Me.lblCurrentBalance = New System.Windows.Forms.Label()
        Me.lblDateC = New System.Windows.Forms.Label()
        Me.lblDateJ = New System.Windows.Forms.Label()
        Me.lblDebtor1 = New System.Windows.Forms.Label()
        Me.lblDebtor1Warn = New System.Windows.Forms.Label()
        Me.lblDebtor2 = New System.Windows.Forms.Label()
        Me.lblDebtorCount = New System.Windows.Forms.Label()
        Me.lblDebtorForm1 = New System.Windows.Forms.Label()
        Me.lblDebtorForm10 = New System.Windows.Forms.Label()
        Me.lblDebtorForm11 = New System.Windows.Forms.Label()
        Me.lblDebtorForm12 = New System.Windows.Forms.Label()
        Me.lblDebtorForm13 = New System.Windows.Forms.Label()
        Me.lblDebtorForm16 = New System.Windows.Forms.Label()
        Me.lblDebtorForm17 = New System.Windows.Forms.Label()
        Me.lblDebtorForm18 = New System.Windows.Forms.Label()
        Me.lblDebtorForm19 = New System.Windows.Forms.Label()
        Me.lblDebtorForm2 = New System.Windows.Forms.Label()
        Me.lblDebtorForm20 = New System.Windows.Forms.Label()
        Me.lblDebtorForm21 = New System.Windows.Forms.Label()
        Me.lblDebtorForm22 = New System.Windows.Forms.Label()
        Me.lblDebtorForm3 = New System.Windows.Forms.Label()
        Me.lblDebtorForm31 = New System.Windows.Forms.Label()
        Me.lblDebtorForm32 = New System.Windows.Forms.Label()
        Me.lblDebtorForm33 = New System.Windows.Forms.Label()
        Me.lblDebtorForm34 = New System.Windows.Forms.Label()
        Me.lblDebtorForm35 = New System.Windows.Forms.Label()
        Me.lblDebtorForm36 = New System.Windows.Forms.Label()
        Me.lblDebtorForm37 = New System.Windows.Forms.Label()
        Me.lblDebtorForm38 = New System.Windows.Forms.Label()
        Me.lblDebtorForm39 = New System.Windows.Forms.Label()
        Me.lblDebtorForm40 = New System.Windows.Forms.Label()
        Me.lblDebtorForm5 = New System.Windows.Forms.Label()
        Me.lblDebtorForm6 = New System.Windows.Forms.Label()
        Me.lblDebtPool = New System.Windows.Forms.Label()
        Me.lblFTPPassword1 = New System.Windows.Forms.Label()
        Me.lblFTPServer1 = New System.Windows.Forms.Label()
        Me.lblFTPUserName1 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblHttpServer1 = New System.Windows.Forms.Label()
        Me.lblInterestOwed = New System.Windows.Forms.Label()
        Me.lblInterestPaid2Date = New System.Windows.Forms.Label()
        Me.lblInterestPaidThrough = New System.Windows.Forms.Label()
        Me.lblInterestSince1 = New System.Windows.Forms.Label()
        Me.lblInterestSince2 = New System.Windows.Forms.Label()
        Me.lblInterestSince3 = New System.Windows.Forms.Label()
        Me.lblInterestSince4 = New System.Windows.Forms.Label()
        Me.lblInterestSince5 = New System.Windows.Forms.Label()
        Me.lblLetterPath1 = New System.Windows.Forms.Label()
        Me.lblLine02 = New System.Windows.Forms.Label()
        Me.lblLine03 = New System.Windows.Forms.Label()
        Me.lblMaxPayment = New System.Windows.Forms.Label()
        Me.lblOnlineDocName1 = New System.Windows.Forms.Label()
        Me.lblOwedCostsExpenses = New System.Windows.Forms.Label()
        Me.lblOwedCostsFeesExpenses = New System.Windows.Forms.Label()
        Me.lblOwedCourtCosts1 = New System.Windows.Forms.Label()
        Me.lblOwedCourtCosts2 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor11 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor12 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor13 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor14 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor21 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor22 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor23 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor24 = New System.Windows.Forms.Label()
        Me.lblOwedCreditor25 = New System.Windows.Forms.Label()
        Me.lblOwedCreditorFees1 = New System.Windows.Forms.Label()
        Me.lblOwedCreditorFees2 = New System.Windows.Forms.Label()
        Me.lblOwedRecoveryFees1 = New System.Windows.Forms.Label()
        Me.lblOwedRecoveryFees2 = New System.Windows.Forms.Label()
        Me.lblPaidCostsExpenses = New System.Windows.Forms.Label()
        Me.lblPaidCostsFeesExpenses = New System.Windows.Forms.Label()
        Me.lblPathName = New System.Windows.Forms.Label()
        Me.lblPercentCourtCosts = New System.Windows.Forms.Label()
        Me.lblPercentCreditorFees = New System.Windows.Forms.Label()
        Me.lblPercentPrincipal = New System.Windows.Forms.Label()
        Me.lblPerDiem = New System.Windows.Forms.Label()
        Me.lblPrincipalOwed = New System.Windows.Forms.Label()
        Me.lblPrintedDate011 = New System.Windows.Forms.Label()
        Me.lblPrintedDate012 = New System.Windows.Forms.Label()
        Me.lblPrintedDate02 = New System.Windows.Forms.Label()
        Me.lblPrintedDate021 = New System.Windows.Forms.Label()
        Me.lblPrintedDate022 = New System.Windows.Forms.Label()
        Me.lblPrintedDate03 = New System.Windows.Forms.Label()
        Me.lblPrintedDate031 = New System.Windows.Forms.Label()
        Me.lblPrintedDate032 = New System.Windows.Forms.Label()
        Me.lblPrintedDate04 = New System.Windows.Forms.Label()
        Me.lblPrintedDate041 = New System.Windows.Forms.Label()
        Me.lblPrintedDate042 = New System.Windows.Forms.Label()
        Me.lblPrintedDate05 = New System.Windows.Forms.Label()
        Me.lblPrintedDate051 = New System.Windows.Forms.Label()
        Me.lblPrintedDate052 = New System.Windows.Forms.Label()
        Me.lblPrintedDate06 = New System.Windows.Forms.Label()
        Me.lblPrintedDate061 = New System.Windows.Forms.Label()
        Me.lblPrintedDate062 = New System.Windows.Forms.Label()
        Me.lblPrintedDate07 = New System.Windows.Forms.Label()
        Me.lblPrintedDate071 = New System.Windows.Forms.Label()
        Me.lblPrintedDate072 = New System.Windows.Forms.Label()
        Me.lblPrintedDate08 = New System.Windows.Forms.Label()
        Me.lblPrintedDate081 = New System.Windows.Forms.Label()
        Me.lblPrintedDate082 = New System.Windows.Forms.Label()
        Me.lblPrintedDate09 = New System.Windows.Forms.Label()
        Me.lblPrintedDate091 = New System.Windows.Forms.Label()
        Me.lblPrintedDate092 = New System.Windows.Forms.Label()
        Me.lblPrintedDate10 = New System.Windows.Forms.Label()
        Me.lblPrintedDate101 = New System.Windows.Forms.Label()
        Me.lblPrintedDate102 = New System.Windows.Forms.Label()
        Me.lblPrintedDate11 = New System.Windows.Forms.Label()
        Me.lblPrintedDate111 = New System.Windows.Forms.Label()
        Me.lblPrintedDate112 = New System.Windows.Forms.Label()
        Me.lblPrintedDate121 = New System.Windows.Forms.Label()
        Me.lblPrintedDate122 = New System.Windows.Forms.Label()
        Me.lblRestore = New System.Windows.Forms.Label()
        Me.lblReviewHeader = New System.Windows.Forms.Label()
        Me.lblSettle = New System.Windows.Forms.Label()
        Me.lblSettle1 = New System.Windows.Forms.Label()
        Me.lblStillOwedRecoveryFees = New System.Windows.Forms.Label()
        Me.lblTotalAppCourtCosts = New System.Windows.Forms.Label()
        Me.lblTotalAppCreditorFees = New System.Windows.Forms.Label()
        Me.lblTotalAppPrincipal = New System.Windows.Forms.Label()
        Me.lblTotalCourtCosts = New System.Windows.Forms.Label()
        Me.lblTotalExpenses = New System.Windows.Forms.Label()
        Me.lblTotalInterest = New System.Windows.Forms.Label()
        Me.lblTotalIntPrin1 = New System.Windows.Forms.Label()
        Me.lblTotalIntPrin2 = New System.Windows.Forms.Label()
        Me.lblTotalIntPrin3 = New System.Windows.Forms.Label()
        Me.lblTotalIntPrin4 = New System.Windows.Forms.Label()
        Me.lblTotalJCFees = New System.Windows.Forms.Label()
        Me.lblTotalNonExpenses = New System.Windows.Forms.Label()
        Me.lblTotalPaidOJC = New System.Windows.Forms.Label()
        Me.lblTotalPayments = New System.Windows.Forms.Label()
        Me.lblTotalPrinInt = New System.Windows.Forms.Label()
        Me.lblTotalPrior = New System.Windows.Forms.Label()
        Me.lblTotalRebates = New System.Windows.Forms.Label()
        Me.lblTotalRecoveryFees = New System.Windows.Forms.Label()
        Me.lblUserDefined1 = New System.Windows.Forms.Label()
        Me.lblUserDefined10 = New System.Windows.Forms.Label()
        Me.lblUserDefined11 = New System.Windows.Forms.Label()
        Me.lblUserDefined12 = New System.Windows.Forms.Label()
        Me.lblUserDefined13 = New System.Windows.Forms.Label()
        Me.lblUserDefined14 = New System.Windows.Forms.Label()
        Me.lblUserDefined15 = New System.Windows.Forms.Label()
        Me.lblUserDefined16 = New System.Windows.Forms.Label()
        Me.lblUserDefined17 = New System.Windows.Forms.Label()
        Me.lblUserDefined18 = New System.Windows.Forms.Label()
        Me.lblUserDefined19 = New System.Windows.Forms.Label()
        Me.lblUserDefined2 = New System.Windows.Forms.Label()
        Me.lblUserDefined20 = New System.Windows.Forms.Label()
        Me.lblUserDefined21 = New System.Windows.Forms.Label()
        Me.lblUserDefined22 = New System.Windows.Forms.Label()
        Me.lblUserDefined23 = New System.Windows.Forms.Label()
        Me.lblUserDefined24 = New System.Windows.Forms.Label()
        Me.lblUserDefined25 = New System.Windows.Forms.Label()
        Me.lblUserDefined26 = New System.Windows.Forms.Label()
        Me.lblUserDefined27 = New System.Windows.Forms.Label()
        Me.lblUserDefined28 = New System.Windows.Forms.Label()
        Me.lblUserDefined29 = New System.Windows.Forms.Label()
        Me.lblUserDefined3 = New System.Windows.Forms.Label()
        Me.lblUserDefined30 = New System.Windows.Forms.Label()
        Me.lblUserDefined4 = New System.Windows.Forms.Label()
        Me.lblUserDefined5 = New System.Windows.Forms.Label()
        Me.lblUserDefined6 = New System.Windows.Forms.Label()
        Me.lblUserDefined7 = New System.Windows.Forms.Label()
        Me.lblUserDefined8 = New System.Windows.Forms.Label()
        Me.lblUserDefined9 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD11 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD110 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD12 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD13 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD14 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD15 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD16 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD17 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD18 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD19 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD21 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD210 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD22 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD23 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD24 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD25 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD26 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD27 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD28 = New System.Windows.Forms.Label()
        Me.lblUserDefinedD29 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG1 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG2 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG3 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG4 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG5 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG6 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG7 = New System.Windows.Forms.Label()
        Me.lblUserDefinedG8 = New System.Windows.Forms.Label()
        Me.lblWhoAssigned = New System.Windows.Forms.Label()
        Me.lblYourPercent = New System.Windows.Forms.Label()
        Me.lblYourPercent1 = New System.Windows.Forms.Label()
        Me.Line4 = New System.Windows.Forms.Label()
        Me.Line6 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.lstDebtorList = New System.Windows.Forms.ListBox()
        Me.lstDocList1 = New System.Windows.Forms.ListBox()
        Me.lstGarnishmentList = New System.Windows.Forms.ListBox()
        Me.lstLetters = New System.Windows.Forms.ListBox()
        Me.lstReview = New System.Windows.Forms.ListBox()
        Me.lstWhoAssigned = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel99 = New System.Windows.Forms.Panel()
        Me.PanelLetter1 = New System.Windows.Forms.Panel()
        Me.PanelLetter2 = New System.Windows.Forms.Panel()
        Me.Pick10_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick10_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick11_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick11_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick12_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick12_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick13_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick13_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick14_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick14_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick15_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick15_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick1_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick1_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick2_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick2_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick3_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick3_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick4_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick4_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick5_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick5_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick6_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick6_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick7_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick7_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick8_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick8_2 = New System.Windows.Forms.DateTimePicker()
        Me.Pick9_1 = New System.Windows.Forms.DateTimePicker()
        Me.Pick9_2 = New System.Windows.Forms.DateTimePicker()
        Me.PickEndDate = New System.Windows.Forms.DateTimePicker()
        Me.PickerDebtorAddress1 = New System.Windows.Forms.DateTimePicker()
        Me.PickerDebtorAddress2 = New System.Windows.Forms.DateTimePicker()
        Me.PickerImportant1 = New System.Windows.Forms.DateTimePicker()
        Me.PickerImportant2 = New System.Windows.Forms.DateTimePicker()
        Me.PickerImportant3 = New System.Windows.Forms.DateTimePicker()
        Me.PickerImportant4 = New System.Windows.Forms.DateTimePicker()
        Me.PickerImportant5 = New System.Windows.Forms.DateTimePicker()
        Me.PickerImportant6 = New System.Windows.Forms.DateTimePicker()
        Me.PickerImportant7 = New System.Windows.Forms.DateTimePicker()
        Me.PickerLetters1_1 = New System.Windows.Forms.DateTimePicker()
        Me.PickerLetters1_2 = New System.Windows.Forms.DateTimePicker()
        Me.PickerLetters2_1 = New System.Windows.Forms.DateTimePicker()
        Me.PickerLetters2_2 = New System.Windows.Forms.DateTimePicker()
        Me.PickerLettersS = New System.Windows.Forms.DateTimePicker()
        Me.PickerPhone11 = New System.Windows.Forms.DateTimePicker()
        Me.PickerPhone12 = New System.Windows.Forms.DateTimePicker()
        Me.PickerPhone21 = New System.Windows.Forms.DateTimePicker()
        Me.PickerPhone22 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate1 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate10 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate11 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate12 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate13 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate14 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate15 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate16 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate17 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate18 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate2 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate3 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate4 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate5 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate6 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate7 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate8 = New System.Windows.Forms.DateTimePicker()
        Me.PickExpenseDate9 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate1 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate10 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate11 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate12 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate13 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate14 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate2 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate3 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate4 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate5 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate6 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate7 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate8 = New System.Windows.Forms.DateTimePicker()
        Me.PickNonExpenseDate9 = New System.Windows.Forms.DateTimePicker()
        Me.PickStartDate = New System.Windows.Forms.DateTimePicker()
        Me.pnlD1 = New System.Windows.Forms.Panel()
        Me.PnlD2 = New System.Windows.Forms.Panel()
        Me.pnlYourPercent = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar()
        Me.rdoAnnualUpdates1 = New System.Windows.Forms.RadioButton()
        Me.rdoAnnualUpdates2 = New System.Windows.Forms.RadioButton()
        Me.rdoAssigned = New System.Windows.Forms.RadioButton()
        Me.rdoBiAnnualUpdates1 = New System.Windows.Forms.RadioButton()
        Me.rdoBiAnnualUpdates2 = New System.Windows.Forms.RadioButton()
        Me.rdoClosed = New System.Windows.Forms.RadioButton()
        Me.rdoCollection = New System.Windows.Forms.RadioButton()
        Me.rdoContractsOut = New System.Windows.Forms.RadioButton()
        Me.rdoDays = New System.Windows.Forms.RadioButton()
        Me.rdoDays1 = New System.Windows.Forms.RadioButton()
        Me.rdoDays2 = New System.Windows.Forms.RadioButton()
        Me.rdoDebtor1 = New System.Windows.Forms.RadioButton()
        Me.rdoDebtor2 = New System.Windows.Forms.RadioButton()
        Me.rdoJudgment = New System.Windows.Forms.RadioButton()
        Me.rdoMonthly = New System.Windows.Forms.RadioButton()
        Me.rdoMonthly1 = New System.Windows.Forms.RadioButton()
        Me.rdoMonthly2 = New System.Windows.Forms.RadioButton()
        Me.rdoMonthlyUpdates1 = New System.Windows.Forms.RadioButton()
        Me.rdoMonthlyUpdates2 = New System.Windows.Forms.RadioButton()
        Me.rdoNoUpdates1 = New System.Windows.Forms.RadioButton()
        Me.rdoNoUpdates2 = New System.Windows.Forms.RadioButton()
        Me.rdoPendingBK = New System.Windows.Forms.RadioButton()
        Me.rdoPendingJudgment = New System.Windows.Forms.RadioButton()
        Me.rdoPurged = New System.Windows.Forms.RadioButton()
        Me.rdoQuarterlyUpdates1 = New System.Windows.Forms.RadioButton()
        Me.rdoQuarterlyUpdates2 = New System.Windows.Forms.RadioButton()
        Me.rdoSatisfied = New System.Windows.Forms.RadioButton()
        Me.rdoSettleDollar1 = New System.Windows.Forms.RadioButton()
        Me.rdoSettleDollar2 = New System.Windows.Forms.RadioButton()
        Me.rdoSettlePer1 = New System.Windows.Forms.RadioButton()
        Me.rdoSettlePer2 = New System.Windows.Forms.RadioButton()
        Me.rdoSolicitation = New System.Windows.Forms.RadioButton()
        Me.rdoUserDefined1 = New System.Windows.Forms.RadioButton()
        Me.rdoUserDefined2 = New System.Windows.Forms.RadioButton()
        Me.rdoUserDefined3 = New System.Windows.Forms.RadioButton()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabCreditor = New System.Windows.Forms.TabPage()
        Me.TabCurrentGarnishments = New System.Windows.Forms.TabPage()
        Me.TabDebtor1 = New System.Windows.Forms.TabPage()
        Me.TabDebtor2 = New System.Windows.Forms.TabPage()
        Me.TabDebtorExams = New System.Windows.Forms.TabPage()
        Me.TabDebtorList = New System.Windows.Forms.TabPage()
        Me.TabExpenses = New System.Windows.Forms.TabPage()
        Me.TabImportantInfo = New System.Windows.Forms.TabPage()
        Me.TabJudgment = New System.Windows.Forms.TabPage()
        Me.TabMemo = New System.Windows.Forms.TabPage()
        Me.TabPayments = New System.Windows.Forms.TabPage()
        Me.tabSearches = New System.Windows.Forms.TabPage()
        Me.TabSearches2 = New System.Windows.Forms.TabPage()
        Me.TabSolicitationLetters = New System.Windows.Forms.TabPage()
        Me.TabStyle = New System.Windows.Forms.TabPage()
        Me.TabUserDefined = New System.Windows.Forms.TabPage()
        Me.tbcControl1 = New System.Windows.Forms.TabControl()
        Me.tbcControl2 = New System.Windows.Forms.TabControl()
        Me.tbcControl3 = New System.Windows.Forms.TabControl()
        Me.tbcControl4 = New System.Windows.Forms.TabControl()
        Me.tbcMain = New System.Windows.Forms.TabControl()
        Me.txtACCOUNT11 = New System.Windows.Forms.TextBox()
        Me.txtACCOUNT12 = New System.Windows.Forms.TextBox()
        Me.txtACCOUNT21 = New System.Windows.Forms.TextBox()
        Me.txtACCOUNT22 = New System.Windows.Forms.TextBox()
        Me.txtAccountNumber1Letters = New System.Windows.Forms.TextBox()
        Me.txtAccountNumber2Letters = New System.Windows.Forms.TextBox()
        Me.txtAccountType = New System.Windows.Forms.TextBox()
        Me.txtAccountType1 = New System.Windows.Forms.TextBox()
        Me.txtAccountType2 = New System.Windows.Forms.TextBox()
        Me.txtAccountType3 = New System.Windows.Forms.TextBox()
        Me.txtAccountType4 = New System.Windows.Forms.TextBox()
        Me.txtAccountType5 = New System.Windows.Forms.TextBox()
        Me.txtAccountValue = New System.Windows.Forms.TextBox()
        Me.txtAddress_Date1 = New System.Windows.Forms.TextBox()
        Me.txtAddress_Date2 = New System.Windows.Forms.TextBox()
        Me.txtAddress_Verified_Date1 = New System.Windows.Forms.TextBox()
        Me.txtAddress_Verified_Date2 = New System.Windows.Forms.TextBox()
        Me.txtAgreementExpires = New System.Windows.Forms.TextBox()
        Me.txtAgreementReceived = New System.Windows.Forms.TextBox()
        Me.txtAgreementSent = New System.Windows.Forms.TextBox()
        Me.txtAKA1 = New System.Windows.Forms.TextBox()
        Me.txtAKA2 = New System.Windows.Forms.TextBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts1 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts10 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts11 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts12 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts2 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts3 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts4 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts5 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts6 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts7 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts8 = New System.Windows.Forms.TextBox()
        Me.txtAppCourtCosts9 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees1 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees10 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees11 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees12 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees2 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees3 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees4 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees5 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees6 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees7 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees8 = New System.Windows.Forms.TextBox()
        Me.txtAppCreditorFees9 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription10 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription11 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription12 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription2 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription3 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription4 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription5 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription6 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription7 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription8 = New System.Windows.Forms.TextBox()
        Me.txtAppDescription9 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal1 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal10 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal11 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal12 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal2 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal3 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal4 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal5 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal6 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal7 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal8 = New System.Windows.Forms.TextBox()
        Me.txtAppPrincipal9 = New System.Windows.Forms.TextBox()
        Me.txtAPR = New System.Windows.Forms.TextBox()
        Me.txtAPR1 = New System.Windows.Forms.TextBox()
        Me.txtAPR2 = New System.Windows.Forms.TextBox()
        Me.txtAPR3 = New System.Windows.Forms.TextBox()
        Me.txtAPR4 = New System.Windows.Forms.TextBox()
        Me.txtAPR5 = New System.Windows.Forms.TextBox()
        Me.txtASSETS11 = New System.Windows.Forms.TextBox()
        Me.txtASSETS12 = New System.Windows.Forms.TextBox()
        Me.txtASSETS21 = New System.Windows.Forms.TextBox()
        Me.txtASSETS22 = New System.Windows.Forms.TextBox()
        Me.txtASSETSDATE11 = New System.Windows.Forms.TextBox()
        Me.txtASSETSDATE12 = New System.Windows.Forms.TextBox()
        Me.txtASSETSDATE21 = New System.Windows.Forms.TextBox()
        Me.txtASSETSDATE22 = New System.Windows.Forms.TextBox()
        Me.txtAttachedIDNumber1 = New System.Windows.Forms.TextBox()
        Me.txtAttorney = New System.Windows.Forms.TextBox()
        Me.txtAttorneyAddress = New System.Windows.Forms.TextBox()
        Me.txtAttorneyFees = New System.Windows.Forms.TextBox()
        Me.txtAttorneyPhone = New System.Windows.Forms.TextBox()
        Me.txtAwardDate = New System.Windows.Forms.TextBox()
        Me.txtBackColor = New System.Windows.Forms.TextBox()
        Me.txtBADDRESS11 = New System.Windows.Forms.TextBox()
        Me.txtBADDRESS12 = New System.Windows.Forms.TextBox()
        Me.txtBADDRESS21 = New System.Windows.Forms.TextBox()
        Me.txtBADDRESS22 = New System.Windows.Forms.TextBox()
        Me.txtBANKDATE11 = New System.Windows.Forms.TextBox()
        Me.txtBANKDATE12 = New System.Windows.Forms.TextBox()
        Me.txtBANKDATE21 = New System.Windows.Forms.TextBox()
        Me.txtBANKDATE22 = New System.Windows.Forms.TextBox()
        Me.txtBankID11 = New System.Windows.Forms.TextBox()
        Me.txtBankID12 = New System.Windows.Forms.TextBox()
        Me.txtBankID21 = New System.Windows.Forms.TextBox()
        Me.txtBankID22 = New System.Windows.Forms.TextBox()
        Me.txtBANKNAME11 = New System.Windows.Forms.TextBox()
        Me.txtBANKNAME12 = New System.Windows.Forms.TextBox()
        Me.txtBANKNAME21 = New System.Windows.Forms.TextBox()
        Me.txtBANKNAME22 = New System.Windows.Forms.TextBox()
        Me.txtBankPhone11 = New System.Windows.Forms.TextBox()
        Me.txtBankPhone12 = New System.Windows.Forms.TextBox()
        Me.txtBankPhone21 = New System.Windows.Forms.TextBox()
        Me.txtBankPhone22 = New System.Windows.Forms.TextBox()
        Me.txtC_CreditorsIDName1 = New System.Windows.Forms.TextBox()
        Me.txtC_CreditorsIDName2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryAddress11 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryAddress12 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryAddress21 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryAddress22 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryCity1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryCity2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryDOB1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryDOB2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryEmail1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryEmail2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryFirstName1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryFirstName2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryLastName1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryLastName2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryMailname11 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryMailname12 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryMailname21 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryMailname22 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryPhone11 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryPhone12 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryPhone21 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryPhone22 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimarySSN1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimarySSN2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryState1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryState2 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryZip1 = New System.Windows.Forms.TextBox()
        Me.txtC_PrimaryZip2 = New System.Windows.Forms.TextBox()
        Me.txtCaseNumber = New System.Windows.Forms.TextBox()
        Me.txtCaseNumberLetters = New System.Windows.Forms.TextBox()
        Me.txtClientNotes = New System.Windows.Forms.TextBox()
        Me.txtClosedDate = New System.Windows.Forms.TextBox()
        Me.txtCollected = New System.Windows.Forms.TextBox()
        Me.txtCopies = New System.Windows.Forms.TextBox()
        Me.txtCostsPerC1 = New System.Windows.Forms.TextBox()
        Me.txtCostsPerC2 = New System.Windows.Forms.TextBox()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.txtCountyPostfix = New System.Windows.Forms.TextBox()
        Me.txtCountyPrefix = New System.Windows.Forms.TextBox()
        Me.txtCountyResidence1 = New System.Windows.Forms.TextBox()
        Me.txtCountyResidence2 = New System.Windows.Forms.TextBox()
        Me.txtCourtAddress = New System.Windows.Forms.TextBox()
        Me.txtCourtCost = New System.Windows.Forms.TextBox()
        Me.txtCourtCosts1 = New System.Windows.Forms.TextBox()
        Me.txtCourtCosts2 = New System.Windows.Forms.TextBox()
        Me.txtCourtCosts3 = New System.Windows.Forms.TextBox()
        Me.txtCourtCosts4 = New System.Windows.Forms.TextBox()
        Me.txtCourtCosts5 = New System.Windows.Forms.TextBox()
        Me.txtCourtOrderedPayment = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate10 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate11 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate12 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate2 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate3 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate4 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate5 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate6 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate7 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate8 = New System.Windows.Forms.TextBox()
        Me.txtCreditorDate9 = New System.Windows.Forms.TextBox()
        Me.txtCreditorFees = New System.Windows.Forms.TextBox()
        Me.txtCreditorFees1 = New System.Windows.Forms.TextBox()
        Me.txtCreditorFees2 = New System.Windows.Forms.TextBox()
        Me.txtCreditorFees3 = New System.Windows.Forms.TextBox()
        Me.txtCreditorFees4 = New System.Windows.Forms.TextBox()
        Me.txtCreditorFees5 = New System.Windows.Forms.TextBox()
        Me.txtCreditorID1 = New System.Windows.Forms.TextBox()
        Me.txtCreditorID2 = New System.Windows.Forms.TextBox()
        Me.txtCreditorOther1 = New System.Windows.Forms.TextBox()
        Me.txtCreditorOther2 = New System.Windows.Forms.TextBox()
        Me.txtCreditorsIDName1 = New System.Windows.Forms.TextBox()
        Me.txtCreditorsIDName2 = New System.Windows.Forms.TextBox()
        Me.txtCurrentDate = New System.Windows.Forms.TextBox()
        Me.txtD_ADDRESS1 = New System.Windows.Forms.TextBox()
        Me.txtD_ADDRESS2 = New System.Windows.Forms.TextBox()
        Me.txtD_CITY1 = New System.Windows.Forms.TextBox()
        Me.txtD_CITY2 = New System.Windows.Forms.TextBox()
        Me.txtD_DL1 = New System.Windows.Forms.TextBox()
        Me.txtD_DL2 = New System.Windows.Forms.TextBox()
        Me.txtD_DL_STATE1 = New System.Windows.Forms.TextBox()
        Me.txtD_DL_STATE2 = New System.Windows.Forms.TextBox()
        Me.txtD_DOB1 = New System.Windows.Forms.TextBox()
        Me.txtD_DOB2 = New System.Windows.Forms.TextBox()
        Me.txtD_EMAIL1 = New System.Windows.Forms.TextBox()
        Me.txtD_EMAIL2 = New System.Windows.Forms.TextBox()
        Me.txtD_FIRST_NAME1 = New System.Windows.Forms.TextBox()
        Me.txtD_FIRST_NAME2 = New System.Windows.Forms.TextBox()
        Me.txtD_GENDER1 = New System.Windows.Forms.TextBox()
        Me.txtD_GENDER2 = New System.Windows.Forms.TextBox()
        Me.txtD_LAST_NAME1 = New System.Windows.Forms.TextBox()
        Me.txtD_LAST_NAME2 = New System.Windows.Forms.TextBox()
        Me.txtD_MAILNAME1 = New System.Windows.Forms.TextBox()
        Me.txtD_MAILNAME2 = New System.Windows.Forms.TextBox()
        Me.txtD_PHONE11 = New System.Windows.Forms.TextBox()
        Me.txtD_PHONE12 = New System.Windows.Forms.TextBox()
        Me.txtD_PHONE21 = New System.Windows.Forms.TextBox()
        Me.txtD_PHONE22 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_DL1 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_DL2 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_DL_STATE1 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_DL_STATE2 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_DOB1 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_DOB2 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_NAME1 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_NAME2 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_SSN1 = New System.Windows.Forms.TextBox()
        Me.txtD_SPOUSE_SSN2 = New System.Windows.Forms.TextBox()
        Me.txtD_SSN1 = New System.Windows.Forms.TextBox()
        Me.txtD_SSN2 = New System.Windows.Forms.TextBox()
        Me.txtD_State1 = New System.Windows.Forms.TextBox()
        Me.txtD_State2 = New System.Windows.Forms.TextBox()
        Me.txtD_Zip1 = New System.Windows.Forms.TextBox()
        Me.txtD_Zip2 = New System.Windows.Forms.TextBox()
        Me.txtDate1 = New System.Windows.Forms.TextBox()
        Me.txtDate2 = New System.Windows.Forms.TextBox()
        Me.txtDate3 = New System.Windows.Forms.TextBox()
        Me.txtDate4 = New System.Windows.Forms.TextBox()
        Me.txtDate5 = New System.Windows.Forms.TextBox()
        Me.txtDateOwed = New System.Windows.Forms.TextBox()
        Me.txtDebtorAddress1 = New System.Windows.Forms.TextBox()
        Me.txtDebtorAddress2 = New System.Windows.Forms.TextBox()
        Me.txtDebtorAddress3 = New System.Windows.Forms.TextBox()
        Me.txtDebtorAddress4 = New System.Windows.Forms.TextBox()
        Me.txtDebtorRemarks1 = New System.Windows.Forms.TextBox()
        Me.txtDebtorRemarks2 = New System.Windows.Forms.TextBox()
        Me.txtDebtorSSN1 = New System.Windows.Forms.TextBox()
        Me.txtDebtorSSN2 = New System.Windows.Forms.TextBox()
        Me.txtDebtorSSN3 = New System.Windows.Forms.TextBox()
        Me.txtDebtorSSN4 = New System.Windows.Forms.TextBox()
        Me.txtDOB1 = New System.Windows.Forms.TextBox()
        Me.txtDueDate011 = New System.Windows.Forms.TextBox()
        Me.txtDueDate012 = New System.Windows.Forms.TextBox()
        Me.txtDueDate021 = New System.Windows.Forms.TextBox()
        Me.txtDueDate022 = New System.Windows.Forms.TextBox()
        Me.txtDueDate031 = New System.Windows.Forms.TextBox()
        Me.txtDueDate032 = New System.Windows.Forms.TextBox()
        Me.txtDueDate041 = New System.Windows.Forms.TextBox()
        Me.txtDueDate042 = New System.Windows.Forms.TextBox()
        Me.txtDueDate051 = New System.Windows.Forms.TextBox()
        Me.txtDueDate052 = New System.Windows.Forms.TextBox()
        Me.txtDueDate061 = New System.Windows.Forms.TextBox()
        Me.txtDueDate062 = New System.Windows.Forms.TextBox()
        Me.txtDueDate071 = New System.Windows.Forms.TextBox()
        Me.txtDueDate072 = New System.Windows.Forms.TextBox()
        Me.txtDueDate081 = New System.Windows.Forms.TextBox()
        Me.txtDueDate082 = New System.Windows.Forms.TextBox()
        Me.txtDueDate091 = New System.Windows.Forms.TextBox()
        Me.txtDueDate092 = New System.Windows.Forms.TextBox()
        Me.txtDueDate101 = New System.Windows.Forms.TextBox()
        Me.txtDueDate102 = New System.Windows.Forms.TextBox()
        Me.txtDueDate111 = New System.Windows.Forms.TextBox()
        Me.txtDueDate112 = New System.Windows.Forms.TextBox()
        Me.txtDueDate121 = New System.Windows.Forms.TextBox()
        Me.txtDueDate122 = New System.Windows.Forms.TextBox()
        Me.txtEADDRESS1 = New System.Windows.Forms.TextBox()
        Me.txtEADDRESS2 = New System.Windows.Forms.TextBox()
        Me.txtEContact_Name1 = New System.Windows.Forms.TextBox()
        Me.txtEContact_Name2 = New System.Windows.Forms.TextBox()
        Me.txtEDATE1 = New System.Windows.Forms.TextBox()
        Me.txtEDATE2 = New System.Windows.Forms.TextBox()
        Me.txtEmployID1 = New System.Windows.Forms.TextBox()
        Me.txtEmployID2 = New System.Windows.Forms.TextBox()
        Me.txtENAME1 = New System.Windows.Forms.TextBox()
        Me.txtENAME2 = New System.Windows.Forms.TextBox()
        Me.txtEndDate = New System.Windows.Forms.TextBox()
        Me.txtEPHONE1 = New System.Windows.Forms.TextBox()
        Me.txtEPHONE2 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate11 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate12 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate21 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate22 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate31 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate32 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate41 = New System.Windows.Forms.TextBox()
        Me.txtEResultsDate42 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate11 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate12 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate21 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate22 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate31 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate32 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate41 = New System.Windows.Forms.TextBox()
        Me.txtESearchDate42 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount1 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount10 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount11 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount12 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount13 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount14 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount15 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount16 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount17 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount18 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount2 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount3 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount4 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount5 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount6 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount7 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount8 = New System.Windows.Forms.TextBox()
        Me.txtExpenseAmount9 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate1 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate10 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate11 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate12 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate13 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate14 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate15 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate16 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate17 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate18 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate2 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate3 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate4 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate5 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate6 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate7 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate8 = New System.Windows.Forms.TextBox()
        Me.txtExpenseDate9 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo1 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo10 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo11 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo12 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo13 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo14 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo15 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo16 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo17 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo18 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo2 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo3 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo4 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo5 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo6 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo7 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo8 = New System.Windows.Forms.TextBox()
        Me.txtExpenseMemo9 = New System.Windows.Forms.TextBox()
        Me.txtFollowUp1 = New System.Windows.Forms.TextBox()
        Me.txtFollowUp2 = New System.Windows.Forms.TextBox()
        Me.txtGarnishDays = New System.Windows.Forms.TextBox()
        Me.txtGarnishee = New System.Windows.Forms.TextBox()
        Me.txtGarnisheeAddress1 = New System.Windows.Forms.TextBox()
        Me.txtGarnisheeAddress2 = New System.Windows.Forms.TextBox()
        Me.txtGarnisheeContact = New System.Windows.Forms.TextBox()
        Me.txtGarnisheeID = New System.Windows.Forms.TextBox()
        Me.txtGarnisheeName = New System.Windows.Forms.TextBox()
        Me.txtGarnisheePhone = New System.Windows.Forms.TextBox()
        Me.txtGarnishmentCounty = New System.Windows.Forms.TextBox()
        Me.txtGarnishmentDescription = New System.Windows.Forms.TextBox()
        Me.txtGarnishmentID = New System.Windows.Forms.TextBox()
        Me.txtGarnishmentNote = New System.Windows.Forms.TextBox()
        Me.txtGarnOther1 = New System.Windows.Forms.TextBox()
        Me.txtGarnOther2 = New System.Windows.Forms.TextBox()
        Me.txtGarnOther3 = New System.Windows.Forms.TextBox()
        Me.txtGarnOther4 = New System.Windows.Forms.TextBox()
        Me.txtGarnOther5 = New System.Windows.Forms.TextBox()
        Me.txtGarnOther6 = New System.Windows.Forms.TextBox()
        Me.txtGarnOther7 = New System.Windows.Forms.TextBox()
        Me.txtGarnOther8 = New System.Windows.Forms.TextBox()
        Me.txtIdNumber1 = New System.Windows.Forms.TextBox()
        Me.txtIDNumber1Letters = New System.Windows.Forms.TextBox()
        Me.txtIdNumber2 = New System.Windows.Forms.TextBox()
        Me.txtIDNumber2Letters = New System.Windows.Forms.TextBox()
        Me.txtIDNumberSolicit = New System.Windows.Forms.TextBox()
        Me.txtInterestDate = New System.Windows.Forms.TextBox()
        Me.txtJC_Fee = New System.Windows.Forms.TextBox()
        Me.txtJCAgreementName = New System.Windows.Forms.TextBox()
        Me.txtJDAgreementName = New System.Windows.Forms.TextBox()
        Me.txtJudgmentCreditor1ID = New System.Windows.Forms.TextBox()
        Me.txtJudgmentCreditor2ID = New System.Windows.Forms.TextBox()
        Me.txtLandlor1 = New System.Windows.Forms.TextBox()
        Me.txtLandlor2 = New System.Windows.Forms.TextBox()
        Me.txtLandlor_Date1 = New System.Windows.Forms.TextBox()
        Me.txtLandlor_Date2 = New System.Windows.Forms.TextBox()
        Me.txtLastDueDate1 = New System.Windows.Forms.TextBox()
        Me.txtLastDueDate2 = New System.Windows.Forms.TextBox()
        Me.txtLastWorked = New System.Windows.Forms.TextBox()
        Me.txtLetterName1 = New System.Windows.Forms.TextBox()
        Me.txtLetterReviewDate1 = New System.Windows.Forms.TextBox()
        Me.txtLetterReviewDate2 = New System.Windows.Forms.TextBox()
        Me.txtLetterSettle1 = New System.Windows.Forms.TextBox()
        Me.txtLetterSettle2 = New System.Windows.Forms.TextBox()
        Me.txtLetterSettlePer1 = New System.Windows.Forms.TextBox()
        Me.txtLetterSettlePer2 = New System.Windows.Forms.TextBox()
        Me.txtMaxPayC1 = New System.Windows.Forms.TextBox()
        Me.txtMaxPayC2 = New System.Windows.Forms.TextBox()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.txtMy_Fee = New System.Windows.Forms.TextBox()
        Me.txtNewNotes = New System.Windows.Forms.TextBox()
        Me.txtNewNotes1 = New System.Windows.Forms.TextBox()
        Me.txtNewNotes2 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount1 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount10 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount11 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount12 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount13 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount14 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount2 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount3 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount4 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount5 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount6 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount7 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount8 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseAmount9 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate1 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate10 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate11 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate12 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate13 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate14 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate2 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate3 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate4 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate5 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate6 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate7 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate8 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseDate9 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo1 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo10 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo11 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo12 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo13 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo14 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo2 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo3 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo4 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo5 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo6 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo7 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo8 = New System.Windows.Forms.TextBox()
        Me.txtNonExpenseMemo9 = New System.Windows.Forms.TextBox()
        Me.txtNotes1 = New System.Windows.Forms.TextBox()
        Me.txtNotes2 = New System.Windows.Forms.TextBox()
        Me.txtNoteToSelf = New System.Windows.Forms.TextBox()
        Me.txtNumberofDays = New System.Windows.Forms.TextBox()
        Me.txtNumberofDays1 = New System.Windows.Forms.TextBox()
        Me.txtNumberofDays2 = New System.Windows.Forms.TextBox()
        Me.txtOJCFees = New System.Windows.Forms.TextBox()
        Me.txtOJCFeesPerC1 = New System.Windows.Forms.TextBox()
        Me.txtOJCFeesPerC2 = New System.Windows.Forms.TextBox()
        Me.txtOriginalAccountStatus = New System.Windows.Forms.TextBox()
        Me.txtOTHER11 = New System.Windows.Forms.TextBox()
        Me.txtOTHER12 = New System.Windows.Forms.TextBox()
        Me.txtOTHER21 = New System.Windows.Forms.TextBox()
        Me.txtOTHER22 = New System.Windows.Forms.TextBox()
        Me.txtOTHER31 = New System.Windows.Forms.TextBox()
        Me.txtOTHER32 = New System.Windows.Forms.TextBox()
        Me.txtOTHER41 = New System.Windows.Forms.TextBox()
        Me.txtOTHER42 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate11 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate12 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate21 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate22 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate31 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate32 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate41 = New System.Windows.Forms.TextBox()
        Me.txtOtherDate42 = New System.Windows.Forms.TextBox()
        Me.txtPaidBy1 = New System.Windows.Forms.TextBox()
        Me.txtPaidBy2 = New System.Windows.Forms.TextBox()
        Me.txtPaidBy3 = New System.Windows.Forms.TextBox()
        Me.txtPaidBy4 = New System.Windows.Forms.TextBox()
        Me.txtPaidBy5 = New System.Windows.Forms.TextBox()
        Me.txtPayment1 = New System.Windows.Forms.TextBox()
        Me.txtPayment2 = New System.Windows.Forms.TextBox()
        Me.txtPayment3 = New System.Windows.Forms.TextBox()
        Me.txtPayment4 = New System.Windows.Forms.TextBox()
        Me.txtPayment5 = New System.Windows.Forms.TextBox()
        Me.txtPaymentAmount1 = New System.Windows.Forms.TextBox()
        Me.txtPaymentAmount2 = New System.Windows.Forms.TextBox()
        Me.txtPaymentStartDate = New System.Windows.Forms.TextBox()
        Me.txtPaymentStartDate1 = New System.Windows.Forms.TextBox()
        Me.txtPaymentStartDate2 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue011 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue012 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue021 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue022 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue031 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue032 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue041 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue042 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue051 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue052 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue061 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue062 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue071 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue072 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue081 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue082 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue091 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue092 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue101 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue102 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue111 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue112 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue121 = New System.Windows.Forms.TextBox()
        Me.txtPayrollDue122 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint011 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint012 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint021 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint022 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint031 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint032 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint041 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint042 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint051 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint052 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint061 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint062 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint071 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint072 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint081 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint082 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint091 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint092 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint101 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint102 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint111 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint112 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint121 = New System.Windows.Forms.TextBox()
        Me.txtPayrollPrint122 = New System.Windows.Forms.TextBox()
        Me.txtPhone1Date1 = New System.Windows.Forms.TextBox()
        Me.txtPhone1Date2 = New System.Windows.Forms.TextBox()
        Me.txtPhone2Date1 = New System.Windows.Forms.TextBox()
        Me.txtPhone2Date2 = New System.Windows.Forms.TextBox()
        Me.txtPreJudgmentInterest = New System.Windows.Forms.TextBox()
        Me.txtPrincipalPerC1 = New System.Windows.Forms.TextBox()
        Me.txtPrincipalPerC2 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount1 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount10 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount2 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount3 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount4 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount5 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount6 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount7 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount8 = New System.Windows.Forms.TextBox()
        Me.txtPTPAmount9 = New System.Windows.Forms.TextBox()
        Me.txtReasonForClose = New System.Windows.Forms.TextBox()
        Me.txtRebate1 = New System.Windows.Forms.TextBox()
        Me.txtRebate2 = New System.Windows.Forms.TextBox()
        Me.txtRebate3 = New System.Windows.Forms.TextBox()
        Me.txtRebate4 = New System.Windows.Forms.TextBox()
        Me.txtRebate5 = New System.Windows.Forms.TextBox()
        Me.txtRecoveryFees1 = New System.Windows.Forms.TextBox()
        Me.txtRecoveryFees2 = New System.Windows.Forms.TextBox()
        Me.txtRecoveryFees3 = New System.Windows.Forms.TextBox()
        Me.txtRecoveryFees4 = New System.Windows.Forms.TextBox()
        Me.txtRecoveryFees5 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate = New System.Windows.Forms.TextBox()
        Me.txtReviewDate1 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate10 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate2 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate3 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate4 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate5 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate6 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate7 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate8 = New System.Windows.Forms.TextBox()
        Me.txtReviewDate9 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription1 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription10 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription2 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription3 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription4 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription5 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription6 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription7 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription8 = New System.Windows.Forms.TextBox()
        Me.txtReviewDescription9 = New System.Windows.Forms.TextBox()
        Me.txtReviewInterest = New System.Windows.Forms.TextBox()
        Me.txtROUTINGNUMBER11 = New System.Windows.Forms.TextBox()
        Me.txtROUTINGNUMBER12 = New System.Windows.Forms.TextBox()
        Me.txtROUTINGNUMBER21 = New System.Windows.Forms.TextBox()
        Me.txtROUTINGNUMBER22 = New System.Windows.Forms.TextBox()
        Me.txtSatisfiedDate = New System.Windows.Forms.TextBox()
        Me.txtSavedCourtCosts = New System.Windows.Forms.TextBox()
        Me.txtSavedCreditorFees = New System.Windows.Forms.TextBox()
        Me.txtSavedInterest = New System.Windows.Forms.TextBox()
        Me.txtSavedPayments = New System.Windows.Forms.TextBox()
        Me.txtSavedRebates = New System.Windows.Forms.TextBox()
        Me.txtSavedRecoveryFees = New System.Windows.Forms.TextBox()
        Me.txtScore11 = New System.Windows.Forms.TextBox()
        Me.txtScore12 = New System.Windows.Forms.TextBox()
        Me.txtScore21 = New System.Windows.Forms.TextBox()
        Me.txtScore22 = New System.Windows.Forms.TextBox()
        Me.txtSearch02_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch02_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch03_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch03_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch04_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch04_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch05_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch05_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch06_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch06_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch07_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch07_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch08_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch08_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch09_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch09_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch10_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch10_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch11_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch11_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch12_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch12_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch13_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch13_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch14_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch14_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSearch15_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSearch15_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSettlement = New System.Windows.Forms.TextBox()
        Me.txtSkiptrace_Date1 = New System.Windows.Forms.TextBox()
        Me.txtSkiptrace_Date2 = New System.Windows.Forms.TextBox()
        Me.txtSOL = New System.Windows.Forms.TextBox()
        Me.txtSOLDate = New System.Windows.Forms.TextBox()
        Me.txtSOLStartDate = New System.Windows.Forms.TextBox()
        Me.txtStartDate = New System.Windows.Forms.TextBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.txtSubPrimeDate11 = New System.Windows.Forms.TextBox()
        Me.txtSubPrimeDate12 = New System.Windows.Forms.TextBox()
        Me.txtSubPrimeDate21 = New System.Windows.Forms.TextBox()
        Me.txtSubPrimeDate22 = New System.Windows.Forms.TextBox()
        Me.txtSubSearchDate11 = New System.Windows.Forms.TextBox()
        Me.txtSubSearchDate12 = New System.Windows.Forms.TextBox()
        Me.txtSubSearchDate21 = New System.Windows.Forms.TextBox()
        Me.txtSubSearchDate22 = New System.Windows.Forms.TextBox()
        Me.txtTempDate1 = New System.Windows.Forms.TextBox()
        Me.txtTempDate2 = New System.Windows.Forms.TextBox()
        Me.txtTempDate3 = New System.Windows.Forms.TextBox()
        Me.txtTempDate4 = New System.Windows.Forms.TextBox()
        Me.txtTempDate5 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate011 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate012 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate02 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate021 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate022 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate03 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate031 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate032 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate04 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate041 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate042 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate05 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate051 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate052 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate06 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate061 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate062 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate07 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate071 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate072 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate08 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate081 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate082 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate09 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate091 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate092 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate10 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate101 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate102 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate11 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate111 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate112 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate121 = New System.Windows.Forms.TextBox()
        Me.txtToPrintDate122 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined1 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined10 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined11 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined12 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined13 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined14 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined15 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined16 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined17 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined18 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined19 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined2 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined20 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined21 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined22 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined23 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined24 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined25 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined26 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined27 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined28 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined29 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined3 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined30 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined4 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined5 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined6 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined7 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined8 = New System.Windows.Forms.TextBox()
        Me.txtUserDefined9 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD11 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD110 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD12 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD13 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD14 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD15 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD16 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD17 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD18 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD19 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD21 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD210 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD22 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD23 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD24 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD25 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD26 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD27 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD28 = New System.Windows.Forms.TextBox()
        Me.txtUserDefinedD29 = New System.Windows.Forms.TextBox()
        Me.txtWorkDate = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerInternet = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUser = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.reportDocument1 = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.TabJudgment.SuspendLayout()
        Me.TabCreditor.SuspendLayout()
        Me.TabDebtorList.SuspendLayout()
        Me.TabDebtor1.SuspendLayout()
        Me.TabDebtor2.SuspendLayout()
        Me.TabPayments.SuspendLayout()
        Me.TabCurrentGarnishments.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabDebtorExams.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TabSolicitationLetters.SuspendLayout()
        Me.tabSearches.SuspendLayout()
        Me.TabSearches2.SuspendLayout()
        Me.TabStyle.SuspendLayout()
        Me.Panel99.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabMemo.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabExpenses.SuspendLayout()
        Me.pnlD1.SuspendLayout()
        Me.PnlD2.SuspendLayout()
        Me.TabUserDefined.SuspendLayout()
        Me.pnlYourPercent.SuspendLayout()
        Me.TabImportantInfo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tbcMain.SuspendLayout()
        Me.tbcControl4.SuspendLayout()
        Me.tbcControl3.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.tbcControl1.SuspendLayout()
        Me.tbcControl2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelLetter1.SuspendLayout()
        Me.PanelLetter2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlYourPercent
        '
        Me.pnlYourPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlYourPercent.Controls.Add(Me.lblYourPercent)
        Me.pnlYourPercent.Controls.Add(Me.lblYourPercent1)
        Me.pnlYourPercent.Location = New System.Drawing.Point(1010, 2)
        Me.pnlYourPercent.Name = "pnlYourPercent"
        Me.pnlYourPercent.Size = New System.Drawing.Size(250, 56)
        Me.pnlYourPercent.TabIndex = 0
        Me.pnlYourPercent.Visible = False
        '
        'lblYourPercent
        '
        Me.lblYourPercent.Location = New System.Drawing.Point(6, 6)
        Me.lblYourPercent.Name = "lblYourPercent"
        Me.lblYourPercent.Size = New System.Drawing.Size(236, 20)
        Me.lblYourPercent.TabIndex = 0
        '
        'lblYourPercent1
        '
        Me.lblYourPercent1.Location = New System.Drawing.Point(6, 30)
        Me.lblYourPercent1.Name = "lblYourPercent1"
        Me.lblYourPercent1.Size = New System.Drawing.Size(236, 20)
        Me.lblYourPercent1.TabIndex = 1
        Me.lblYourPercent1.Text = "Your Percent 1"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Location = New System.Drawing.Point(440, 420)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(390, 70)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 6)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(360, 20)
        Me.ProgressBar1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(440, 420)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(390, 70)
        Me.Panel4.TabIndex = 2
        Me.Panel4.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Opening the document ..."
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.lbl604)
        Me.Panel8.Controls.Add(Me.ProgressBar3)
        Me.Panel8.Location = New System.Drawing.Point(440, 420)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(390, 70)
        Me.Panel8.TabIndex = 3
        Me.Panel8.Visible = False
        '
        'lbl604
        '
        Me.lbl604.Location = New System.Drawing.Point(6, 6)
        Me.lbl604.Name = "lbl604"
        Me.lbl604.Size = New System.Drawing.Size(60, 20)
        Me.lbl604.TabIndex = 0
        Me.lbl604.Text = "604"
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(6, 30)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(360, 20)
        Me.ProgressBar3.TabIndex = 1
        '
        'lblHeader
        '
        Me.lblHeader.Location = New System.Drawing.Point(8, 6)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(190, 20)
        Me.lblHeader.TabIndex = 4
        '
        'lblAccountTypeHeader
        '
        Me.lblAccountTypeHeader.Location = New System.Drawing.Point(204, 6)
        Me.lblAccountTypeHeader.Name = "lblAccountTypeHeader"
        Me.lblAccountTypeHeader.Size = New System.Drawing.Size(130, 20)
        Me.lblAccountTypeHeader.TabIndex = 5
        Me.lblAccountTypeHeader.Text = "Account Type Header"
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountNumber.Location = New System.Drawing.Point(340, 6)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(130, 20)
        Me.lblAccountNumber.TabIndex = 6
        '
        'lblAccountNumber1
        '
        Me.lblAccountNumber1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountNumber1.Location = New System.Drawing.Point(476, 6)
        Me.lblAccountNumber1.Name = "lblAccountNumber1"
        Me.lblAccountNumber1.Size = New System.Drawing.Size(130, 20)
        Me.lblAccountNumber1.TabIndex = 7
        '
        'lblCurrentBalance
        '
        Me.lblCurrentBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentBalance.Location = New System.Drawing.Point(612, 6)
        Me.lblCurrentBalance.Name = "lblCurrentBalance"
        Me.lblCurrentBalance.Size = New System.Drawing.Size(130, 20)
        Me.lblCurrentBalance.TabIndex = 8
        '
        'lblDebtorCount
        '
        Me.lblDebtorCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDebtorCount.Location = New System.Drawing.Point(748, 6)
        Me.lblDebtorCount.Name = "lblDebtorCount"
        Me.lblDebtorCount.Size = New System.Drawing.Size(130, 20)
        Me.lblDebtorCount.TabIndex = 9
        '
        'lblAdmin
        '
        Me.lblAdmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdmin.Location = New System.Drawing.Point(884, 6)
        Me.lblAdmin.Name = "lblAdmin"
        Me.lblAdmin.Size = New System.Drawing.Size(130, 20)
        Me.lblAdmin.TabIndex = 10
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(8, 30)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(94, 30)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Location = New System.Drawing.Point(180, 30)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(80, 24)
        Me.cmdPrevious.TabIndex = 13
        Me.cmdPrevious.Text = "Previous"
        Me.cmdPrevious.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(266, 30)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 24)
        Me.cmdNext.TabIndex = 14
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'chkSaveOnNext
        '
        Me.chkSaveOnNext.Location = New System.Drawing.Point(352, 30)
        Me.chkSaveOnNext.Name = "chkSaveOnNext"
        Me.chkSaveOnNext.Size = New System.Drawing.Size(114, 24)
        Me.chkSaveOnNext.TabIndex = 15
        Me.chkSaveOnNext.Text = "Save On Next"
        Me.chkSaveOnNext.UseVisualStyleBackColor = True
        '
        'cmdRequestClose
        '
        Me.cmdRequestClose.Location = New System.Drawing.Point(472, 30)
        Me.cmdRequestClose.Name = "cmdRequestClose"
        Me.cmdRequestClose.Size = New System.Drawing.Size(113, 24)
        Me.cmdRequestClose.TabIndex = 16
        Me.cmdRequestClose.Text = "Request Close"
        Me.cmdRequestClose.UseVisualStyleBackColor = True
        '
        'cmdViewNotes
        '
        Me.cmdViewNotes.Location = New System.Drawing.Point(591, 30)
        Me.cmdViewNotes.Name = "cmdViewNotes"
        Me.cmdViewNotes.Size = New System.Drawing.Size(92, 24)
        Me.cmdViewNotes.TabIndex = 17
        Me.cmdViewNotes.Text = "View Notes"
        Me.cmdViewNotes.UseVisualStyleBackColor = True
        '
        'cmdSpellCheck
        '
        Me.cmdSpellCheck.Location = New System.Drawing.Point(689, 30)
        Me.cmdSpellCheck.Name = "cmdSpellCheck"
        Me.cmdSpellCheck.Size = New System.Drawing.Size(99, 24)
        Me.cmdSpellCheck.TabIndex = 18
        Me.cmdSpellCheck.Text = "Spell Check"
        Me.cmdSpellCheck.UseVisualStyleBackColor = True
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Location = New System.Drawing.Point(794, 30)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(80, 24)
        Me.cmdSubmit.TabIndex = 19
        Me.cmdSubmit.Text = "Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'cmdDeleteAccount
        '
        Me.cmdDeleteAccount.Location = New System.Drawing.Point(880, 30)
        Me.cmdDeleteAccount.Name = "cmdDeleteAccount"
        Me.cmdDeleteAccount.Size = New System.Drawing.Size(120, 24)
        Me.cmdDeleteAccount.TabIndex = 20
        Me.cmdDeleteAccount.Text = "Delete Account"
        Me.cmdDeleteAccount.UseVisualStyleBackColor = True
        Me.cmdDeleteAccount.Visible = False
        '
        'cmdPopRestore
        '
        Me.cmdPopRestore.Location = New System.Drawing.Point(1006, 30)
        Me.cmdPopRestore.Name = "cmdPopRestore"
        Me.cmdPopRestore.Size = New System.Drawing.Size(99, 24)
        Me.cmdPopRestore.TabIndex = 21
        Me.cmdPopRestore.Text = "Pop Restore"
        Me.cmdPopRestore.UseVisualStyleBackColor = True
        Me.cmdPopRestore.Visible = False
        '
        'lblRestore
        '
        Me.lblRestore.Location = New System.Drawing.Point(1111, 30)
        Me.lblRestore.Name = "lblRestore"
        Me.lblRestore.Size = New System.Drawing.Size(60, 24)
        Me.lblRestore.TabIndex = 22
        Me.lblRestore.Text = "Restore"
        Me.lblRestore.Visible = False
        '
        'lblDebtor1Warn
        '
        Me.lblDebtor1Warn.Location = New System.Drawing.Point(1177, 30)
        Me.lblDebtor1Warn.Name = "lblDebtor1Warn"
        Me.lblDebtor1Warn.Size = New System.Drawing.Size(101, 24)
        Me.lblDebtor1Warn.TabIndex = 23
        Me.lblDebtor1Warn.Text = "Debtor 1 Warn"
        Me.lblDebtor1Warn.Visible = False
        '
        'tbcMain
        '
        Me.tbcMain.Controls.Add(Me.TabJudgment)
        Me.tbcMain.Controls.Add(Me.TabDebtor1)
        Me.tbcMain.Controls.Add(Me.TabDebtor2)
        Me.tbcMain.Controls.Add(Me.TabCreditor)
        Me.tbcMain.Controls.Add(Me.TabDebtorList)
        Me.tbcMain.Controls.Add(Me.TabPayments)
        Me.tbcMain.Controls.Add(Me.TabExpenses)
        Me.tbcMain.Controls.Add(Me.TabUserDefined)
        Me.tbcMain.Controls.Add(Me.TabMemo)
        Me.tbcMain.Location = New System.Drawing.Point(4, 60)
        Me.tbcMain.Name = "tbcMain"
        Me.tbcMain.Size = New System.Drawing.Size(1264, 926)
        Me.tbcMain.TabIndex = 24
        '
        'TabJudgment
        '
        Me.TabJudgment.AutoScroll = True
        Me.TabJudgment.Controls.Add(Me.txtSOL)
        Me.TabJudgment.Controls.Add(Me.txtSOLDate)
        Me.TabJudgment.Controls.Add(Me.txtSOLStartDate)
        Me.TabJudgment.Controls.Add(Me.txtAgreementSent)
        Me.TabJudgment.Controls.Add(Me.txtAgreementReceived)
        Me.TabJudgment.Controls.Add(Me.txtAgreementExpires)
        Me.TabJudgment.Controls.Add(Me.Label78)
        Me.TabJudgment.Controls.Add(Me.Label79)
        Me.TabJudgment.Controls.Add(Me.txtAttorney)
        Me.TabJudgment.Controls.Add(Me.txtAttorneyAddress)
        Me.TabJudgment.Controls.Add(Me.txtAttorneyPhone)
        Me.TabJudgment.Controls.Add(Me.txtCounty)
        Me.TabJudgment.Controls.Add(Me.txtCountyPrefix)
        Me.TabJudgment.Controls.Add(Me.txtCountyPostfix)
        Me.TabJudgment.Controls.Add(Me.Label80)
        Me.TabJudgment.Controls.Add(Me.Label81)
        Me.TabJudgment.Controls.Add(Me.txtAwardDate)
        Me.TabJudgment.Controls.Add(Me.DateTimePicker13)
        Me.TabJudgment.Controls.Add(Me.txtInterestDate)
        Me.TabJudgment.Controls.Add(Me.DateTimePicker14)
        Me.TabJudgment.Controls.Add(Me.txtJCAgreementName)
        Me.TabJudgment.Controls.Add(Me.txtJDAgreementName)
        Me.TabJudgment.Controls.Add(Me.Label82)
        Me.TabJudgment.Controls.Add(Me.Label83)
        Me.TabJudgment.Controls.Add(Me.Label84)
        Me.TabJudgment.Controls.Add(Me.txtJC_Fee)
        Me.TabJudgment.Controls.Add(Me.txtMy_Fee)
        Me.TabJudgment.Controls.Add(Me.txtSatisfiedDate)
        Me.TabJudgment.Controls.Add(Me.txtClosedDate)
        Me.TabJudgment.Controls.Add(Me.txtWorkDate)
        Me.TabJudgment.Controls.Add(Me.txtLastWorked)
        Me.TabJudgment.Controls.Add(Me.Label85)
        Me.TabJudgment.Controls.Add(Me.Label86)
        Me.TabJudgment.Controls.Add(Me.Label99)
        Me.TabJudgment.Controls.Add(Me.cboAccountStatus)
        Me.TabJudgment.Controls.Add(Me.cboAccountStatus1)
        Me.TabJudgment.Controls.Add(Me.cboCollectionType)
        Me.TabJudgment.Controls.Add(Me.cboCounty)
        Me.TabJudgment.Controls.Add(Me.Label100)
        Me.TabJudgment.Controls.Add(Me.Label101)
        Me.TabJudgment.Controls.Add(Me.Label104)
        Me.TabJudgment.Controls.Add(Me.Label105)
        Me.TabJudgment.Controls.Add(Me.cboCourt)
        Me.TabJudgment.Controls.Add(Me.cboDebtPool)
        Me.TabJudgment.Controls.Add(Me.cboDef1Address)
        Me.TabJudgment.Controls.Add(Me.cboDef2Address)
        Me.TabJudgment.Controls.Add(Me.cboDef3Address)
        Me.TabJudgment.Controls.Add(Me.Label106)
        Me.TabJudgment.Controls.Add(Me.Label107)
        Me.TabJudgment.Controls.Add(Me.Label108)
        Me.TabJudgment.Controls.Add(Me.Label109)
        Me.TabJudgment.Controls.Add(Me.Label110)
        Me.TabJudgment.Controls.Add(Me.cboDNameLine1)
        Me.TabJudgment.Controls.Add(Me.cboDNameLine2)
        Me.TabJudgment.Controls.Add(Me.cboDNameLine3)
        Me.TabJudgment.Controls.Add(Me.cboJudgeType)
        Me.TabJudgment.Controls.Add(Me.cboPlain1Address)
        Me.TabJudgment.Controls.Add(Me.Label111)
        Me.TabJudgment.Controls.Add(Me.Label112)
        Me.TabJudgment.Controls.Add(Me.Label113)
        Me.TabJudgment.Controls.Add(Me.cboPlain2Address)
        Me.TabJudgment.Controls.Add(Me.cboPlain3Address)
        Me.TabJudgment.Controls.Add(Me.cboPNameLine1)
        Me.TabJudgment.Controls.Add(Me.cboPNameLine2)
        Me.TabJudgment.Controls.Add(Me.cboPNameLine3)
        Me.TabJudgment.Controls.Add(Me.Label114)
        Me.TabJudgment.Controls.Add(Me.Label115)
        Me.TabJudgment.Controls.Add(Me.Label116)
        Me.TabJudgment.Controls.Add(Me.cboStateName)
        Me.TabJudgment.Controls.Add(Me.lblDebtPool)
        Me.TabJudgment.Controls.Add(Me.lblSettle)
        Me.TabJudgment.Controls.Add(Me.lblWhoAssigned)
        Me.TabJudgment.Controls.Add(Me.lstWhoAssigned)
        Me.TabJudgment.Controls.Add(Me.txtAccountType)
        Me.TabJudgment.Controls.Add(Me.Label117)
        Me.TabJudgment.Controls.Add(Me.Label118)
        Me.TabJudgment.Controls.Add(Me.Label119)
        Me.TabJudgment.Controls.Add(Me.Label120)
        Me.TabJudgment.Controls.Add(Me.Label121)
        Me.TabJudgment.Controls.Add(Me.Label122)
        Me.TabJudgment.Controls.Add(Me.txtAccountValue)
        Me.TabJudgment.Controls.Add(Me.txtAmount)
        Me.TabJudgment.Controls.Add(Me.txtAPR)
        Me.TabJudgment.Controls.Add(Me.txtAttorneyFees)
        Me.TabJudgment.Controls.Add(Me.txtCaseNumber)
        Me.TabJudgment.Controls.Add(Me.txtCaseNumberLetters)
        Me.TabJudgment.Controls.Add(Me.Label123)
        Me.TabJudgment.Controls.Add(Me.Label124)
        Me.TabJudgment.Controls.Add(Me.Label125)
        Me.TabJudgment.Controls.Add(Me.Label126)
        Me.TabJudgment.Controls.Add(Me.Label127)
        Me.TabJudgment.Controls.Add(Me.Label128)
        Me.TabJudgment.Controls.Add(Me.txtCourtAddress)
        Me.TabJudgment.Controls.Add(Me.txtCourtCost)
        Me.TabJudgment.Controls.Add(Me.txtCourtOrderedPayment)
        Me.TabJudgment.Controls.Add(Me.txtCreditorFees)
        Me.TabJudgment.Controls.Add(Me.txtCurrentDate)
        Me.TabJudgment.Controls.Add(Me.Label129)
        Me.TabJudgment.Controls.Add(Me.Label130)
        Me.TabJudgment.Controls.Add(Me.Label131)
        Me.TabJudgment.Controls.Add(Me.Label132)
        Me.TabJudgment.Controls.Add(Me.Label133)
        Me.TabJudgment.Controls.Add(Me.txtDateOwed)
        Me.TabJudgment.Controls.Add(Me.txtOJCFees)
        Me.TabJudgment.Controls.Add(Me.txtOriginalAccountStatus)
        Me.TabJudgment.Controls.Add(Me.txtPreJudgmentInterest)
        Me.TabJudgment.Controls.Add(Me.txtReasonForClose)
        Me.TabJudgment.Controls.Add(Me.Label134)
        Me.TabJudgment.Controls.Add(Me.Label135)
        Me.TabJudgment.Controls.Add(Me.Label136)
        Me.TabJudgment.Controls.Add(Me.Label137)
        Me.TabJudgment.Controls.Add(Me.Label138)
        Me.TabJudgment.Controls.Add(Me.txtReviewDate)
        Me.TabJudgment.Controls.Add(Me.txtReviewInterest)
        Me.TabJudgment.Controls.Add(Me.txtSettlement)
        Me.TabJudgment.Controls.Add(Me.txtState)
        Me.TabJudgment.Controls.Add(Me.chkActiveExecution)
        Me.TabJudgment.Controls.Add(Me.chkActivePayments)
        Me.TabJudgment.Controls.Add(Me.chkCollectionFee)
        Me.TabJudgment.Controls.Add(Me.Label139)
        Me.TabJudgment.Controls.Add(Me.Label140)
        Me.TabJudgment.Controls.Add(Me.Label141)
        Me.TabJudgment.Controls.Add(Me.Label142)
        Me.TabJudgment.Controls.Add(Me.cmdCourtsSheriffs)
        Me.TabJudgment.Controls.Add(Me.cmdLockUnlock)
        Me.TabJudgment.Controls.Add(Me.cmdOtherAddresses)
        Me.TabJudgment.Controls.Add(Me.chkCompoundAPR)
        Me.TabJudgment.Controls.Add(Me.chkCourtCostInterest)
        Me.TabJudgment.Controls.Add(Me.chkMarked)
        Me.TabJudgment.Controls.Add(Me.GroupBox1)
        Me.TabJudgment.Controls.Add(Me.TabControl5)
        Me.TabJudgment.Controls.Add(Me.Label151)
        Me.TabJudgment.Controls.Add(Me.txtAccountType1)
        Me.TabJudgment.Controls.Add(Me.txtAccountType2)
        Me.TabJudgment.Controls.Add(Me.txtAccountType3)
        Me.TabJudgment.Controls.Add(Me.txtAccountType4)
        Me.TabJudgment.Controls.Add(Me.txtAccountType5)
        Me.TabJudgment.Name = "TabJudgment"
        Me.TabJudgment.Padding = New System.Windows.Forms.Padding(3)
        Me.TabJudgment.TabIndex = 0
        Me.TabJudgment.Text = "Judgment"
        Me.TabJudgment.UseVisualStyleBackColor = True
        '
        'txtSOL
        '
        Me.txtSOL.Location = New System.Drawing.Point(128, 6)
        Me.txtSOL.Name = "txtSOL"
        Me.txtSOL.Size = New System.Drawing.Size(95, 20)
        Me.txtSOL.TabIndex = 0
        '
        'txtSOLDate
        '
        Me.txtSOLDate.Location = New System.Drawing.Point(227, 6)
        Me.txtSOLDate.Name = "txtSOLDate"
        Me.txtSOLDate.Size = New System.Drawing.Size(76, 20)
        Me.txtSOLDate.TabIndex = 1
        '
        'txtSOLStartDate
        '
        Me.txtSOLStartDate.Location = New System.Drawing.Point(307, 6)
        Me.txtSOLStartDate.Name = "txtSOLStartDate"
        Me.txtSOLStartDate.Size = New System.Drawing.Size(76, 20)
        Me.txtSOLStartDate.TabIndex = 2
        '
        'txtAgreementSent
        '
        Me.txtAgreementSent.Location = New System.Drawing.Point(563, 6)
        Me.txtAgreementSent.Name = "txtAgreementSent"
        Me.txtAgreementSent.Size = New System.Drawing.Size(95, 20)
        Me.txtAgreementSent.TabIndex = 3
        '
        'txtAgreementReceived
        '
        Me.txtAgreementReceived.Location = New System.Drawing.Point(662, 6)
        Me.txtAgreementReceived.Name = "txtAgreementReceived"
        Me.txtAgreementReceived.Size = New System.Drawing.Size(95, 20)
        Me.txtAgreementReceived.TabIndex = 4
        '
        'txtAgreementExpires
        '
        Me.txtAgreementExpires.Location = New System.Drawing.Point(761, 6)
        Me.txtAgreementExpires.Name = "txtAgreementExpires"
        Me.txtAgreementExpires.Size = New System.Drawing.Size(95, 20)
        Me.txtAgreementExpires.TabIndex = 5
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(6, 9)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 18)
        Me.Label78.TabIndex = 6
        Me.Label78.Text = "SOL, date, start"
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(393, 9)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(168, 18)
        Me.Label79.TabIndex = 7
        Me.Label79.Text = "Agreement sent, received, expires"
        '
        'txtAttorney
        '
        Me.txtAttorney.Location = New System.Drawing.Point(176, 30)
        Me.txtAttorney.Name = "txtAttorney"
        Me.txtAttorney.Size = New System.Drawing.Size(95, 20)
        Me.txtAttorney.TabIndex = 8
        '
        'txtAttorneyAddress
        '
        Me.txtAttorneyAddress.Location = New System.Drawing.Point(275, 30)
        Me.txtAttorneyAddress.Name = "txtAttorneyAddress"
        Me.txtAttorneyAddress.Size = New System.Drawing.Size(160, 20)
        Me.txtAttorneyAddress.TabIndex = 9
        '
        'txtAttorneyPhone
        '
        Me.txtAttorneyPhone.Location = New System.Drawing.Point(439, 30)
        Me.txtAttorneyPhone.Name = "txtAttorneyPhone"
        Me.txtAttorneyPhone.Size = New System.Drawing.Size(95, 20)
        Me.txtAttorneyPhone.TabIndex = 10
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(714, 30)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(95, 20)
        Me.txtCounty.TabIndex = 11
        '
        'txtCountyPrefix
        '
        Me.txtCountyPrefix.Location = New System.Drawing.Point(813, 30)
        Me.txtCountyPrefix.Name = "txtCountyPrefix"
        Me.txtCountyPrefix.Size = New System.Drawing.Size(95, 20)
        Me.txtCountyPrefix.TabIndex = 12
        '
        'txtCountyPostfix
        '
        Me.txtCountyPostfix.Location = New System.Drawing.Point(912, 30)
        Me.txtCountyPostfix.Name = "txtCountyPostfix"
        Me.txtCountyPostfix.Size = New System.Drawing.Size(95, 20)
        Me.txtCountyPostfix.TabIndex = 13
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(6, 33)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(168, 18)
        Me.Label80.TabIndex = 14
        Me.Label80.Text = "Attorney, address, phone"
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(544, 33)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(168, 18)
        Me.Label81.TabIndex = 15
        Me.Label81.Text = "County, prefix, postfix"
        '
        'txtAwardDate
        '
        Me.txtAwardDate.Location = New System.Drawing.Point(86, 54)
        Me.txtAwardDate.Name = "txtAwardDate"
        Me.txtAwardDate.Size = New System.Drawing.Size(76, 20)
        Me.txtAwardDate.TabIndex = 16
        '
        'DateTimePicker13
        '
        Me.DateTimePicker13.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker13.Location = New System.Drawing.Point(166, 54)
        Me.DateTimePicker13.Name = "DateTimePicker13"
        Me.DateTimePicker13.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker13.TabIndex = 17
        '
        'txtInterestDate
        '
        Me.txtInterestDate.Location = New System.Drawing.Point(377, 54)
        Me.txtInterestDate.Name = "txtInterestDate"
        Me.txtInterestDate.Size = New System.Drawing.Size(76, 20)
        Me.txtInterestDate.TabIndex = 18
        '
        'DateTimePicker14
        '
        Me.DateTimePicker14.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker14.Location = New System.Drawing.Point(457, 54)
        Me.DateTimePicker14.Name = "DateTimePicker14"
        Me.DateTimePicker14.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker14.TabIndex = 19
        '
        'txtJCAgreementName
        '
        Me.txtJCAgreementName.Location = New System.Drawing.Point(696, 54)
        Me.txtJCAgreementName.Name = "txtJCAgreementName"
        Me.txtJCAgreementName.Size = New System.Drawing.Size(160, 20)
        Me.txtJCAgreementName.TabIndex = 20
        '
        'txtJDAgreementName
        '
        Me.txtJDAgreementName.Location = New System.Drawing.Point(860, 54)
        Me.txtJDAgreementName.Name = "txtJDAgreementName"
        Me.txtJDAgreementName.Size = New System.Drawing.Size(160, 20)
        Me.txtJDAgreementName.TabIndex = 21
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(6, 57)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(78, 18)
        Me.Label82.TabIndex = 22
        Me.Label82.Text = "Award date"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(276, 57)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(99, 18)
        Me.Label83.TabIndex = 23
        Me.Label83.Text = "Interest date"
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(567, 57)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(127, 18)
        Me.Label84.TabIndex = 24
        Me.Label84.Text = "JC / JD agreement"
        '
        'txtJC_Fee
        '
        Me.txtJC_Fee.Location = New System.Drawing.Point(114, 78)
        Me.txtJC_Fee.Name = "txtJC_Fee"
        Me.txtJC_Fee.Size = New System.Drawing.Size(95, 20)
        Me.txtJC_Fee.TabIndex = 25
        '
        'txtMy_Fee
        '
        Me.txtMy_Fee.Location = New System.Drawing.Point(213, 78)
        Me.txtMy_Fee.Name = "txtMy_Fee"
        Me.txtMy_Fee.Size = New System.Drawing.Size(95, 20)
        Me.txtMy_Fee.TabIndex = 26
        '
        'txtSatisfiedDate
        '
        Me.txtSatisfiedDate.Location = New System.Drawing.Point(482, 78)
        Me.txtSatisfiedDate.Name = "txtSatisfiedDate"
        Me.txtSatisfiedDate.Size = New System.Drawing.Size(76, 20)
        Me.txtSatisfiedDate.TabIndex = 27
        '
        'txtClosedDate
        '
        Me.txtClosedDate.Location = New System.Drawing.Point(562, 78)
        Me.txtClosedDate.Name = "txtClosedDate"
        Me.txtClosedDate.Size = New System.Drawing.Size(76, 20)
        Me.txtClosedDate.TabIndex = 28
        '
        'txtWorkDate
        '
        Me.txtWorkDate.Location = New System.Drawing.Point(812, 78)
        Me.txtWorkDate.Name = "txtWorkDate"
        Me.txtWorkDate.Size = New System.Drawing.Size(76, 20)
        Me.txtWorkDate.TabIndex = 29
        '
        'txtLastWorked
        '
        Me.txtLastWorked.Location = New System.Drawing.Point(892, 78)
        Me.txtLastWorked.Name = "txtLastWorked"
        Me.txtLastWorked.Size = New System.Drawing.Size(95, 20)
        Me.txtLastWorked.TabIndex = 30
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(6, 81)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(106, 18)
        Me.Label85.TabIndex = 31
        Me.Label85.Text = "JC fee, my fee"
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(318, 81)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(162, 18)
        Me.Label86.TabIndex = 32
        Me.Label86.Text = "Satisfied, closed date"
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(648, 81)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(162, 18)
        Me.Label99.TabIndex = 33
        Me.Label99.Text = "Work date, last worked"
        '
        'cboAccountStatus
        '
        Me.cboAccountStatus.Location = New System.Drawing.Point(114, 102)
        Me.cboAccountStatus.Name = "cboAccountStatus"
        Me.cboAccountStatus.Size = New System.Drawing.Size(150, 20)
        Me.cboAccountStatus.TabIndex = 34
        '
        'cboAccountStatus1
        '
        Me.cboAccountStatus1.Location = New System.Drawing.Point(396, 102)
        Me.cboAccountStatus1.Name = "cboAccountStatus1"
        Me.cboAccountStatus1.Size = New System.Drawing.Size(150, 20)
        Me.cboAccountStatus1.TabIndex = 35
        '
        'cboCollectionType
        '
        Me.cboCollectionType.Enabled = False
        Me.cboCollectionType.Location = New System.Drawing.Point(671, 102)
        Me.cboCollectionType.Name = "cboCollectionType"
        Me.cboCollectionType.Size = New System.Drawing.Size(150, 20)
        Me.cboCollectionType.TabIndex = 36
        '
        'cboCounty
        '
        Me.cboCounty.Location = New System.Drawing.Point(883, 102)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(150, 20)
        Me.cboCounty.TabIndex = 37
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(6, 105)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(106, 18)
        Me.Label100.TabIndex = 38
        Me.Label100.Text = "Account Status"
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(274, 105)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(120, 18)
        Me.Label101.TabIndex = 39
        Me.Label101.Text = "Account Status 1"
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(556, 105)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(113, 18)
        Me.Label104.TabIndex = 40
        Me.Label104.Text = "Collection Type"
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(831, 105)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(50, 18)
        Me.Label105.TabIndex = 41
        Me.Label105.Text = "County"
        '
        'cboCourt
        '
        Me.cboCourt.Location = New System.Drawing.Point(51, 126)
        Me.cboCourt.Name = "cboCourt"
        Me.cboCourt.Size = New System.Drawing.Size(150, 20)
        Me.cboCourt.TabIndex = 42
        '
        'cboDebtPool
        '
        Me.cboDebtPool.Location = New System.Drawing.Point(284, 126)
        Me.cboDebtPool.Name = "cboDebtPool"
        Me.cboDebtPool.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtPool.TabIndex = 43
        '
        'cboDef1Address
        '
        Me.cboDef1Address.Location = New System.Drawing.Point(545, 126)
        Me.cboDef1Address.Name = "cboDef1Address"
        Me.cboDef1Address.Size = New System.Drawing.Size(150, 20)
        Me.cboDef1Address.TabIndex = 44
        '
        'cboDef2Address
        '
        Me.cboDef2Address.Location = New System.Drawing.Point(806, 126)
        Me.cboDef2Address.Name = "cboDef2Address"
        Me.cboDef2Address.Size = New System.Drawing.Size(150, 20)
        Me.cboDef2Address.TabIndex = 45
        '
        'cboDef3Address
        '
        Me.cboDef3Address.Location = New System.Drawing.Point(1067, 126)
        Me.cboDef3Address.Name = "cboDef3Address"
        Me.cboDef3Address.Size = New System.Drawing.Size(150, 20)
        Me.cboDef3Address.TabIndex = 46
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(6, 129)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(43, 18)
        Me.Label106.TabIndex = 47
        Me.Label106.Text = "Court"
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(211, 129)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(71, 18)
        Me.Label107.TabIndex = 48
        Me.Label107.Text = "Debt Pool"
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(444, 129)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(99, 18)
        Me.Label108.TabIndex = 49
        Me.Label108.Text = "Def 1 Address"
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(705, 129)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(99, 18)
        Me.Label109.TabIndex = 50
        Me.Label109.Text = "Def 2 Address"
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(966, 129)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(99, 18)
        Me.Label110.TabIndex = 51
        Me.Label110.Text = "Def 3 Address"
        '
        'cboDNameLine1
        '
        Me.cboDNameLine1.Location = New System.Drawing.Point(93, 150)
        Me.cboDNameLine1.Name = "cboDNameLine1"
        Me.cboDNameLine1.Size = New System.Drawing.Size(150, 20)
        Me.cboDNameLine1.TabIndex = 52
        '
        'cboDNameLine2
        '
        Me.cboDNameLine2.Location = New System.Drawing.Point(247, 150)
        Me.cboDNameLine2.Name = "cboDNameLine2"
        Me.cboDNameLine2.Size = New System.Drawing.Size(150, 20)
        Me.cboDNameLine2.TabIndex = 53
        '
        'cboDNameLine3
        '
        Me.cboDNameLine3.Location = New System.Drawing.Point(401, 150)
        Me.cboDNameLine3.Name = "cboDNameLine3"
        Me.cboDNameLine3.Size = New System.Drawing.Size(150, 20)
        Me.cboDNameLine3.TabIndex = 54
        '
        'cboJudgeType
        '
        Me.cboJudgeType.Location = New System.Drawing.Point(641, 150)
        Me.cboJudgeType.Name = "cboJudgeType"
        Me.cboJudgeType.Size = New System.Drawing.Size(150, 20)
        Me.cboJudgeType.TabIndex = 55
        '
        'cboPlain1Address
        '
        Me.cboPlain1Address.Location = New System.Drawing.Point(916, 150)
        Me.cboPlain1Address.Name = "cboPlain1Address"
        Me.cboPlain1Address.Size = New System.Drawing.Size(150, 20)
        Me.cboPlain1Address.TabIndex = 56
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(6, 153)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(85, 18)
        Me.Label111.TabIndex = 57
        Me.Label111.Text = "D Name Line"
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(561, 153)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(78, 18)
        Me.Label112.TabIndex = 58
        Me.Label112.Text = "Judge Type"
        '
        'Label113
        '
        Me.Label113.Location = New System.Drawing.Point(801, 153)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(113, 18)
        Me.Label113.TabIndex = 59
        Me.Label113.Text = "Plain 1 Address"
        '
        'cboPlain2Address
        '
        Me.cboPlain2Address.Location = New System.Drawing.Point(121, 174)
        Me.cboPlain2Address.Name = "cboPlain2Address"
        Me.cboPlain2Address.Size = New System.Drawing.Size(150, 20)
        Me.cboPlain2Address.TabIndex = 60
        '
        'cboPlain3Address
        '
        Me.cboPlain3Address.Location = New System.Drawing.Point(396, 174)
        Me.cboPlain3Address.Name = "cboPlain3Address"
        Me.cboPlain3Address.Size = New System.Drawing.Size(150, 20)
        Me.cboPlain3Address.TabIndex = 61
        '
        'cboPNameLine1
        '
        Me.cboPNameLine1.Location = New System.Drawing.Point(643, 174)
        Me.cboPNameLine1.Name = "cboPNameLine1"
        Me.cboPNameLine1.Size = New System.Drawing.Size(150, 20)
        Me.cboPNameLine1.TabIndex = 62
        '
        'cboPNameLine2
        '
        Me.cboPNameLine2.Location = New System.Drawing.Point(797, 174)
        Me.cboPNameLine2.Name = "cboPNameLine2"
        Me.cboPNameLine2.Size = New System.Drawing.Size(150, 20)
        Me.cboPNameLine2.TabIndex = 63
        '
        'cboPNameLine3
        '
        Me.cboPNameLine3.Location = New System.Drawing.Point(951, 174)
        Me.cboPNameLine3.Name = "cboPNameLine3"
        Me.cboPNameLine3.Size = New System.Drawing.Size(150, 20)
        Me.cboPNameLine3.TabIndex = 64
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(6, 177)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(113, 18)
        Me.Label114.TabIndex = 65
        Me.Label114.Text = "Plain 2 Address"
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(281, 177)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(113, 18)
        Me.Label115.TabIndex = 66
        Me.Label115.Text = "Plain 3 Address"
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(556, 177)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(85, 18)
        Me.Label116.TabIndex = 67
        Me.Label116.Text = "P Name Line"
        '
        'cboStateName
        '
        Me.cboStateName.Enabled = False
        Me.cboStateName.Location = New System.Drawing.Point(86, 198)
        Me.cboStateName.Name = "cboStateName"
        Me.cboStateName.Size = New System.Drawing.Size(150, 20)
        Me.cboStateName.TabIndex = 68
        '
        'lblDebtPool
        '
        Me.lblDebtPool.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDebtPool.Location = New System.Drawing.Point(319, 198)
        Me.lblDebtPool.Name = "lblDebtPool"
        Me.lblDebtPool.Size = New System.Drawing.Size(90, 20)
        Me.lblDebtPool.TabIndex = 69
        '
        'lblSettle
        '
        Me.lblSettle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSettle.Location = New System.Drawing.Point(471, 198)
        Me.lblSettle.Name = "lblSettle"
        Me.lblSettle.Size = New System.Drawing.Size(90, 20)
        Me.lblSettle.TabIndex = 70
        '
        'lblWhoAssigned
        '
        Me.lblWhoAssigned.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWhoAssigned.Location = New System.Drawing.Point(665, 198)
        Me.lblWhoAssigned.Name = "lblWhoAssigned"
        Me.lblWhoAssigned.Size = New System.Drawing.Size(90, 20)
        Me.lblWhoAssigned.TabIndex = 71
        '
        'lstWhoAssigned
        '
        Me.lstWhoAssigned.Enabled = False
        Me.lstWhoAssigned.Location = New System.Drawing.Point(859, 198)
        Me.lstWhoAssigned.Name = "lstWhoAssigned"
        Me.lstWhoAssigned.Size = New System.Drawing.Size(150, 20)
        Me.lstWhoAssigned.TabIndex = 72
        '
        'txtAccountType
        '
        Me.txtAccountType.Location = New System.Drawing.Point(1113, 198)
        Me.txtAccountType.Name = "txtAccountType"
        Me.txtAccountType.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountType.TabIndex = 73
        '
        'Label117
        '
        Me.Label117.Location = New System.Drawing.Point(6, 201)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(78, 18)
        Me.Label117.TabIndex = 74
        Me.Label117.Text = "State Name"
        '
        'Label118
        '
        Me.Label118.Location = New System.Drawing.Point(246, 201)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(71, 18)
        Me.Label118.TabIndex = 75
        Me.Label118.Text = "Debt Pool"
        '
        'Label119
        '
        Me.Label119.Location = New System.Drawing.Point(419, 201)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(50, 18)
        Me.Label119.TabIndex = 76
        Me.Label119.Text = "Settle"
        '
        'Label120
        '
        Me.Label120.Location = New System.Drawing.Point(571, 201)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(92, 18)
        Me.Label120.TabIndex = 77
        Me.Label120.Text = "Who Assigned"
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(765, 201)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(92, 18)
        Me.Label121.TabIndex = 78
        Me.Label121.Text = "Who Assigned"
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(1019, 201)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(92, 18)
        Me.Label122.TabIndex = 79
        Me.Label122.Text = "Account Type"
        '
        'txtAccountValue
        '
        Me.txtAccountValue.Location = New System.Drawing.Point(107, 222)
        Me.txtAccountValue.Name = "txtAccountValue"
        Me.txtAccountValue.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountValue.TabIndex = 80
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(264, 222)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(95, 20)
        Me.txtAmount.TabIndex = 81
        '
        'txtAPR
        '
        Me.txtAPR.Location = New System.Drawing.Point(400, 222)
        Me.txtAPR.Name = "txtAPR"
        Me.txtAPR.Size = New System.Drawing.Size(76, 20)
        Me.txtAPR.TabIndex = 82
        '
        'txtAttorneyFees
        '
        Me.txtAttorneyFees.Location = New System.Drawing.Point(587, 222)
        Me.txtAttorneyFees.Name = "txtAttorneyFees"
        Me.txtAttorneyFees.Size = New System.Drawing.Size(95, 20)
        Me.txtAttorneyFees.TabIndex = 83
        '
        'txtCaseNumber
        '
        Me.txtCaseNumber.Location = New System.Drawing.Point(779, 222)
        Me.txtCaseNumber.Name = "txtCaseNumber"
        Me.txtCaseNumber.Size = New System.Drawing.Size(95, 20)
        Me.txtCaseNumber.TabIndex = 84
        '
        'txtCaseNumberLetters
        '
        Me.txtCaseNumberLetters.Location = New System.Drawing.Point(1027, 222)
        Me.txtCaseNumberLetters.Name = "txtCaseNumberLetters"
        Me.txtCaseNumberLetters.Size = New System.Drawing.Size(95, 20)
        Me.txtCaseNumberLetters.TabIndex = 85
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(6, 225)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(99, 18)
        Me.Label123.TabIndex = 86
        Me.Label123.Text = "Account Value"
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(212, 225)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(50, 18)
        Me.Label124.TabIndex = 87
        Me.Label124.Text = "Amount"
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(369, 225)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(29, 18)
        Me.Label125.TabIndex = 88
        Me.Label125.Text = "APR"
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(486, 225)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(99, 18)
        Me.Label126.TabIndex = 89
        Me.Label126.Text = "Attorney Fees"
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(692, 225)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(85, 18)
        Me.Label127.TabIndex = 90
        Me.Label127.Text = "Case Number"
        '
        'Label128
        '
        Me.Label128.Location = New System.Drawing.Point(884, 225)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(141, 18)
        Me.Label128.TabIndex = 91
        Me.Label128.Text = "Case Number Letters"
        '
        'txtCourtAddress
        '
        Me.txtCourtAddress.Location = New System.Drawing.Point(107, 246)
        Me.txtCourtAddress.Name = "txtCourtAddress"
        Me.txtCourtAddress.Size = New System.Drawing.Size(160, 20)
        Me.txtCourtAddress.TabIndex = 92
        '
        'txtCourtCost
        '
        Me.txtCourtCost.Location = New System.Drawing.Point(357, 246)
        Me.txtCourtCost.Name = "txtCourtCost"
        Me.txtCourtCost.Size = New System.Drawing.Size(95, 20)
        Me.txtCourtCost.TabIndex = 93
        '
        'txtCourtOrderedPayment
        '
        Me.txtCourtOrderedPayment.Location = New System.Drawing.Point(619, 246)
        Me.txtCourtOrderedPayment.Name = "txtCourtOrderedPayment"
        Me.txtCourtOrderedPayment.Size = New System.Drawing.Size(95, 20)
        Me.txtCourtOrderedPayment.TabIndex = 94
        '
        'txtCreditorFees
        '
        Me.txtCreditorFees.Location = New System.Drawing.Point(825, 246)
        Me.txtCreditorFees.Name = "txtCreditorFees"
        Me.txtCreditorFees.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorFees.TabIndex = 95
        '
        'txtCurrentDate
        '
        Me.txtCurrentDate.Location = New System.Drawing.Point(1024, 246)
        Me.txtCurrentDate.Name = "txtCurrentDate"
        Me.txtCurrentDate.Size = New System.Drawing.Size(76, 20)
        Me.txtCurrentDate.TabIndex = 96
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(6, 249)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(99, 18)
        Me.Label129.TabIndex = 97
        Me.Label129.Text = "Court Address"
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(277, 249)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(78, 18)
        Me.Label130.TabIndex = 98
        Me.Label130.Text = "Court Cost"
        '
        'Label131
        '
        Me.Label131.Location = New System.Drawing.Point(462, 249)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(155, 18)
        Me.Label131.TabIndex = 99
        Me.Label131.Text = "Court Ordered Payment"
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(724, 249)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(99, 18)
        Me.Label132.TabIndex = 100
        Me.Label132.Text = "Creditor Fees"
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(930, 249)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(92, 18)
        Me.Label133.TabIndex = 101
        Me.Label133.Text = "Current Date"
        '
        'txtDateOwed
        '
        Me.txtDateOwed.Location = New System.Drawing.Point(79, 270)
        Me.txtDateOwed.Name = "txtDateOwed"
        Me.txtDateOwed.Size = New System.Drawing.Size(76, 20)
        Me.txtDateOwed.TabIndex = 102
        '
        'txtOJCFees
        '
        Me.txtOJCFees.Location = New System.Drawing.Point(231, 270)
        Me.txtOJCFees.Name = "txtOJCFees"
        Me.txtOJCFees.Size = New System.Drawing.Size(95, 20)
        Me.txtOJCFees.TabIndex = 103
        '
        'txtOriginalAccountStatus
        '
        Me.txtOriginalAccountStatus.Location = New System.Drawing.Point(506, 270)
        Me.txtOriginalAccountStatus.Name = "txtOriginalAccountStatus"
        Me.txtOriginalAccountStatus.Size = New System.Drawing.Size(95, 20)
        Me.txtOriginalAccountStatus.TabIndex = 104
        '
        'txtPreJudgmentInterest
        '
        Me.txtPreJudgmentInterest.Location = New System.Drawing.Point(768, 270)
        Me.txtPreJudgmentInterest.Name = "txtPreJudgmentInterest"
        Me.txtPreJudgmentInterest.Size = New System.Drawing.Size(95, 20)
        Me.txtPreJudgmentInterest.TabIndex = 105
        '
        'txtReasonForClose
        '
        Me.txtReasonForClose.Location = New System.Drawing.Point(995, 270)
        Me.txtReasonForClose.Name = "txtReasonForClose"
        Me.txtReasonForClose.Size = New System.Drawing.Size(160, 20)
        Me.txtReasonForClose.TabIndex = 106
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(6, 273)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(71, 18)
        Me.Label134.TabIndex = 107
        Me.Label134.Text = "Date Owed"
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(165, 273)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(64, 18)
        Me.Label135.TabIndex = 108
        Me.Label135.Text = "OJC Fees"
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(336, 273)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(168, 18)
        Me.Label136.TabIndex = 109
        Me.Label136.Text = "Original Account Status"
        '
        'Label137
        '
        Me.Label137.Location = New System.Drawing.Point(611, 273)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(155, 18)
        Me.Label137.TabIndex = 110
        Me.Label137.Text = "Pre Judgment Interest"
        '
        'Label138
        '
        Me.Label138.Location = New System.Drawing.Point(873, 273)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(120, 18)
        Me.Label138.TabIndex = 111
        Me.Label138.Text = "Reason For Close"
        '
        'txtReviewDate
        '
        Me.txtReviewDate.Location = New System.Drawing.Point(93, 294)
        Me.txtReviewDate.Name = "txtReviewDate"
        Me.txtReviewDate.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate.TabIndex = 112
        '
        'txtReviewInterest
        '
        Me.txtReviewInterest.Location = New System.Drawing.Point(294, 294)
        Me.txtReviewInterest.Name = "txtReviewInterest"
        Me.txtReviewInterest.Size = New System.Drawing.Size(95, 20)
        Me.txtReviewInterest.TabIndex = 113
        '
        'txtSettlement
        '
        Me.txtSettlement.Location = New System.Drawing.Point(479, 294)
        Me.txtSettlement.Name = "txtSettlement"
        Me.txtSettlement.Size = New System.Drawing.Size(95, 20)
        Me.txtSettlement.TabIndex = 114
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(629, 294)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(76, 20)
        Me.txtState.TabIndex = 115
        '
        'chkActiveExecution
        '
        Me.chkActiveExecution.Location = New System.Drawing.Point(715, 294)
        Me.chkActiveExecution.Name = "chkActiveExecution"
        Me.chkActiveExecution.Size = New System.Drawing.Size(142, 20)
        Me.chkActiveExecution.TabIndex = 116
        Me.chkActiveExecution.Text = "Active Execution"
        Me.chkActiveExecution.UseVisualStyleBackColor = True
        '
        'chkActivePayments
        '
        Me.chkActivePayments.Location = New System.Drawing.Point(867, 294)
        Me.chkActivePayments.Name = "chkActivePayments"
        Me.chkActivePayments.Size = New System.Drawing.Size(135, 20)
        Me.chkActivePayments.TabIndex = 117
        Me.chkActivePayments.Text = "Active Payments"
        Me.chkActivePayments.UseVisualStyleBackColor = True
        '
        'chkCollectionFee
        '
        Me.chkCollectionFee.Location = New System.Drawing.Point(1012, 294)
        Me.chkCollectionFee.Name = "chkCollectionFee"
        Me.chkCollectionFee.Size = New System.Drawing.Size(128, 20)
        Me.chkCollectionFee.TabIndex = 118
        Me.chkCollectionFee.Text = "Collection Fee"
        Me.chkCollectionFee.UseVisualStyleBackColor = True
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(6, 297)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(85, 18)
        Me.Label139.TabIndex = 119
        Me.Label139.Text = "Review Date"
        '
        'Label140
        '
        Me.Label140.Location = New System.Drawing.Point(179, 297)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(113, 18)
        Me.Label140.TabIndex = 120
        Me.Label140.Text = "Review Interest"
        '
        'Label141
        '
        Me.Label141.Location = New System.Drawing.Point(399, 297)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(78, 18)
        Me.Label141.TabIndex = 121
        Me.Label141.Text = "Settlement"
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(584, 297)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(43, 18)
        Me.Label142.TabIndex = 122
        Me.Label142.Text = "State"
        '
        'cmdCourtsSheriffs
        '
        Me.cmdCourtsSheriffs.Location = New System.Drawing.Point(385, 317)
        Me.cmdCourtsSheriffs.Name = "cmdCourtsSheriffs"
        Me.cmdCourtsSheriffs.Size = New System.Drawing.Size(127, 23)
        Me.cmdCourtsSheriffs.TabIndex = 123
        Me.cmdCourtsSheriffs.Text = "Courts Sheriffs"
        Me.cmdCourtsSheriffs.UseVisualStyleBackColor = True
        '
        'cmdLockUnlock
        '
        Me.cmdLockUnlock.Location = New System.Drawing.Point(522, 317)
        Me.cmdLockUnlock.Name = "cmdLockUnlock"
        Me.cmdLockUnlock.Size = New System.Drawing.Size(99, 23)
        Me.cmdLockUnlock.TabIndex = 124
        Me.cmdLockUnlock.Text = "Lock Unlock"
        Me.cmdLockUnlock.UseVisualStyleBackColor = True
        '
        'cmdOtherAddresses
        '
        Me.cmdOtherAddresses.Location = New System.Drawing.Point(631, 317)
        Me.cmdOtherAddresses.Name = "cmdOtherAddresses"
        Me.cmdOtherAddresses.Size = New System.Drawing.Size(127, 23)
        Me.cmdOtherAddresses.TabIndex = 125
        Me.cmdOtherAddresses.Text = "Other Addresses"
        Me.cmdOtherAddresses.UseVisualStyleBackColor = True
        '
        'chkCompoundAPR
        '
        Me.chkCompoundAPR.Location = New System.Drawing.Point(6, 318)
        Me.chkCompoundAPR.Name = "chkCompoundAPR"
        Me.chkCompoundAPR.Size = New System.Drawing.Size(114, 20)
        Me.chkCompoundAPR.TabIndex = 126
        Me.chkCompoundAPR.Text = "Compound APR"
        Me.chkCompoundAPR.UseVisualStyleBackColor = True
        '
        'chkCourtCostInterest
        '
        Me.chkCourtCostInterest.Location = New System.Drawing.Point(130, 318)
        Me.chkCourtCostInterest.Name = "chkCourtCostInterest"
        Me.chkCourtCostInterest.Size = New System.Drawing.Size(163, 20)
        Me.chkCourtCostInterest.TabIndex = 127
        Me.chkCourtCostInterest.Text = "Court Cost Interest"
        Me.chkCourtCostInterest.UseVisualStyleBackColor = True
        '
        'chkMarked
        '
        Me.chkMarked.Location = New System.Drawing.Point(303, 318)
        Me.chkMarked.Name = "chkMarked"
        Me.chkMarked.Size = New System.Drawing.Size(72, 20)
        Me.chkMarked.TabIndex = 128
        Me.chkMarked.Text = "Marked"
        Me.chkMarked.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoAssigned)
        Me.GroupBox1.Controls.Add(Me.rdoClosed)
        Me.GroupBox1.Controls.Add(Me.rdoCollection)
        Me.GroupBox1.Controls.Add(Me.rdoContractsOut)
        Me.GroupBox1.Controls.Add(Me.rdoJudgment)
        Me.GroupBox1.Controls.Add(Me.rdoPendingBK)
        Me.GroupBox1.Controls.Add(Me.rdoPendingJudgment)
        Me.GroupBox1.Controls.Add(Me.rdoPurged)
        Me.GroupBox1.Controls.Add(Me.rdoSatisfied)
        Me.GroupBox1.Controls.Add(Me.rdoSolicitation)
        Me.GroupBox1.Controls.Add(Me.rdoUserDefined1)
        Me.GroupBox1.Controls.Add(Me.rdoUserDefined2)
        Me.GroupBox1.Controls.Add(Me.rdoUserDefined3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 346)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(585, 102)
        Me.GroupBox1.TabIndex = 129
        Me.GroupBox1.Text = "Account Type"
        '
        'rdoAssigned
        '
        Me.rdoAssigned.Enabled = False
        Me.rdoAssigned.Location = New System.Drawing.Point(6, 20)
        Me.rdoAssigned.Name = "rdoAssigned"
        Me.rdoAssigned.Size = New System.Drawing.Size(86, 20)
        Me.rdoAssigned.TabIndex = 0
        Me.rdoAssigned.Text = "Assigned"
        Me.rdoAssigned.UseVisualStyleBackColor = True
        '
        'rdoClosed
        '
        Me.rdoClosed.Enabled = False
        Me.rdoClosed.Location = New System.Drawing.Point(102, 20)
        Me.rdoClosed.Name = "rdoClosed"
        Me.rdoClosed.Size = New System.Drawing.Size(72, 20)
        Me.rdoClosed.TabIndex = 1
        Me.rdoClosed.Text = "Closed"
        Me.rdoClosed.UseVisualStyleBackColor = True
        '
        'rdoCollection
        '
        Me.rdoCollection.Enabled = False
        Me.rdoCollection.Location = New System.Drawing.Point(184, 20)
        Me.rdoCollection.Name = "rdoCollection"
        Me.rdoCollection.Size = New System.Drawing.Size(100, 20)
        Me.rdoCollection.TabIndex = 2
        Me.rdoCollection.Text = "Collection"
        Me.rdoCollection.UseVisualStyleBackColor = True
        '
        'rdoContractsOut
        '
        Me.rdoContractsOut.Enabled = False
        Me.rdoContractsOut.Location = New System.Drawing.Point(294, 20)
        Me.rdoContractsOut.Name = "rdoContractsOut"
        Me.rdoContractsOut.Size = New System.Drawing.Size(121, 20)
        Me.rdoContractsOut.TabIndex = 3
        Me.rdoContractsOut.Text = "Contracts Out"
        Me.rdoContractsOut.UseVisualStyleBackColor = True
        '
        'rdoJudgment
        '
        Me.rdoJudgment.Enabled = False
        Me.rdoJudgment.Location = New System.Drawing.Point(425, 20)
        Me.rdoJudgment.Name = "rdoJudgment"
        Me.rdoJudgment.Size = New System.Drawing.Size(86, 20)
        Me.rdoJudgment.TabIndex = 4
        Me.rdoJudgment.Text = "Judgment"
        Me.rdoJudgment.UseVisualStyleBackColor = True
        '
        'rdoPendingBK
        '
        Me.rdoPendingBK.Enabled = False
        Me.rdoPendingBK.Location = New System.Drawing.Point(6, 44)
        Me.rdoPendingBK.Name = "rdoPendingBK"
        Me.rdoPendingBK.Size = New System.Drawing.Size(100, 20)
        Me.rdoPendingBK.TabIndex = 5
        Me.rdoPendingBK.Text = "Pending BK"
        Me.rdoPendingBK.UseVisualStyleBackColor = True
        '
        'rdoPendingJudgment
        '
        Me.rdoPendingJudgment.Enabled = False
        Me.rdoPendingJudgment.Location = New System.Drawing.Point(116, 44)
        Me.rdoPendingJudgment.Name = "rdoPendingJudgment"
        Me.rdoPendingJudgment.Size = New System.Drawing.Size(142, 20)
        Me.rdoPendingJudgment.TabIndex = 6
        Me.rdoPendingJudgment.Text = "Pending Judgment"
        Me.rdoPendingJudgment.UseVisualStyleBackColor = True
        '
        'rdoPurged
        '
        Me.rdoPurged.Enabled = False
        Me.rdoPurged.Location = New System.Drawing.Point(268, 44)
        Me.rdoPurged.Name = "rdoPurged"
        Me.rdoPurged.Size = New System.Drawing.Size(72, 20)
        Me.rdoPurged.TabIndex = 7
        Me.rdoPurged.Text = "Purged"
        Me.rdoPurged.UseVisualStyleBackColor = True
        '
        'rdoSatisfied
        '
        Me.rdoSatisfied.Enabled = False
        Me.rdoSatisfied.Location = New System.Drawing.Point(350, 44)
        Me.rdoSatisfied.Name = "rdoSatisfied"
        Me.rdoSatisfied.Size = New System.Drawing.Size(93, 20)
        Me.rdoSatisfied.TabIndex = 8
        Me.rdoSatisfied.Text = "Satisfied"
        Me.rdoSatisfied.UseVisualStyleBackColor = True
        '
        'rdoSolicitation
        '
        Me.rdoSolicitation.Enabled = False
        Me.rdoSolicitation.Location = New System.Drawing.Point(453, 44)
        Me.rdoSolicitation.Name = "rdoSolicitation"
        Me.rdoSolicitation.Size = New System.Drawing.Size(114, 20)
        Me.rdoSolicitation.TabIndex = 9
        Me.rdoSolicitation.Text = "Solicitation"
        Me.rdoSolicitation.UseVisualStyleBackColor = True
        '
        'rdoUserDefined1
        '
        Me.rdoUserDefined1.Enabled = False
        Me.rdoUserDefined1.Location = New System.Drawing.Point(6, 68)
        Me.rdoUserDefined1.Name = "rdoUserDefined1"
        Me.rdoUserDefined1.Size = New System.Drawing.Size(128, 20)
        Me.rdoUserDefined1.TabIndex = 10
        Me.rdoUserDefined1.Text = "User Defined 1"
        Me.rdoUserDefined1.UseVisualStyleBackColor = True
        '
        'rdoUserDefined2
        '
        Me.rdoUserDefined2.Enabled = False
        Me.rdoUserDefined2.Location = New System.Drawing.Point(144, 68)
        Me.rdoUserDefined2.Name = "rdoUserDefined2"
        Me.rdoUserDefined2.Size = New System.Drawing.Size(128, 20)
        Me.rdoUserDefined2.TabIndex = 11
        Me.rdoUserDefined2.Text = "User Defined 2"
        Me.rdoUserDefined2.UseVisualStyleBackColor = True
        '
        'rdoUserDefined3
        '
        Me.rdoUserDefined3.Enabled = False
        Me.rdoUserDefined3.Location = New System.Drawing.Point(282, 68)
        Me.rdoUserDefined3.Name = "rdoUserDefined3"
        Me.rdoUserDefined3.Size = New System.Drawing.Size(128, 20)
        Me.rdoUserDefined3.TabIndex = 12
        Me.rdoUserDefined3.Text = "User Defined 3"
        Me.rdoUserDefined3.UseVisualStyleBackColor = True
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabImportantInfo)
        Me.TabControl5.Location = New System.Drawing.Point(6, 456)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.Size = New System.Drawing.Size(838, 336)
        Me.TabControl5.TabIndex = 130
        '
        'TabImportantInfo
        '
        Me.TabImportantInfo.AutoScroll = True
        Me.TabImportantInfo.Controls.Add(Me.Panel14)
        Me.TabImportantInfo.Name = "TabImportantInfo"
        Me.TabImportantInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabImportantInfo.TabIndex = 0
        Me.TabImportantInfo.Text = "Review / Important Info"
        Me.TabImportantInfo.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.lstReview)
        Me.Panel14.Controls.Add(Me.lblReviewHeader)
        Me.Panel14.Controls.Add(Me.Label144)
        Me.Panel14.Controls.Add(Me.Label145)
        Me.Panel14.Controls.Add(Me.Label148)
        Me.Panel14.Controls.Add(Me.Label149)
        Me.Panel14.Controls.Add(Me.Label150)
        Me.Panel14.Controls.Add(Me.chkDeleteReview1)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned1)
        Me.Panel14.Controls.Add(Me.txtPTPAmount1)
        Me.Panel14.Controls.Add(Me.txtReviewDate1)
        Me.Panel14.Controls.Add(Me.txtReviewDescription1)
        Me.Panel14.Controls.Add(Me.PickerImportant1)
        Me.Panel14.Controls.Add(Me.chkDeleteReview2)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned2)
        Me.Panel14.Controls.Add(Me.txtPTPAmount2)
        Me.Panel14.Controls.Add(Me.txtReviewDate2)
        Me.Panel14.Controls.Add(Me.txtReviewDescription2)
        Me.Panel14.Controls.Add(Me.PickerImportant2)
        Me.Panel14.Controls.Add(Me.chkDeleteReview3)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned3)
        Me.Panel14.Controls.Add(Me.txtPTPAmount3)
        Me.Panel14.Controls.Add(Me.txtReviewDate3)
        Me.Panel14.Controls.Add(Me.txtReviewDescription3)
        Me.Panel14.Controls.Add(Me.PickerImportant3)
        Me.Panel14.Controls.Add(Me.chkDeleteReview4)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned4)
        Me.Panel14.Controls.Add(Me.txtPTPAmount4)
        Me.Panel14.Controls.Add(Me.txtReviewDate4)
        Me.Panel14.Controls.Add(Me.txtReviewDescription4)
        Me.Panel14.Controls.Add(Me.PickerImportant4)
        Me.Panel14.Controls.Add(Me.chkDeleteReview5)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned5)
        Me.Panel14.Controls.Add(Me.txtPTPAmount5)
        Me.Panel14.Controls.Add(Me.txtReviewDate5)
        Me.Panel14.Controls.Add(Me.txtReviewDescription5)
        Me.Panel14.Controls.Add(Me.PickerImportant5)
        Me.Panel14.Controls.Add(Me.chkDeleteReview6)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned6)
        Me.Panel14.Controls.Add(Me.txtPTPAmount6)
        Me.Panel14.Controls.Add(Me.txtReviewDate6)
        Me.Panel14.Controls.Add(Me.txtReviewDescription6)
        Me.Panel14.Controls.Add(Me.PickerImportant6)
        Me.Panel14.Controls.Add(Me.chkDeleteReview7)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned7)
        Me.Panel14.Controls.Add(Me.txtPTPAmount7)
        Me.Panel14.Controls.Add(Me.txtReviewDate7)
        Me.Panel14.Controls.Add(Me.txtReviewDescription7)
        Me.Panel14.Controls.Add(Me.PickerImportant7)
        Me.Panel14.Controls.Add(Me.chkDeleteReview8)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned8)
        Me.Panel14.Controls.Add(Me.txtPTPAmount8)
        Me.Panel14.Controls.Add(Me.txtReviewDate8)
        Me.Panel14.Controls.Add(Me.txtReviewDescription8)
        Me.Panel14.Controls.Add(Me.chkDeleteReview9)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned9)
        Me.Panel14.Controls.Add(Me.txtPTPAmount9)
        Me.Panel14.Controls.Add(Me.txtReviewDate9)
        Me.Panel14.Controls.Add(Me.txtReviewDescription9)
        Me.Panel14.Controls.Add(Me.chkDeleteReview10)
        Me.Panel14.Controls.Add(Me.cboReviewAssigned10)
        Me.Panel14.Controls.Add(Me.txtPTPAmount10)
        Me.Panel14.Controls.Add(Me.txtReviewDate10)
        Me.Panel14.Controls.Add(Me.txtReviewDescription10)
        Me.Panel14.Location = New System.Drawing.Point(6, 6)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(806, 292)
        Me.Panel14.TabIndex = 0
        '
        'lstReview
        '
        Me.lstReview.Location = New System.Drawing.Point(58, 6)
        Me.lstReview.Name = "lstReview"
        Me.lstReview.Size = New System.Drawing.Size(120, 20)
        Me.lstReview.Sorted = True
        Me.lstReview.TabIndex = 0
        Me.lstReview.Visible = False
        '
        'lblReviewHeader
        '
        Me.lblReviewHeader.Location = New System.Drawing.Point(188, 6)
        Me.lblReviewHeader.Name = "lblReviewHeader"
        Me.lblReviewHeader.Size = New System.Drawing.Size(101, 20)
        Me.lblReviewHeader.TabIndex = 1
        Me.lblReviewHeader.Text = "Review Header"
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(6, 9)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(50, 18)
        Me.Label144.TabIndex = 2
        Me.Label144.Text = "Review"
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(152, 38)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(150, 18)
        Me.Label145.TabIndex = 3
        Me.Label145.Text = "Review Assigned"
        '
        'Label148
        '
        Me.Label148.Location = New System.Drawing.Point(306, 38)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(95, 18)
        Me.Label148.TabIndex = 4
        Me.Label148.Text = "PTP Amount"
        '
        'Label149
        '
        Me.Label149.Location = New System.Drawing.Point(405, 38)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(81, 18)
        Me.Label149.TabIndex = 5
        Me.Label149.Text = "Review Date"
        '
        'Label150
        '
        Me.Label150.Location = New System.Drawing.Point(490, 38)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(160, 18)
        Me.Label150.TabIndex = 6
        Me.Label150.Text = "Review Description"
        '
        'chkDeleteReview1
        '
        Me.chkDeleteReview1.Location = New System.Drawing.Point(6, 56)
        Me.chkDeleteReview1.Name = "chkDeleteReview1"
        Me.chkDeleteReview1.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview1.TabIndex = 7
        Me.chkDeleteReview1.Text = "Delete Review 1"
        Me.chkDeleteReview1.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned1
        '
        Me.cboReviewAssigned1.Location = New System.Drawing.Point(152, 56)
        Me.cboReviewAssigned1.Name = "cboReviewAssigned1"
        Me.cboReviewAssigned1.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned1.TabIndex = 8
        '
        'txtPTPAmount1
        '
        Me.txtPTPAmount1.Location = New System.Drawing.Point(306, 56)
        Me.txtPTPAmount1.Name = "txtPTPAmount1"
        Me.txtPTPAmount1.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount1.TabIndex = 9
        '
        'txtReviewDate1
        '
        Me.txtReviewDate1.Location = New System.Drawing.Point(405, 56)
        Me.txtReviewDate1.Name = "txtReviewDate1"
        Me.txtReviewDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate1.TabIndex = 10
        '
        'txtReviewDescription1
        '
        Me.txtReviewDescription1.Location = New System.Drawing.Point(490, 56)
        Me.txtReviewDescription1.Name = "txtReviewDescription1"
        Me.txtReviewDescription1.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription1.TabIndex = 11
        '
        'PickerImportant1
        '
        Me.PickerImportant1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerImportant1.Location = New System.Drawing.Point(674, 56)
        Me.PickerImportant1.Name = "PickerImportant1"
        Me.PickerImportant1.Size = New System.Drawing.Size(100, 20)
        Me.PickerImportant1.TabIndex = 12
        '
        'chkDeleteReview2
        '
        Me.chkDeleteReview2.Location = New System.Drawing.Point(6, 78)
        Me.chkDeleteReview2.Name = "chkDeleteReview2"
        Me.chkDeleteReview2.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview2.TabIndex = 13
        Me.chkDeleteReview2.Text = "Delete Review 2"
        Me.chkDeleteReview2.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned2
        '
        Me.cboReviewAssigned2.Location = New System.Drawing.Point(152, 78)
        Me.cboReviewAssigned2.Name = "cboReviewAssigned2"
        Me.cboReviewAssigned2.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned2.TabIndex = 14
        '
        'txtPTPAmount2
        '
        Me.txtPTPAmount2.Location = New System.Drawing.Point(306, 78)
        Me.txtPTPAmount2.Name = "txtPTPAmount2"
        Me.txtPTPAmount2.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount2.TabIndex = 15
        '
        'txtReviewDate2
        '
        Me.txtReviewDate2.Location = New System.Drawing.Point(405, 78)
        Me.txtReviewDate2.Name = "txtReviewDate2"
        Me.txtReviewDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate2.TabIndex = 16
        '
        'txtReviewDescription2
        '
        Me.txtReviewDescription2.Location = New System.Drawing.Point(490, 78)
        Me.txtReviewDescription2.Name = "txtReviewDescription2"
        Me.txtReviewDescription2.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription2.TabIndex = 17
        '
        'PickerImportant2
        '
        Me.PickerImportant2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerImportant2.Location = New System.Drawing.Point(674, 78)
        Me.PickerImportant2.Name = "PickerImportant2"
        Me.PickerImportant2.Size = New System.Drawing.Size(100, 20)
        Me.PickerImportant2.TabIndex = 18
        '
        'chkDeleteReview3
        '
        Me.chkDeleteReview3.Location = New System.Drawing.Point(6, 100)
        Me.chkDeleteReview3.Name = "chkDeleteReview3"
        Me.chkDeleteReview3.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview3.TabIndex = 19
        Me.chkDeleteReview3.Text = "Delete Review 3"
        Me.chkDeleteReview3.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned3
        '
        Me.cboReviewAssigned3.Location = New System.Drawing.Point(152, 100)
        Me.cboReviewAssigned3.Name = "cboReviewAssigned3"
        Me.cboReviewAssigned3.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned3.TabIndex = 20
        '
        'txtPTPAmount3
        '
        Me.txtPTPAmount3.Location = New System.Drawing.Point(306, 100)
        Me.txtPTPAmount3.Name = "txtPTPAmount3"
        Me.txtPTPAmount3.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount3.TabIndex = 21
        '
        'txtReviewDate3
        '
        Me.txtReviewDate3.Location = New System.Drawing.Point(405, 100)
        Me.txtReviewDate3.Name = "txtReviewDate3"
        Me.txtReviewDate3.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate3.TabIndex = 22
        '
        'txtReviewDescription3
        '
        Me.txtReviewDescription3.Location = New System.Drawing.Point(490, 100)
        Me.txtReviewDescription3.Name = "txtReviewDescription3"
        Me.txtReviewDescription3.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription3.TabIndex = 23
        '
        'PickerImportant3
        '
        Me.PickerImportant3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerImportant3.Location = New System.Drawing.Point(674, 100)
        Me.PickerImportant3.Name = "PickerImportant3"
        Me.PickerImportant3.Size = New System.Drawing.Size(100, 20)
        Me.PickerImportant3.TabIndex = 24
        '
        'chkDeleteReview4
        '
        Me.chkDeleteReview4.Location = New System.Drawing.Point(6, 122)
        Me.chkDeleteReview4.Name = "chkDeleteReview4"
        Me.chkDeleteReview4.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview4.TabIndex = 25
        Me.chkDeleteReview4.Text = "Delete Review 4"
        Me.chkDeleteReview4.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned4
        '
        Me.cboReviewAssigned4.Location = New System.Drawing.Point(152, 122)
        Me.cboReviewAssigned4.Name = "cboReviewAssigned4"
        Me.cboReviewAssigned4.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned4.TabIndex = 26
        '
        'txtPTPAmount4
        '
        Me.txtPTPAmount4.Location = New System.Drawing.Point(306, 122)
        Me.txtPTPAmount4.Name = "txtPTPAmount4"
        Me.txtPTPAmount4.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount4.TabIndex = 27
        '
        'txtReviewDate4
        '
        Me.txtReviewDate4.Location = New System.Drawing.Point(405, 122)
        Me.txtReviewDate4.Name = "txtReviewDate4"
        Me.txtReviewDate4.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate4.TabIndex = 28
        '
        'txtReviewDescription4
        '
        Me.txtReviewDescription4.Location = New System.Drawing.Point(490, 122)
        Me.txtReviewDescription4.Name = "txtReviewDescription4"
        Me.txtReviewDescription4.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription4.TabIndex = 29
        '
        'PickerImportant4
        '
        Me.PickerImportant4.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerImportant4.Location = New System.Drawing.Point(674, 122)
        Me.PickerImportant4.Name = "PickerImportant4"
        Me.PickerImportant4.Size = New System.Drawing.Size(100, 20)
        Me.PickerImportant4.TabIndex = 30
        '
        'chkDeleteReview5
        '
        Me.chkDeleteReview5.Location = New System.Drawing.Point(6, 144)
        Me.chkDeleteReview5.Name = "chkDeleteReview5"
        Me.chkDeleteReview5.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview5.TabIndex = 31
        Me.chkDeleteReview5.Text = "Delete Review 5"
        Me.chkDeleteReview5.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned5
        '
        Me.cboReviewAssigned5.Location = New System.Drawing.Point(152, 144)
        Me.cboReviewAssigned5.Name = "cboReviewAssigned5"
        Me.cboReviewAssigned5.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned5.TabIndex = 32
        '
        'txtPTPAmount5
        '
        Me.txtPTPAmount5.Location = New System.Drawing.Point(306, 144)
        Me.txtPTPAmount5.Name = "txtPTPAmount5"
        Me.txtPTPAmount5.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount5.TabIndex = 33
        '
        'txtReviewDate5
        '
        Me.txtReviewDate5.Location = New System.Drawing.Point(405, 144)
        Me.txtReviewDate5.Name = "txtReviewDate5"
        Me.txtReviewDate5.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate5.TabIndex = 34
        '
        'txtReviewDescription5
        '
        Me.txtReviewDescription5.Location = New System.Drawing.Point(490, 144)
        Me.txtReviewDescription5.Name = "txtReviewDescription5"
        Me.txtReviewDescription5.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription5.TabIndex = 35
        '
        'PickerImportant5
        '
        Me.PickerImportant5.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerImportant5.Location = New System.Drawing.Point(674, 144)
        Me.PickerImportant5.Name = "PickerImportant5"
        Me.PickerImportant5.Size = New System.Drawing.Size(100, 20)
        Me.PickerImportant5.TabIndex = 36
        '
        'chkDeleteReview6
        '
        Me.chkDeleteReview6.Location = New System.Drawing.Point(6, 166)
        Me.chkDeleteReview6.Name = "chkDeleteReview6"
        Me.chkDeleteReview6.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview6.TabIndex = 37
        Me.chkDeleteReview6.Text = "Delete Review 6"
        Me.chkDeleteReview6.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned6
        '
        Me.cboReviewAssigned6.Location = New System.Drawing.Point(152, 166)
        Me.cboReviewAssigned6.Name = "cboReviewAssigned6"
        Me.cboReviewAssigned6.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned6.TabIndex = 38
        '
        'txtPTPAmount6
        '
        Me.txtPTPAmount6.Location = New System.Drawing.Point(306, 166)
        Me.txtPTPAmount6.Name = "txtPTPAmount6"
        Me.txtPTPAmount6.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount6.TabIndex = 39
        '
        'txtReviewDate6
        '
        Me.txtReviewDate6.Location = New System.Drawing.Point(405, 166)
        Me.txtReviewDate6.Name = "txtReviewDate6"
        Me.txtReviewDate6.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate6.TabIndex = 40
        '
        'txtReviewDescription6
        '
        Me.txtReviewDescription6.Location = New System.Drawing.Point(490, 166)
        Me.txtReviewDescription6.Name = "txtReviewDescription6"
        Me.txtReviewDescription6.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription6.TabIndex = 41
        '
        'PickerImportant6
        '
        Me.PickerImportant6.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerImportant6.Location = New System.Drawing.Point(674, 166)
        Me.PickerImportant6.Name = "PickerImportant6"
        Me.PickerImportant6.Size = New System.Drawing.Size(100, 20)
        Me.PickerImportant6.TabIndex = 42
        '
        'chkDeleteReview7
        '
        Me.chkDeleteReview7.Location = New System.Drawing.Point(6, 188)
        Me.chkDeleteReview7.Name = "chkDeleteReview7"
        Me.chkDeleteReview7.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview7.TabIndex = 43
        Me.chkDeleteReview7.Text = "Delete Review 7"
        Me.chkDeleteReview7.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned7
        '
        Me.cboReviewAssigned7.Location = New System.Drawing.Point(152, 188)
        Me.cboReviewAssigned7.Name = "cboReviewAssigned7"
        Me.cboReviewAssigned7.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned7.TabIndex = 44
        '
        'txtPTPAmount7
        '
        Me.txtPTPAmount7.Location = New System.Drawing.Point(306, 188)
        Me.txtPTPAmount7.Name = "txtPTPAmount7"
        Me.txtPTPAmount7.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount7.TabIndex = 45
        '
        'txtReviewDate7
        '
        Me.txtReviewDate7.Location = New System.Drawing.Point(405, 188)
        Me.txtReviewDate7.Name = "txtReviewDate7"
        Me.txtReviewDate7.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate7.TabIndex = 46
        '
        'txtReviewDescription7
        '
        Me.txtReviewDescription7.Location = New System.Drawing.Point(490, 188)
        Me.txtReviewDescription7.Name = "txtReviewDescription7"
        Me.txtReviewDescription7.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription7.TabIndex = 47
        '
        'PickerImportant7
        '
        Me.PickerImportant7.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerImportant7.Location = New System.Drawing.Point(674, 188)
        Me.PickerImportant7.Name = "PickerImportant7"
        Me.PickerImportant7.Size = New System.Drawing.Size(100, 20)
        Me.PickerImportant7.TabIndex = 48
        '
        'chkDeleteReview8
        '
        Me.chkDeleteReview8.Location = New System.Drawing.Point(6, 210)
        Me.chkDeleteReview8.Name = "chkDeleteReview8"
        Me.chkDeleteReview8.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview8.TabIndex = 49
        Me.chkDeleteReview8.Text = "Delete Review 8"
        Me.chkDeleteReview8.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned8
        '
        Me.cboReviewAssigned8.Location = New System.Drawing.Point(152, 210)
        Me.cboReviewAssigned8.Name = "cboReviewAssigned8"
        Me.cboReviewAssigned8.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned8.TabIndex = 50
        '
        'txtPTPAmount8
        '
        Me.txtPTPAmount8.Location = New System.Drawing.Point(306, 210)
        Me.txtPTPAmount8.Name = "txtPTPAmount8"
        Me.txtPTPAmount8.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount8.TabIndex = 51
        '
        'txtReviewDate8
        '
        Me.txtReviewDate8.Location = New System.Drawing.Point(405, 210)
        Me.txtReviewDate8.Name = "txtReviewDate8"
        Me.txtReviewDate8.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate8.TabIndex = 52
        '
        'txtReviewDescription8
        '
        Me.txtReviewDescription8.Location = New System.Drawing.Point(490, 210)
        Me.txtReviewDescription8.Name = "txtReviewDescription8"
        Me.txtReviewDescription8.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription8.TabIndex = 53
        '
        'chkDeleteReview9
        '
        Me.chkDeleteReview9.Location = New System.Drawing.Point(6, 232)
        Me.chkDeleteReview9.Name = "chkDeleteReview9"
        Me.chkDeleteReview9.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview9.TabIndex = 54
        Me.chkDeleteReview9.Text = "Delete Review 9"
        Me.chkDeleteReview9.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned9
        '
        Me.cboReviewAssigned9.Location = New System.Drawing.Point(152, 232)
        Me.cboReviewAssigned9.Name = "cboReviewAssigned9"
        Me.cboReviewAssigned9.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned9.TabIndex = 55
        '
        'txtPTPAmount9
        '
        Me.txtPTPAmount9.Location = New System.Drawing.Point(306, 232)
        Me.txtPTPAmount9.Name = "txtPTPAmount9"
        Me.txtPTPAmount9.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount9.TabIndex = 56
        '
        'txtReviewDate9
        '
        Me.txtReviewDate9.Location = New System.Drawing.Point(405, 232)
        Me.txtReviewDate9.Name = "txtReviewDate9"
        Me.txtReviewDate9.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate9.TabIndex = 57
        '
        'txtReviewDescription9
        '
        Me.txtReviewDescription9.Location = New System.Drawing.Point(490, 232)
        Me.txtReviewDescription9.Name = "txtReviewDescription9"
        Me.txtReviewDescription9.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription9.TabIndex = 58
        '
        'chkDeleteReview10
        '
        Me.chkDeleteReview10.Location = New System.Drawing.Point(6, 254)
        Me.chkDeleteReview10.Name = "chkDeleteReview10"
        Me.chkDeleteReview10.Size = New System.Drawing.Size(142, 20)
        Me.chkDeleteReview10.TabIndex = 59
        Me.chkDeleteReview10.Text = "Delete Review 10"
        Me.chkDeleteReview10.UseVisualStyleBackColor = True
        '
        'cboReviewAssigned10
        '
        Me.cboReviewAssigned10.Location = New System.Drawing.Point(152, 254)
        Me.cboReviewAssigned10.Name = "cboReviewAssigned10"
        Me.cboReviewAssigned10.Size = New System.Drawing.Size(150, 20)
        Me.cboReviewAssigned10.TabIndex = 60
        '
        'txtPTPAmount10
        '
        Me.txtPTPAmount10.Location = New System.Drawing.Point(306, 254)
        Me.txtPTPAmount10.Name = "txtPTPAmount10"
        Me.txtPTPAmount10.Size = New System.Drawing.Size(95, 20)
        Me.txtPTPAmount10.TabIndex = 61
        '
        'txtReviewDate10
        '
        Me.txtReviewDate10.Location = New System.Drawing.Point(405, 254)
        Me.txtReviewDate10.Name = "txtReviewDate10"
        Me.txtReviewDate10.Size = New System.Drawing.Size(76, 20)
        Me.txtReviewDate10.TabIndex = 62
        '
        'txtReviewDescription10
        '
        Me.txtReviewDescription10.Location = New System.Drawing.Point(490, 254)
        Me.txtReviewDescription10.Name = "txtReviewDescription10"
        Me.txtReviewDescription10.Size = New System.Drawing.Size(160, 20)
        Me.txtReviewDescription10.TabIndex = 63
        '
        'Label151
        '
        Me.Label151.Location = New System.Drawing.Point(856, 460)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(95, 18)
        Me.Label151.TabIndex = 131
        Me.Label151.Text = "Account Type"
        '
        'txtAccountType1
        '
        Me.txtAccountType1.Location = New System.Drawing.Point(856, 478)
        Me.txtAccountType1.Name = "txtAccountType1"
        Me.txtAccountType1.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountType1.TabIndex = 132
        '
        'txtAccountType2
        '
        Me.txtAccountType2.Location = New System.Drawing.Point(856, 500)
        Me.txtAccountType2.Name = "txtAccountType2"
        Me.txtAccountType2.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountType2.TabIndex = 133
        '
        'txtAccountType3
        '
        Me.txtAccountType3.Location = New System.Drawing.Point(856, 522)
        Me.txtAccountType3.Name = "txtAccountType3"
        Me.txtAccountType3.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountType3.TabIndex = 134
        '
        'txtAccountType4
        '
        Me.txtAccountType4.Location = New System.Drawing.Point(856, 544)
        Me.txtAccountType4.Name = "txtAccountType4"
        Me.txtAccountType4.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountType4.TabIndex = 135
        '
        'txtAccountType5
        '
        Me.txtAccountType5.Location = New System.Drawing.Point(856, 566)
        Me.txtAccountType5.Name = "txtAccountType5"
        Me.txtAccountType5.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountType5.TabIndex = 136
        '
        'TabDebtor1
        '
        Me.TabDebtor1.AutoScroll = True
        Me.TabDebtor1.Controls.Add(Me.pnlD1)
        Me.TabDebtor1.Controls.Add(Me.PanelLetter1)
        Me.TabDebtor1.Controls.Add(Me.txtD_LAST_NAME1)
        Me.TabDebtor1.Controls.Add(Me.txtD_FIRST_NAME1)
        Me.TabDebtor1.Controls.Add(Me.txtD_MAILNAME1)
        Me.TabDebtor1.Controls.Add(Me.txtAKA1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm2)
        Me.TabDebtor1.Controls.Add(Me.txtD_ADDRESS1)
        Me.TabDebtor1.Controls.Add(Me.txtD_CITY1)
        Me.TabDebtor1.Controls.Add(Me.txtD_State1)
        Me.TabDebtor1.Controls.Add(Me.txtD_Zip1)
        Me.TabDebtor1.Controls.Add(Me.txtAddress_Date1)
        Me.TabDebtor1.Controls.Add(Me.txtAddress_Verified_Date1)
        Me.TabDebtor1.Controls.Add(Me.PickerDebtorAddress1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm3)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm5)
        Me.TabDebtor1.Controls.Add(Me.txtPhone1Date1)
        Me.TabDebtor1.Controls.Add(Me.PickerPhone11)
        Me.TabDebtor1.Controls.Add(Me.txtPhone2Date1)
        Me.TabDebtor1.Controls.Add(Me.PickerPhone21)
        Me.TabDebtor1.Controls.Add(Me.txtD_SSN1)
        Me.TabDebtor1.Controls.Add(Me.txtD_DOB1)
        Me.TabDebtor1.Controls.Add(Me.txtD_GENDER1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm6)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm10)
        Me.TabDebtor1.Controls.Add(Me.txtD_DL1)
        Me.TabDebtor1.Controls.Add(Me.txtD_DL_STATE1)
        Me.TabDebtor1.Controls.Add(Me.txtD_EMAIL1)
        Me.TabDebtor1.Controls.Add(Me.txtD_SPOUSE_NAME1)
        Me.TabDebtor1.Controls.Add(Me.txtD_SPOUSE_SSN1)
        Me.TabDebtor1.Controls.Add(Me.txtD_SPOUSE_DOB1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm11)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm12)
        Me.TabDebtor1.Controls.Add(Me.txtD_SPOUSE_DL1)
        Me.TabDebtor1.Controls.Add(Me.txtD_SPOUSE_DL_STATE1)
        Me.TabDebtor1.Controls.Add(Me.txtLandlor1)
        Me.TabDebtor1.Controls.Add(Me.txtLandlor_Date1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm13)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm16)
        Me.TabDebtor1.Controls.Add(Me.txtENAME1)
        Me.TabDebtor1.Controls.Add(Me.txtEADDRESS1)
        Me.TabDebtor1.Controls.Add(Me.txtEPHONE1)
        Me.TabDebtor1.Controls.Add(Me.txtEContact_Name1)
        Me.TabDebtor1.Controls.Add(Me.txtEDATE1)
        Me.TabDebtor1.Controls.Add(Me.txtEmployID1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm17)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm18)
        Me.TabDebtor1.Controls.Add(Me.txtBANKNAME11)
        Me.TabDebtor1.Controls.Add(Me.txtBADDRESS11)
        Me.TabDebtor1.Controls.Add(Me.txtBankPhone11)
        Me.TabDebtor1.Controls.Add(Me.txtROUTINGNUMBER11)
        Me.TabDebtor1.Controls.Add(Me.txtACCOUNT11)
        Me.TabDebtor1.Controls.Add(Me.txtBANKDATE11)
        Me.TabDebtor1.Controls.Add(Me.txtBankID11)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm19)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm20)
        Me.TabDebtor1.Controls.Add(Me.txtBANKNAME21)
        Me.TabDebtor1.Controls.Add(Me.txtBADDRESS21)
        Me.TabDebtor1.Controls.Add(Me.txtBankPhone21)
        Me.TabDebtor1.Controls.Add(Me.txtROUTINGNUMBER21)
        Me.TabDebtor1.Controls.Add(Me.txtACCOUNT21)
        Me.TabDebtor1.Controls.Add(Me.txtBANKDATE21)
        Me.TabDebtor1.Controls.Add(Me.txtBankID21)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm21)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm22)
        Me.TabDebtor1.Controls.Add(Me.txtASSETS11)
        Me.TabDebtor1.Controls.Add(Me.txtASSETSDATE11)
        Me.TabDebtor1.Controls.Add(Me.txtASSETS21)
        Me.TabDebtor1.Controls.Add(Me.txtASSETSDATE21)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm31)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm32)
        Me.TabDebtor1.Controls.Add(Me.txtOTHER11)
        Me.TabDebtor1.Controls.Add(Me.txtOtherDate11)
        Me.TabDebtor1.Controls.Add(Me.txtOTHER21)
        Me.TabDebtor1.Controls.Add(Me.txtOtherDate21)
        Me.TabDebtor1.Controls.Add(Me.txtOTHER31)
        Me.TabDebtor1.Controls.Add(Me.txtOtherDate31)
        Me.TabDebtor1.Controls.Add(Me.txtOTHER41)
        Me.TabDebtor1.Controls.Add(Me.txtOtherDate41)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm33)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm34)
        Me.TabDebtor1.Controls.Add(Me.txtIdNumber1)
        Me.TabDebtor1.Controls.Add(Me.txtCountyResidence1)
        Me.TabDebtor1.Controls.Add(Me.cboBank11)
        Me.TabDebtor1.Controls.Add(Me.cboBank21)
        Me.TabDebtor1.Controls.Add(Me.cboEmployer1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm35)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm36)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm37)
        Me.TabDebtor1.Controls.Add(Me.cboLastResult1)
        Me.TabDebtor1.Controls.Add(Me.txtBackColor)
        Me.TabDebtor1.Controls.Add(Me.txtD_PHONE11)
        Me.TabDebtor1.Controls.Add(Me.txtD_PHONE21)
        Me.TabDebtor1.Controls.Add(Me.txtDebtorRemarks1)
        Me.TabDebtor1.Controls.Add(Me.txtDOB1)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm38)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm39)
        Me.TabDebtor1.Controls.Add(Me.lblDebtorForm40)
        Me.TabDebtor1.Controls.Add(Me.Label152)
        Me.TabDebtor1.Controls.Add(Me.Label153)
        Me.TabDebtor1.Controls.Add(Me.txtFollowUp1)
        Me.TabDebtor1.Controls.Add(Me.txtNewNotes1)
        Me.TabDebtor1.Controls.Add(Me.txtNotes1)
        Me.TabDebtor1.Controls.Add(Me.Label154)
        Me.TabDebtor1.Controls.Add(Me.Label155)
        Me.TabDebtor1.Controls.Add(Me.Label156)
        Me.TabDebtor1.Controls.Add(Me.tbcControl1)
        Me.TabDebtor1.Controls.Add(Me.Panel10)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD11)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD12)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD13)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD11)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD12)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD13)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD14)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD15)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD16)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD14)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD15)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD16)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD17)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD18)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD19)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD17)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD18)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD19)
        Me.TabDebtor1.Controls.Add(Me.txtUserDefinedD110)
        Me.TabDebtor1.Controls.Add(Me.chkActiveDebtor1)
        Me.TabDebtor1.Controls.Add(Me.chkActiveExecution1)
        Me.TabDebtor1.Controls.Add(Me.chkActivePayment1)
        Me.TabDebtor1.Controls.Add(Me.lblUserDefinedD110)
        Me.TabDebtor1.Controls.Add(Me.chkDead_End1)
        Me.TabDebtor1.Controls.Add(Me.chkDoNotCall1)
        Me.TabDebtor1.Controls.Add(Me.chkIsCollection1)
        Me.TabDebtor1.Controls.Add(Me.chkIsJudgment1)
        Me.TabDebtor1.Controls.Add(Me.chkMarkDebtor1)
        Me.TabDebtor1.Controls.Add(Me.chkNeither1)
        Me.TabDebtor1.Controls.Add(Me.chkPossExecution1)
        Me.TabDebtor1.Controls.Add(Me.chkSSI1)
        Me.TabDebtor1.Controls.Add(Me.chkUpLowD1)
        Me.TabDebtor1.Controls.Add(Me.chkVerifiedAddress1)
        Me.TabDebtor1.Controls.Add(Me.cmdNewEmployOrBank1)
        Me.TabDebtor1.Controls.Add(Me.cmdSpellCheck1)
        Me.TabDebtor1.Controls.Add(Me.lblAge1)
        Me.TabDebtor1.Name = "TabDebtor1"
        Me.TabDebtor1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDebtor1.TabIndex = 1
        Me.TabDebtor1.Text = "Debtor 1"
        Me.TabDebtor1.UseVisualStyleBackColor = True
        '
        'pnlD1
        '
        Me.pnlD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlD1.Controls.Add(Me.lblDebtor1)
        Me.pnlD1.Location = New System.Drawing.Point(700, 0)
        Me.pnlD1.Name = "pnlD1"
        Me.pnlD1.Size = New System.Drawing.Size(420, 30)
        Me.pnlD1.TabIndex = 0
        Me.pnlD1.Visible = False
        '
        'lblDebtor1
        '
        Me.lblDebtor1.Location = New System.Drawing.Point(6, 6)
        Me.lblDebtor1.Name = "lblDebtor1"
        Me.lblDebtor1.Size = New System.Drawing.Size(406, 20)
        Me.lblDebtor1.TabIndex = 0
        Me.lblDebtor1.Text = "Debtor 1"
        '
        'PanelLetter1
        '
        Me.PanelLetter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLetter1.Location = New System.Drawing.Point(1000, 0)
        Me.PanelLetter1.Name = "PanelLetter1"
        Me.PanelLetter1.Size = New System.Drawing.Size(200, 30)
        Me.PanelLetter1.TabIndex = 1
        Me.PanelLetter1.Visible = False
        '
        'txtD_LAST_NAME1
        '
        Me.txtD_LAST_NAME1.Location = New System.Drawing.Point(128, 6)
        Me.txtD_LAST_NAME1.Name = "txtD_LAST_NAME1"
        Me.txtD_LAST_NAME1.Size = New System.Drawing.Size(160, 20)
        Me.txtD_LAST_NAME1.TabIndex = 2
        '
        'txtD_FIRST_NAME1
        '
        Me.txtD_FIRST_NAME1.Location = New System.Drawing.Point(292, 6)
        Me.txtD_FIRST_NAME1.Name = "txtD_FIRST_NAME1"
        Me.txtD_FIRST_NAME1.Size = New System.Drawing.Size(160, 20)
        Me.txtD_FIRST_NAME1.TabIndex = 3
        '
        'txtD_MAILNAME1
        '
        Me.txtD_MAILNAME1.Location = New System.Drawing.Point(570, 6)
        Me.txtD_MAILNAME1.Name = "txtD_MAILNAME1"
        Me.txtD_MAILNAME1.Size = New System.Drawing.Size(160, 20)
        Me.txtD_MAILNAME1.TabIndex = 4
        '
        'txtAKA1
        '
        Me.txtAKA1.Location = New System.Drawing.Point(734, 6)
        Me.txtAKA1.Name = "txtAKA1"
        Me.txtAKA1.Size = New System.Drawing.Size(95, 20)
        Me.txtAKA1.TabIndex = 5
        '
        'lblDebtorForm1
        '
        Me.lblDebtorForm1.Location = New System.Drawing.Point(6, 9)
        Me.lblDebtorForm1.Name = "lblDebtorForm1"
        Me.lblDebtorForm1.Size = New System.Drawing.Size(120, 18)
        Me.lblDebtorForm1.TabIndex = 6
        Me.lblDebtorForm1.Text = "Last, first name"
        '
        'lblDebtorForm2
        '
        Me.lblDebtorForm2.Location = New System.Drawing.Point(462, 9)
        Me.lblDebtorForm2.Name = "lblDebtorForm2"
        Me.lblDebtorForm2.Size = New System.Drawing.Size(106, 18)
        Me.lblDebtorForm2.TabIndex = 7
        Me.lblDebtorForm2.Text = "Mail name, AKA"
        '
        'txtD_ADDRESS1
        '
        Me.txtD_ADDRESS1.Location = New System.Drawing.Point(176, 30)
        Me.txtD_ADDRESS1.Name = "txtD_ADDRESS1"
        Me.txtD_ADDRESS1.Size = New System.Drawing.Size(160, 20)
        Me.txtD_ADDRESS1.TabIndex = 8
        '
        'txtD_CITY1
        '
        Me.txtD_CITY1.Location = New System.Drawing.Point(340, 30)
        Me.txtD_CITY1.Name = "txtD_CITY1"
        Me.txtD_CITY1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_CITY1.TabIndex = 9
        '
        'txtD_State1
        '
        Me.txtD_State1.Location = New System.Drawing.Point(439, 30)
        Me.txtD_State1.Name = "txtD_State1"
        Me.txtD_State1.Size = New System.Drawing.Size(76, 20)
        Me.txtD_State1.TabIndex = 10
        '
        'txtD_Zip1
        '
        Me.txtD_Zip1.Location = New System.Drawing.Point(519, 30)
        Me.txtD_Zip1.Name = "txtD_Zip1"
        Me.txtD_Zip1.Size = New System.Drawing.Size(76, 20)
        Me.txtD_Zip1.TabIndex = 11
        '
        'txtAddress_Date1
        '
        Me.txtAddress_Date1.Location = New System.Drawing.Point(769, 30)
        Me.txtAddress_Date1.Name = "txtAddress_Date1"
        Me.txtAddress_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtAddress_Date1.TabIndex = 12
        '
        'txtAddress_Verified_Date1
        '
        Me.txtAddress_Verified_Date1.Location = New System.Drawing.Point(849, 30)
        Me.txtAddress_Verified_Date1.Name = "txtAddress_Verified_Date1"
        Me.txtAddress_Verified_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtAddress_Verified_Date1.TabIndex = 13
        '
        'PickerDebtorAddress1
        '
        Me.PickerDebtorAddress1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerDebtorAddress1.Location = New System.Drawing.Point(929, 30)
        Me.PickerDebtorAddress1.Name = "PickerDebtorAddress1"
        Me.PickerDebtorAddress1.Size = New System.Drawing.Size(100, 20)
        Me.PickerDebtorAddress1.TabIndex = 14
        '
        'lblDebtorForm3
        '
        Me.lblDebtorForm3.Location = New System.Drawing.Point(6, 33)
        Me.lblDebtorForm3.Name = "lblDebtorForm3"
        Me.lblDebtorForm3.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm3.TabIndex = 15
        Me.lblDebtorForm3.Text = "Address, city, state, zip"
        '
        'lblDebtorForm5
        '
        Me.lblDebtorForm5.Location = New System.Drawing.Point(605, 33)
        Me.lblDebtorForm5.Name = "lblDebtorForm5"
        Me.lblDebtorForm5.Size = New System.Drawing.Size(162, 18)
        Me.lblDebtorForm5.TabIndex = 16
        Me.lblDebtorForm5.Text = "Address date, verified"
        '
        'txtPhone1Date1
        '
        Me.txtPhone1Date1.Location = New System.Drawing.Point(93, 54)
        Me.txtPhone1Date1.Name = "txtPhone1Date1"
        Me.txtPhone1Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtPhone1Date1.TabIndex = 17
        '
        'PickerPhone11
        '
        Me.PickerPhone11.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerPhone11.Location = New System.Drawing.Point(173, 54)
        Me.PickerPhone11.Name = "PickerPhone11"
        Me.PickerPhone11.Size = New System.Drawing.Size(100, 20)
        Me.PickerPhone11.TabIndex = 18
        '
        'txtPhone2Date1
        '
        Me.txtPhone2Date1.Location = New System.Drawing.Point(277, 54)
        Me.txtPhone2Date1.Name = "txtPhone2Date1"
        Me.txtPhone2Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtPhone2Date1.TabIndex = 19
        '
        'PickerPhone21
        '
        Me.PickerPhone21.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerPhone21.Location = New System.Drawing.Point(357, 54)
        Me.PickerPhone21.Name = "PickerPhone21"
        Me.PickerPhone21.Size = New System.Drawing.Size(100, 20)
        Me.PickerPhone21.TabIndex = 20
        '
        'txtD_SSN1
        '
        Me.txtD_SSN1.Location = New System.Drawing.Point(589, 54)
        Me.txtD_SSN1.Name = "txtD_SSN1"
        Me.txtD_SSN1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SSN1.TabIndex = 21
        '
        'txtD_DOB1
        '
        Me.txtD_DOB1.Location = New System.Drawing.Point(688, 54)
        Me.txtD_DOB1.Name = "txtD_DOB1"
        Me.txtD_DOB1.Size = New System.Drawing.Size(76, 20)
        Me.txtD_DOB1.TabIndex = 22
        '
        'txtD_GENDER1
        '
        Me.txtD_GENDER1.Location = New System.Drawing.Point(768, 54)
        Me.txtD_GENDER1.Name = "txtD_GENDER1"
        Me.txtD_GENDER1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_GENDER1.TabIndex = 23
        '
        'lblDebtorForm6
        '
        Me.lblDebtorForm6.Location = New System.Drawing.Point(6, 57)
        Me.lblDebtorForm6.Name = "lblDebtorForm6"
        Me.lblDebtorForm6.Size = New System.Drawing.Size(85, 18)
        Me.lblDebtorForm6.TabIndex = 24
        Me.lblDebtorForm6.Text = "Phone dates"
        '
        'lblDebtorForm10
        '
        Me.lblDebtorForm10.Location = New System.Drawing.Point(467, 57)
        Me.lblDebtorForm10.Name = "lblDebtorForm10"
        Me.lblDebtorForm10.Size = New System.Drawing.Size(120, 18)
        Me.lblDebtorForm10.TabIndex = 25
        Me.lblDebtorForm10.Text = "SSN, DOB, gender"
        '
        'txtD_DL1
        '
        Me.txtD_DL1.Location = New System.Drawing.Point(170, 78)
        Me.txtD_DL1.Name = "txtD_DL1"
        Me.txtD_DL1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_DL1.TabIndex = 26
        '
        'txtD_DL_STATE1
        '
        Me.txtD_DL_STATE1.Location = New System.Drawing.Point(269, 78)
        Me.txtD_DL_STATE1.Name = "txtD_DL_STATE1"
        Me.txtD_DL_STATE1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_DL_STATE1.TabIndex = 27
        '
        'txtD_EMAIL1
        '
        Me.txtD_EMAIL1.Location = New System.Drawing.Point(368, 78)
        Me.txtD_EMAIL1.Name = "txtD_EMAIL1"
        Me.txtD_EMAIL1.Size = New System.Drawing.Size(160, 20)
        Me.txtD_EMAIL1.TabIndex = 28
        '
        'txtD_SPOUSE_NAME1
        '
        Me.txtD_SPOUSE_NAME1.Location = New System.Drawing.Point(695, 78)
        Me.txtD_SPOUSE_NAME1.Name = "txtD_SPOUSE_NAME1"
        Me.txtD_SPOUSE_NAME1.Size = New System.Drawing.Size(160, 20)
        Me.txtD_SPOUSE_NAME1.TabIndex = 29
        '
        'txtD_SPOUSE_SSN1
        '
        Me.txtD_SPOUSE_SSN1.Location = New System.Drawing.Point(859, 78)
        Me.txtD_SPOUSE_SSN1.Name = "txtD_SPOUSE_SSN1"
        Me.txtD_SPOUSE_SSN1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SPOUSE_SSN1.TabIndex = 30
        '
        'txtD_SPOUSE_DOB1
        '
        Me.txtD_SPOUSE_DOB1.Location = New System.Drawing.Point(958, 78)
        Me.txtD_SPOUSE_DOB1.Name = "txtD_SPOUSE_DOB1"
        Me.txtD_SPOUSE_DOB1.Size = New System.Drawing.Size(76, 20)
        Me.txtD_SPOUSE_DOB1.TabIndex = 31
        '
        'lblDebtorForm11
        '
        Me.lblDebtorForm11.Location = New System.Drawing.Point(6, 81)
        Me.lblDebtorForm11.Name = "lblDebtorForm11"
        Me.lblDebtorForm11.Size = New System.Drawing.Size(162, 18)
        Me.lblDebtorForm11.TabIndex = 32
        Me.lblDebtorForm11.Text = "Licence, state, e-mail"
        '
        'lblDebtorForm12
        '
        Me.lblDebtorForm12.Location = New System.Drawing.Point(538, 81)
        Me.lblDebtorForm12.Name = "lblDebtorForm12"
        Me.lblDebtorForm12.Size = New System.Drawing.Size(155, 18)
        Me.lblDebtorForm12.TabIndex = 33
        Me.lblDebtorForm12.Text = "Spouse name, SSN, DOB"
        '
        'txtD_SPOUSE_DL1
        '
        Me.txtD_SPOUSE_DL1.Location = New System.Drawing.Point(163, 102)
        Me.txtD_SPOUSE_DL1.Name = "txtD_SPOUSE_DL1"
        Me.txtD_SPOUSE_DL1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SPOUSE_DL1.TabIndex = 34
        '
        'txtD_SPOUSE_DL_STATE1
        '
        Me.txtD_SPOUSE_DL_STATE1.Location = New System.Drawing.Point(262, 102)
        Me.txtD_SPOUSE_DL_STATE1.Name = "txtD_SPOUSE_DL_STATE1"
        Me.txtD_SPOUSE_DL_STATE1.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SPOUSE_DL_STATE1.TabIndex = 35
        '
        'txtLandlor1
        '
        Me.txtLandlor1.Location = New System.Drawing.Point(475, 102)
        Me.txtLandlor1.Name = "txtLandlor1"
        Me.txtLandlor1.Size = New System.Drawing.Size(95, 20)
        Me.txtLandlor1.TabIndex = 36
        '
        'txtLandlor_Date1
        '
        Me.txtLandlor_Date1.Location = New System.Drawing.Point(574, 102)
        Me.txtLandlor_Date1.Name = "txtLandlor_Date1"
        Me.txtLandlor_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtLandlor_Date1.TabIndex = 37
        '
        'lblDebtorForm13
        '
        Me.lblDebtorForm13.Location = New System.Drawing.Point(6, 105)
        Me.lblDebtorForm13.Name = "lblDebtorForm13"
        Me.lblDebtorForm13.Size = New System.Drawing.Size(155, 18)
        Me.lblDebtorForm13.TabIndex = 38
        Me.lblDebtorForm13.Text = "Spouse licence, state"
        '
        'lblDebtorForm16
        '
        Me.lblDebtorForm16.Location = New System.Drawing.Point(367, 105)
        Me.lblDebtorForm16.Name = "lblDebtorForm16"
        Me.lblDebtorForm16.Size = New System.Drawing.Size(106, 18)
        Me.lblDebtorForm16.TabIndex = 39
        Me.lblDebtorForm16.Text = "Landlord, date"
        '
        'txtENAME1
        '
        Me.txtENAME1.Location = New System.Drawing.Point(176, 126)
        Me.txtENAME1.Name = "txtENAME1"
        Me.txtENAME1.Size = New System.Drawing.Size(160, 20)
        Me.txtENAME1.TabIndex = 40
        '
        'txtEADDRESS1
        '
        Me.txtEADDRESS1.Location = New System.Drawing.Point(340, 126)
        Me.txtEADDRESS1.Name = "txtEADDRESS1"
        Me.txtEADDRESS1.Size = New System.Drawing.Size(160, 20)
        Me.txtEADDRESS1.TabIndex = 41
        '
        'txtEPHONE1
        '
        Me.txtEPHONE1.Location = New System.Drawing.Point(504, 126)
        Me.txtEPHONE1.Name = "txtEPHONE1"
        Me.txtEPHONE1.Size = New System.Drawing.Size(95, 20)
        Me.txtEPHONE1.TabIndex = 42
        '
        'txtEContact_Name1
        '
        Me.txtEContact_Name1.Location = New System.Drawing.Point(779, 126)
        Me.txtEContact_Name1.Name = "txtEContact_Name1"
        Me.txtEContact_Name1.Size = New System.Drawing.Size(160, 20)
        Me.txtEContact_Name1.TabIndex = 43
        '
        'txtEDATE1
        '
        Me.txtEDATE1.Location = New System.Drawing.Point(943, 126)
        Me.txtEDATE1.Name = "txtEDATE1"
        Me.txtEDATE1.Size = New System.Drawing.Size(95, 20)
        Me.txtEDATE1.TabIndex = 44
        '
        'txtEmployID1
        '
        Me.txtEmployID1.Location = New System.Drawing.Point(1042, 126)
        Me.txtEmployID1.Name = "txtEmployID1"
        Me.txtEmployID1.Size = New System.Drawing.Size(95, 20)
        Me.txtEmployID1.TabIndex = 45
        '
        'lblDebtorForm17
        '
        Me.lblDebtorForm17.Location = New System.Drawing.Point(6, 129)
        Me.lblDebtorForm17.Name = "lblDebtorForm17"
        Me.lblDebtorForm17.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm17.TabIndex = 46
        Me.lblDebtorForm17.Text = "Employer, address, phone"
        '
        'lblDebtorForm18
        '
        Me.lblDebtorForm18.Location = New System.Drawing.Point(609, 129)
        Me.lblDebtorForm18.Name = "lblDebtorForm18"
        Me.lblDebtorForm18.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm18.TabIndex = 47
        Me.lblDebtorForm18.Text = "Employer contact, date, ID"
        '
        'txtBANKNAME11
        '
        Me.txtBANKNAME11.Location = New System.Drawing.Point(176, 150)
        Me.txtBANKNAME11.Name = "txtBANKNAME11"
        Me.txtBANKNAME11.Size = New System.Drawing.Size(160, 20)
        Me.txtBANKNAME11.TabIndex = 48
        '
        'txtBADDRESS11
        '
        Me.txtBADDRESS11.Location = New System.Drawing.Point(340, 150)
        Me.txtBADDRESS11.Name = "txtBADDRESS11"
        Me.txtBADDRESS11.Size = New System.Drawing.Size(160, 20)
        Me.txtBADDRESS11.TabIndex = 49
        '
        'txtBankPhone11
        '
        Me.txtBankPhone11.Location = New System.Drawing.Point(504, 150)
        Me.txtBankPhone11.Name = "txtBankPhone11"
        Me.txtBankPhone11.Size = New System.Drawing.Size(95, 20)
        Me.txtBankPhone11.TabIndex = 50
        '
        'txtROUTINGNUMBER11
        '
        Me.txtROUTINGNUMBER11.Location = New System.Drawing.Point(779, 150)
        Me.txtROUTINGNUMBER11.Name = "txtROUTINGNUMBER11"
        Me.txtROUTINGNUMBER11.Size = New System.Drawing.Size(95, 20)
        Me.txtROUTINGNUMBER11.TabIndex = 51
        '
        'txtACCOUNT11
        '
        Me.txtACCOUNT11.Location = New System.Drawing.Point(878, 150)
        Me.txtACCOUNT11.Name = "txtACCOUNT11"
        Me.txtACCOUNT11.Size = New System.Drawing.Size(95, 20)
        Me.txtACCOUNT11.TabIndex = 52
        '
        'txtBANKDATE11
        '
        Me.txtBANKDATE11.Location = New System.Drawing.Point(977, 150)
        Me.txtBANKDATE11.Name = "txtBANKDATE11"
        Me.txtBANKDATE11.Size = New System.Drawing.Size(95, 20)
        Me.txtBANKDATE11.TabIndex = 53
        '
        'txtBankID11
        '
        Me.txtBankID11.Location = New System.Drawing.Point(1076, 150)
        Me.txtBankID11.Name = "txtBankID11"
        Me.txtBankID11.Size = New System.Drawing.Size(95, 20)
        Me.txtBankID11.TabIndex = 54
        '
        'lblDebtorForm19
        '
        Me.lblDebtorForm19.Location = New System.Drawing.Point(6, 153)
        Me.lblDebtorForm19.Name = "lblDebtorForm19"
        Me.lblDebtorForm19.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm19.TabIndex = 55
        Me.lblDebtorForm19.Text = "Bank 1: name, address, phone"
        '
        'lblDebtorForm20
        '
        Me.lblDebtorForm20.Location = New System.Drawing.Point(609, 153)
        Me.lblDebtorForm20.Name = "lblDebtorForm20"
        Me.lblDebtorForm20.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm20.TabIndex = 56
        Me.lblDebtorForm20.Text = "Bank 1: routing, account, date, ID"
        '
        'txtBANKNAME21
        '
        Me.txtBANKNAME21.Location = New System.Drawing.Point(176, 174)
        Me.txtBANKNAME21.Name = "txtBANKNAME21"
        Me.txtBANKNAME21.Size = New System.Drawing.Size(160, 20)
        Me.txtBANKNAME21.TabIndex = 57
        '
        'txtBADDRESS21
        '
        Me.txtBADDRESS21.Location = New System.Drawing.Point(340, 174)
        Me.txtBADDRESS21.Name = "txtBADDRESS21"
        Me.txtBADDRESS21.Size = New System.Drawing.Size(160, 20)
        Me.txtBADDRESS21.TabIndex = 58
        '
        'txtBankPhone21
        '
        Me.txtBankPhone21.Location = New System.Drawing.Point(504, 174)
        Me.txtBankPhone21.Name = "txtBankPhone21"
        Me.txtBankPhone21.Size = New System.Drawing.Size(95, 20)
        Me.txtBankPhone21.TabIndex = 59
        '
        'txtROUTINGNUMBER21
        '
        Me.txtROUTINGNUMBER21.Location = New System.Drawing.Point(779, 174)
        Me.txtROUTINGNUMBER21.Name = "txtROUTINGNUMBER21"
        Me.txtROUTINGNUMBER21.Size = New System.Drawing.Size(95, 20)
        Me.txtROUTINGNUMBER21.TabIndex = 60
        '
        'txtACCOUNT21
        '
        Me.txtACCOUNT21.Location = New System.Drawing.Point(878, 174)
        Me.txtACCOUNT21.Name = "txtACCOUNT21"
        Me.txtACCOUNT21.Size = New System.Drawing.Size(95, 20)
        Me.txtACCOUNT21.TabIndex = 61
        '
        'txtBANKDATE21
        '
        Me.txtBANKDATE21.Location = New System.Drawing.Point(977, 174)
        Me.txtBANKDATE21.Name = "txtBANKDATE21"
        Me.txtBANKDATE21.Size = New System.Drawing.Size(95, 20)
        Me.txtBANKDATE21.TabIndex = 62
        '
        'txtBankID21
        '
        Me.txtBankID21.Location = New System.Drawing.Point(1076, 174)
        Me.txtBankID21.Name = "txtBankID21"
        Me.txtBankID21.Size = New System.Drawing.Size(95, 20)
        Me.txtBankID21.TabIndex = 63
        '
        'lblDebtorForm21
        '
        Me.lblDebtorForm21.Location = New System.Drawing.Point(6, 177)
        Me.lblDebtorForm21.Name = "lblDebtorForm21"
        Me.lblDebtorForm21.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm21.TabIndex = 64
        Me.lblDebtorForm21.Text = "Bank 2: name, address, phone"
        '
        'lblDebtorForm22
        '
        Me.lblDebtorForm22.Location = New System.Drawing.Point(609, 177)
        Me.lblDebtorForm22.Name = "lblDebtorForm22"
        Me.lblDebtorForm22.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm22.TabIndex = 65
        Me.lblDebtorForm22.Text = "Bank 2: routing, account, date, ID"
        '
        'txtASSETS11
        '
        Me.txtASSETS11.Location = New System.Drawing.Point(114, 198)
        Me.txtASSETS11.Name = "txtASSETS11"
        Me.txtASSETS11.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETS11.TabIndex = 66
        '
        'txtASSETSDATE11
        '
        Me.txtASSETSDATE11.Location = New System.Drawing.Point(278, 198)
        Me.txtASSETSDATE11.Name = "txtASSETSDATE11"
        Me.txtASSETSDATE11.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETSDATE11.TabIndex = 67
        '
        'txtASSETS21
        '
        Me.txtASSETS21.Location = New System.Drawing.Point(556, 198)
        Me.txtASSETS21.Name = "txtASSETS21"
        Me.txtASSETS21.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETS21.TabIndex = 68
        '
        'txtASSETSDATE21
        '
        Me.txtASSETSDATE21.Location = New System.Drawing.Point(720, 198)
        Me.txtASSETSDATE21.Name = "txtASSETSDATE21"
        Me.txtASSETSDATE21.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETSDATE21.TabIndex = 69
        '
        'lblDebtorForm31
        '
        Me.lblDebtorForm31.Location = New System.Drawing.Point(6, 201)
        Me.lblDebtorForm31.Name = "lblDebtorForm31"
        Me.lblDebtorForm31.Size = New System.Drawing.Size(106, 18)
        Me.lblDebtorForm31.TabIndex = 70
        Me.lblDebtorForm31.Text = "Assets 1, date"
        '
        'lblDebtorForm32
        '
        Me.lblDebtorForm32.Location = New System.Drawing.Point(448, 201)
        Me.lblDebtorForm32.Name = "lblDebtorForm32"
        Me.lblDebtorForm32.Size = New System.Drawing.Size(106, 18)
        Me.lblDebtorForm32.TabIndex = 71
        Me.lblDebtorForm32.Text = "Assets 2, date"
        '
        'txtOTHER11
        '
        Me.txtOTHER11.Location = New System.Drawing.Point(86, 222)
        Me.txtOTHER11.Name = "txtOTHER11"
        Me.txtOTHER11.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER11.TabIndex = 72
        '
        'txtOtherDate11
        '
        Me.txtOtherDate11.Location = New System.Drawing.Point(250, 222)
        Me.txtOtherDate11.Name = "txtOtherDate11"
        Me.txtOtherDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate11.TabIndex = 73
        '
        'txtOTHER21
        '
        Me.txtOTHER21.Location = New System.Drawing.Point(330, 222)
        Me.txtOTHER21.Name = "txtOTHER21"
        Me.txtOTHER21.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER21.TabIndex = 74
        '
        'txtOtherDate21
        '
        Me.txtOtherDate21.Location = New System.Drawing.Point(494, 222)
        Me.txtOtherDate21.Name = "txtOtherDate21"
        Me.txtOtherDate21.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate21.TabIndex = 75
        '
        'txtOTHER31
        '
        Me.txtOTHER31.Location = New System.Drawing.Point(660, 222)
        Me.txtOTHER31.Name = "txtOTHER31"
        Me.txtOTHER31.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER31.TabIndex = 76
        '
        'txtOtherDate31
        '
        Me.txtOtherDate31.Location = New System.Drawing.Point(824, 222)
        Me.txtOtherDate31.Name = "txtOtherDate31"
        Me.txtOtherDate31.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate31.TabIndex = 77
        '
        'txtOTHER41
        '
        Me.txtOTHER41.Location = New System.Drawing.Point(904, 222)
        Me.txtOTHER41.Name = "txtOTHER41"
        Me.txtOTHER41.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER41.TabIndex = 78
        '
        'txtOtherDate41
        '
        Me.txtOtherDate41.Location = New System.Drawing.Point(1068, 222)
        Me.txtOtherDate41.Name = "txtOtherDate41"
        Me.txtOtherDate41.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate41.TabIndex = 79
        '
        'lblDebtorForm33
        '
        Me.lblDebtorForm33.Location = New System.Drawing.Point(6, 225)
        Me.lblDebtorForm33.Name = "lblDebtorForm33"
        Me.lblDebtorForm33.Size = New System.Drawing.Size(78, 18)
        Me.lblDebtorForm33.TabIndex = 80
        Me.lblDebtorForm33.Text = "Other 1, 2"
        '
        'lblDebtorForm34
        '
        Me.lblDebtorForm34.Location = New System.Drawing.Point(580, 225)
        Me.lblDebtorForm34.Name = "lblDebtorForm34"
        Me.lblDebtorForm34.Size = New System.Drawing.Size(78, 18)
        Me.lblDebtorForm34.TabIndex = 81
        Me.lblDebtorForm34.Text = "Other 3, 4"
        '
        'txtIdNumber1
        '
        Me.txtIdNumber1.Location = New System.Drawing.Point(176, 246)
        Me.txtIdNumber1.Name = "txtIdNumber1"
        Me.txtIdNumber1.Size = New System.Drawing.Size(95, 20)
        Me.txtIdNumber1.TabIndex = 82
        '
        'txtCountyResidence1
        '
        Me.txtCountyResidence1.Location = New System.Drawing.Point(275, 246)
        Me.txtCountyResidence1.Name = "txtCountyResidence1"
        Me.txtCountyResidence1.Size = New System.Drawing.Size(95, 20)
        Me.txtCountyResidence1.TabIndex = 83
        '
        'cboBank11
        '
        Me.cboBank11.Location = New System.Drawing.Point(418, 246)
        Me.cboBank11.Name = "cboBank11"
        Me.cboBank11.Size = New System.Drawing.Size(150, 20)
        Me.cboBank11.TabIndex = 84
        '
        'cboBank21
        '
        Me.cboBank21.Location = New System.Drawing.Point(572, 246)
        Me.cboBank21.Name = "cboBank21"
        Me.cboBank21.Size = New System.Drawing.Size(150, 20)
        Me.cboBank21.TabIndex = 85
        '
        'cboEmployer1
        '
        Me.cboEmployer1.Location = New System.Drawing.Point(812, 246)
        Me.cboEmployer1.Name = "cboEmployer1"
        Me.cboEmployer1.Size = New System.Drawing.Size(150, 20)
        Me.cboEmployer1.TabIndex = 86
        '
        'lblDebtorForm35
        '
        Me.lblDebtorForm35.Location = New System.Drawing.Point(6, 249)
        Me.lblDebtorForm35.Name = "lblDebtorForm35"
        Me.lblDebtorForm35.Size = New System.Drawing.Size(168, 18)
        Me.lblDebtorForm35.TabIndex = 87
        Me.lblDebtorForm35.Text = "ID, county of residence"
        '
        'lblDebtorForm36
        '
        Me.lblDebtorForm36.Location = New System.Drawing.Point(380, 249)
        Me.lblDebtorForm36.Name = "lblDebtorForm36"
        Me.lblDebtorForm36.Size = New System.Drawing.Size(36, 18)
        Me.lblDebtorForm36.TabIndex = 88
        Me.lblDebtorForm36.Text = "Bank"
        '
        'lblDebtorForm37
        '
        Me.lblDebtorForm37.Location = New System.Drawing.Point(732, 249)
        Me.lblDebtorForm37.Name = "lblDebtorForm37"
        Me.lblDebtorForm37.Size = New System.Drawing.Size(78, 18)
        Me.lblDebtorForm37.TabIndex = 89
        Me.lblDebtorForm37.Text = "Employer 1"
        '
        'cboLastResult1
        '
        Me.cboLastResult1.Location = New System.Drawing.Point(107, 270)
        Me.cboLastResult1.Name = "cboLastResult1"
        Me.cboLastResult1.Size = New System.Drawing.Size(150, 20)
        Me.cboLastResult1.TabIndex = 90
        '
        'txtBackColor
        '
        Me.txtBackColor.Location = New System.Drawing.Point(347, 270)
        Me.txtBackColor.Name = "txtBackColor"
        Me.txtBackColor.Size = New System.Drawing.Size(95, 20)
        Me.txtBackColor.TabIndex = 91
        '
        'txtD_PHONE11
        '
        Me.txtD_PHONE11.Location = New System.Drawing.Point(497, 270)
        Me.txtD_PHONE11.Name = "txtD_PHONE11"
        Me.txtD_PHONE11.Size = New System.Drawing.Size(95, 20)
        Me.txtD_PHONE11.TabIndex = 92
        '
        'txtD_PHONE21
        '
        Me.txtD_PHONE21.Location = New System.Drawing.Point(596, 270)
        Me.txtD_PHONE21.Name = "txtD_PHONE21"
        Me.txtD_PHONE21.Size = New System.Drawing.Size(95, 20)
        Me.txtD_PHONE21.TabIndex = 93
        '
        'txtDebtorRemarks1
        '
        Me.txtDebtorRemarks1.Location = New System.Drawing.Point(823, 270)
        Me.txtDebtorRemarks1.Name = "txtDebtorRemarks1"
        Me.txtDebtorRemarks1.Size = New System.Drawing.Size(160, 20)
        Me.txtDebtorRemarks1.TabIndex = 94
        '
        'txtDOB1
        '
        Me.txtDOB1.Location = New System.Drawing.Point(1038, 270)
        Me.txtDOB1.Name = "txtDOB1"
        Me.txtDOB1.Size = New System.Drawing.Size(76, 20)
        Me.txtDOB1.TabIndex = 95
        '
        'lblDebtorForm38
        '
        Me.lblDebtorForm38.Location = New System.Drawing.Point(6, 273)
        Me.lblDebtorForm38.Name = "lblDebtorForm38"
        Me.lblDebtorForm38.Size = New System.Drawing.Size(99, 18)
        Me.lblDebtorForm38.TabIndex = 96
        Me.lblDebtorForm38.Text = "Last Result 1"
        '
        'lblDebtorForm39
        '
        Me.lblDebtorForm39.Location = New System.Drawing.Point(267, 273)
        Me.lblDebtorForm39.Name = "lblDebtorForm39"
        Me.lblDebtorForm39.Size = New System.Drawing.Size(78, 18)
        Me.lblDebtorForm39.TabIndex = 97
        Me.lblDebtorForm39.Text = "Back Color"
        '
        'lblDebtorForm40
        '
        Me.lblDebtorForm40.Location = New System.Drawing.Point(452, 273)
        Me.lblDebtorForm40.Name = "lblDebtorForm40"
        Me.lblDebtorForm40.Size = New System.Drawing.Size(43, 18)
        Me.lblDebtorForm40.TabIndex = 98
        Me.lblDebtorForm40.Text = "Phone"
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(701, 273)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(120, 18)
        Me.Label152.TabIndex = 99
        Me.Label152.Text = "Debtor Remarks 1"
        '
        'Label153
        '
        Me.Label153.Location = New System.Drawing.Point(993, 273)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(43, 18)
        Me.Label153.TabIndex = 100
        Me.Label153.Text = "DOB 1"
        '
        'txtFollowUp1
        '
        Me.txtFollowUp1.Location = New System.Drawing.Point(93, 294)
        Me.txtFollowUp1.Name = "txtFollowUp1"
        Me.txtFollowUp1.Size = New System.Drawing.Size(95, 20)
        Me.txtFollowUp1.TabIndex = 101
        '
        'txtNewNotes1
        '
        Me.txtNewNotes1.Location = New System.Drawing.Point(285, 294)
        Me.txtNewNotes1.Name = "txtNewNotes1"
        Me.txtNewNotes1.Size = New System.Drawing.Size(160, 20)
        Me.txtNewNotes1.TabIndex = 102
        '
        'txtNotes1
        '
        Me.txtNotes1.Location = New System.Drawing.Point(514, 294)
        Me.txtNotes1.Name = "txtNotes1"
        Me.txtNotes1.Size = New System.Drawing.Size(160, 20)
        Me.txtNotes1.TabIndex = 103
        '
        'Label154
        '
        Me.Label154.Location = New System.Drawing.Point(6, 297)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(85, 18)
        Me.Label154.TabIndex = 104
        Me.Label154.Text = "Follow Up 1"
        '
        'Label155
        '
        Me.Label155.Location = New System.Drawing.Point(198, 297)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(85, 18)
        Me.Label155.TabIndex = 105
        Me.Label155.Text = "New Notes 1"
        '
        'Label156
        '
        Me.Label156.Location = New System.Drawing.Point(455, 297)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(57, 18)
        Me.Label156.TabIndex = 106
        Me.Label156.Text = "Notes 1"
        '
        'tbcControl1
        '
        Me.tbcControl1.Controls.Add(Me.tabSearches)
        Me.tbcControl1.Location = New System.Drawing.Point(6, 322)
        Me.tbcControl1.Name = "tbcControl1"
        Me.tbcControl1.Size = New System.Drawing.Size(454, 646)
        Me.tbcControl1.TabIndex = 107
        '
        'tabSearches
        '
        Me.tabSearches.AutoScroll = True
        Me.tabSearches.Controls.Add(Me.txtSubSearchDate11)
        Me.tabSearches.Controls.Add(Me.txtSubSearchDate21)
        Me.tabSearches.Controls.Add(Me.Label157)
        Me.tabSearches.Controls.Add(Me.txtSubPrimeDate11)
        Me.tabSearches.Controls.Add(Me.txtSubPrimeDate21)
        Me.tabSearches.Controls.Add(Me.Label214)
        Me.tabSearches.Controls.Add(Me.txtScore11)
        Me.tabSearches.Controls.Add(Me.txtScore21)
        Me.tabSearches.Controls.Add(Me.Label215)
        Me.tabSearches.Controls.Add(Me.txtEResultsDate11)
        Me.tabSearches.Controls.Add(Me.txtEResultsDate21)
        Me.tabSearches.Controls.Add(Me.txtEResultsDate31)
        Me.tabSearches.Controls.Add(Me.txtEResultsDate41)
        Me.tabSearches.Controls.Add(Me.Label216)
        Me.tabSearches.Controls.Add(Me.txtESearchDate11)
        Me.tabSearches.Controls.Add(Me.txtESearchDate21)
        Me.tabSearches.Controls.Add(Me.txtESearchDate31)
        Me.tabSearches.Controls.Add(Me.txtESearchDate41)
        Me.tabSearches.Controls.Add(Me.Label217)
        Me.tabSearches.Controls.Add(Me.chkDoEmployment11)
        Me.tabSearches.Controls.Add(Me.chkDoEmployment21)
        Me.tabSearches.Controls.Add(Me.chkDoEmployment31)
        Me.tabSearches.Controls.Add(Me.chkDoEmployment41)
        Me.tabSearches.Controls.Add(Me.chkDoSubPrime11)
        Me.tabSearches.Controls.Add(Me.chkDoSubPrime21)
        Me.tabSearches.Controls.Add(Me.cmdPaidSearches1)
        Me.tabSearches.Controls.Add(Me.cmdScore1)
        Me.tabSearches.Controls.Add(Me.cmdSend1)
        Me.tabSearches.Controls.Add(Me.cmdSubprime)
        Me.tabSearches.Controls.Add(Me.lblAdmin1)
        Me.tabSearches.Controls.Add(Me.Label218)
        Me.tabSearches.Controls.Add(Me.chkSkiptrace_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick1_1)
        Me.tabSearches.Controls.Add(Me.txtSkiptrace_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch02_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick2_1)
        Me.tabSearches.Controls.Add(Me.txtSearch02_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch03_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick3_1)
        Me.tabSearches.Controls.Add(Me.txtSearch03_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch04_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick4_1)
        Me.tabSearches.Controls.Add(Me.txtSearch04_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch05_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick5_1)
        Me.tabSearches.Controls.Add(Me.txtSearch05_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch06_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick6_1)
        Me.tabSearches.Controls.Add(Me.txtSearch06_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch07_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick7_1)
        Me.tabSearches.Controls.Add(Me.txtSearch07_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch08_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick8_1)
        Me.tabSearches.Controls.Add(Me.txtSearch08_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch09_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick9_1)
        Me.tabSearches.Controls.Add(Me.txtSearch09_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch10_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick10_1)
        Me.tabSearches.Controls.Add(Me.txtSearch10_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch11_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick11_1)
        Me.tabSearches.Controls.Add(Me.txtSearch11_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch12_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick12_1)
        Me.tabSearches.Controls.Add(Me.txtSearch12_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch13_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick13_1)
        Me.tabSearches.Controls.Add(Me.txtSearch13_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch14_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick14_1)
        Me.tabSearches.Controls.Add(Me.txtSearch14_Date1)
        Me.tabSearches.Controls.Add(Me.chkSearch15_Needed1)
        Me.tabSearches.Controls.Add(Me.Pick15_1)
        Me.tabSearches.Controls.Add(Me.txtSearch15_Date1)
        Me.tabSearches.Name = "tabSearches"
        Me.tabSearches.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSearches.TabIndex = 0
        Me.tabSearches.Text = "Searches"
        Me.tabSearches.UseVisualStyleBackColor = True
        '
        'txtSubSearchDate11
        '
        Me.txtSubSearchDate11.Location = New System.Drawing.Point(128, 6)
        Me.txtSubSearchDate11.Name = "txtSubSearchDate11"
        Me.txtSubSearchDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtSubSearchDate11.TabIndex = 0
        '
        'txtSubSearchDate21
        '
        Me.txtSubSearchDate21.Location = New System.Drawing.Point(208, 6)
        Me.txtSubSearchDate21.Name = "txtSubSearchDate21"
        Me.txtSubSearchDate21.Size = New System.Drawing.Size(76, 20)
        Me.txtSubSearchDate21.TabIndex = 1
        '
        'Label157
        '
        Me.Label157.Location = New System.Drawing.Point(6, 9)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(120, 18)
        Me.Label157.TabIndex = 2
        Me.Label157.Text = "Sub search dates"
        '
        'txtSubPrimeDate11
        '
        Me.txtSubPrimeDate11.Location = New System.Drawing.Point(121, 30)
        Me.txtSubPrimeDate11.Name = "txtSubPrimeDate11"
        Me.txtSubPrimeDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtSubPrimeDate11.TabIndex = 3
        '
        'txtSubPrimeDate21
        '
        Me.txtSubPrimeDate21.Location = New System.Drawing.Point(201, 30)
        Me.txtSubPrimeDate21.Name = "txtSubPrimeDate21"
        Me.txtSubPrimeDate21.Size = New System.Drawing.Size(76, 20)
        Me.txtSubPrimeDate21.TabIndex = 4
        '
        'Label214
        '
        Me.Label214.Location = New System.Drawing.Point(6, 33)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(113, 18)
        Me.Label214.TabIndex = 5
        Me.Label214.Text = "Sub prime dates"
        '
        'txtScore11
        '
        Me.txtScore11.Location = New System.Drawing.Point(58, 54)
        Me.txtScore11.Name = "txtScore11"
        Me.txtScore11.Size = New System.Drawing.Size(95, 20)
        Me.txtScore11.TabIndex = 6
        '
        'txtScore21
        '
        Me.txtScore21.Location = New System.Drawing.Point(157, 54)
        Me.txtScore21.Name = "txtScore21"
        Me.txtScore21.Size = New System.Drawing.Size(95, 20)
        Me.txtScore21.TabIndex = 7
        '
        'Label215
        '
        Me.Label215.Location = New System.Drawing.Point(6, 57)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(50, 18)
        Me.Label215.TabIndex = 8
        Me.Label215.Text = "Scores"
        '
        'txtEResultsDate11
        '
        Me.txtEResultsDate11.Location = New System.Drawing.Point(114, 78)
        Me.txtEResultsDate11.Name = "txtEResultsDate11"
        Me.txtEResultsDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate11.TabIndex = 9
        '
        'txtEResultsDate21
        '
        Me.txtEResultsDate21.Location = New System.Drawing.Point(194, 78)
        Me.txtEResultsDate21.Name = "txtEResultsDate21"
        Me.txtEResultsDate21.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate21.TabIndex = 10
        '
        'txtEResultsDate31
        '
        Me.txtEResultsDate31.Location = New System.Drawing.Point(274, 78)
        Me.txtEResultsDate31.Name = "txtEResultsDate31"
        Me.txtEResultsDate31.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate31.TabIndex = 11
        '
        'txtEResultsDate41
        '
        Me.txtEResultsDate41.Location = New System.Drawing.Point(354, 78)
        Me.txtEResultsDate41.Name = "txtEResultsDate41"
        Me.txtEResultsDate41.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate41.TabIndex = 12
        '
        'Label216
        '
        Me.Label216.Location = New System.Drawing.Point(6, 81)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(106, 18)
        Me.Label216.TabIndex = 13
        Me.Label216.Text = "E Results Date"
        '
        'txtESearchDate11
        '
        Me.txtESearchDate11.Location = New System.Drawing.Point(107, 102)
        Me.txtESearchDate11.Name = "txtESearchDate11"
        Me.txtESearchDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate11.TabIndex = 14
        '
        'txtESearchDate21
        '
        Me.txtESearchDate21.Location = New System.Drawing.Point(187, 102)
        Me.txtESearchDate21.Name = "txtESearchDate21"
        Me.txtESearchDate21.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate21.TabIndex = 15
        '
        'txtESearchDate31
        '
        Me.txtESearchDate31.Location = New System.Drawing.Point(267, 102)
        Me.txtESearchDate31.Name = "txtESearchDate31"
        Me.txtESearchDate31.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate31.TabIndex = 16
        '
        'txtESearchDate41
        '
        Me.txtESearchDate41.Location = New System.Drawing.Point(347, 102)
        Me.txtESearchDate41.Name = "txtESearchDate41"
        Me.txtESearchDate41.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate41.TabIndex = 17
        '
        'Label217
        '
        Me.Label217.Location = New System.Drawing.Point(6, 105)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(99, 18)
        Me.Label217.TabIndex = 18
        Me.Label217.Text = "E Search Date"
        '
        'chkDoEmployment11
        '
        Me.chkDoEmployment11.Location = New System.Drawing.Point(6, 126)
        Me.chkDoEmployment11.Name = "chkDoEmployment11"
        Me.chkDoEmployment11.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment11.TabIndex = 19
        Me.chkDoEmployment11.Text = "Do Employment 11"
        Me.chkDoEmployment11.UseVisualStyleBackColor = True
        '
        'chkDoEmployment21
        '
        Me.chkDoEmployment21.Location = New System.Drawing.Point(158, 126)
        Me.chkDoEmployment21.Name = "chkDoEmployment21"
        Me.chkDoEmployment21.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment21.TabIndex = 20
        Me.chkDoEmployment21.Text = "Do Employment 21"
        Me.chkDoEmployment21.UseVisualStyleBackColor = True
        '
        'chkDoEmployment31
        '
        Me.chkDoEmployment31.Location = New System.Drawing.Point(6, 150)
        Me.chkDoEmployment31.Name = "chkDoEmployment31"
        Me.chkDoEmployment31.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment31.TabIndex = 21
        Me.chkDoEmployment31.Text = "Do Employment 31"
        Me.chkDoEmployment31.UseVisualStyleBackColor = True
        '
        'chkDoEmployment41
        '
        Me.chkDoEmployment41.Location = New System.Drawing.Point(158, 150)
        Me.chkDoEmployment41.Name = "chkDoEmployment41"
        Me.chkDoEmployment41.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment41.TabIndex = 22
        Me.chkDoEmployment41.Text = "Do Employment 41"
        Me.chkDoEmployment41.UseVisualStyleBackColor = True
        '
        'chkDoSubPrime11
        '
        Me.chkDoSubPrime11.Location = New System.Drawing.Point(6, 174)
        Me.chkDoSubPrime11.Name = "chkDoSubPrime11"
        Me.chkDoSubPrime11.Size = New System.Drawing.Size(135, 20)
        Me.chkDoSubPrime11.TabIndex = 23
        Me.chkDoSubPrime11.Text = "Do Sub Prime 11"
        Me.chkDoSubPrime11.UseVisualStyleBackColor = True
        '
        'chkDoSubPrime21
        '
        Me.chkDoSubPrime21.Location = New System.Drawing.Point(151, 174)
        Me.chkDoSubPrime21.Name = "chkDoSubPrime21"
        Me.chkDoSubPrime21.Size = New System.Drawing.Size(135, 20)
        Me.chkDoSubPrime21.TabIndex = 24
        Me.chkDoSubPrime21.Text = "Do Sub Prime 21"
        Me.chkDoSubPrime21.UseVisualStyleBackColor = True
        '
        'cmdPaidSearches1
        '
        Me.cmdPaidSearches1.Location = New System.Drawing.Point(6, 197)
        Me.cmdPaidSearches1.Name = "cmdPaidSearches1"
        Me.cmdPaidSearches1.Size = New System.Drawing.Size(127, 23)
        Me.cmdPaidSearches1.TabIndex = 25
        Me.cmdPaidSearches1.Text = "Paid Searches 1"
        Me.cmdPaidSearches1.UseVisualStyleBackColor = True
        '
        'cmdScore1
        '
        Me.cmdScore1.Location = New System.Drawing.Point(143, 197)
        Me.cmdScore1.Name = "cmdScore1"
        Me.cmdScore1.Size = New System.Drawing.Size(80, 23)
        Me.cmdScore1.TabIndex = 26
        Me.cmdScore1.Text = "Score 1"
        Me.cmdScore1.UseVisualStyleBackColor = True
        '
        'cmdSend1
        '
        Me.cmdSend1.Location = New System.Drawing.Point(233, 197)
        Me.cmdSend1.Name = "cmdSend1"
        Me.cmdSend1.Size = New System.Drawing.Size(80, 23)
        Me.cmdSend1.TabIndex = 27
        Me.cmdSend1.Text = "Send 1"
        Me.cmdSend1.UseVisualStyleBackColor = True
        '
        'cmdSubprime
        '
        Me.cmdSubprime.Location = New System.Drawing.Point(323, 197)
        Me.cmdSubprime.Name = "cmdSubprime"
        Me.cmdSubprime.Size = New System.Drawing.Size(80, 23)
        Me.cmdSubprime.TabIndex = 28
        Me.cmdSubprime.Text = "Subprime"
        Me.cmdSubprime.UseVisualStyleBackColor = True
        '
        'lblAdmin1
        '
        Me.lblAdmin1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdmin1.Location = New System.Drawing.Point(6, 222)
        Me.lblAdmin1.Name = "lblAdmin1"
        Me.lblAdmin1.Size = New System.Drawing.Size(60, 20)
        Me.lblAdmin1.TabIndex = 29
        '
        'Label218
        '
        Me.Label218.Location = New System.Drawing.Point(270, 254)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(95, 18)
        Me.Label218.TabIndex = 30
        Me.Label218.Text = "Search Date 1"
        '
        'chkSkiptrace_Needed1
        '
        Me.chkSkiptrace_Needed1.Location = New System.Drawing.Point(6, 272)
        Me.chkSkiptrace_Needed1.Name = "chkSkiptrace_Needed1"
        Me.chkSkiptrace_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSkiptrace_Needed1.TabIndex = 31
        Me.chkSkiptrace_Needed1.Text = "Skiptrace Needed 1"
        Me.chkSkiptrace_Needed1.UseVisualStyleBackColor = True
        '
        'Pick1_1
        '
        Me.Pick1_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick1_1.Location = New System.Drawing.Point(166, 272)
        Me.Pick1_1.Name = "Pick1_1"
        Me.Pick1_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick1_1.TabIndex = 32
        '
        'txtSkiptrace_Date1
        '
        Me.txtSkiptrace_Date1.Location = New System.Drawing.Point(270, 272)
        Me.txtSkiptrace_Date1.Name = "txtSkiptrace_Date1"
        Me.txtSkiptrace_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSkiptrace_Date1.TabIndex = 33
        '
        'chkSearch02_Needed1
        '
        Me.chkSearch02_Needed1.Location = New System.Drawing.Point(6, 294)
        Me.chkSearch02_Needed1.Name = "chkSearch02_Needed1"
        Me.chkSearch02_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch02_Needed1.TabIndex = 34
        Me.chkSearch02_Needed1.Text = "Search 02 Needed 1"
        Me.chkSearch02_Needed1.UseVisualStyleBackColor = True
        '
        'Pick2_1
        '
        Me.Pick2_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick2_1.Location = New System.Drawing.Point(166, 294)
        Me.Pick2_1.Name = "Pick2_1"
        Me.Pick2_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick2_1.TabIndex = 35
        '
        'txtSearch02_Date1
        '
        Me.txtSearch02_Date1.Location = New System.Drawing.Point(270, 294)
        Me.txtSearch02_Date1.Name = "txtSearch02_Date1"
        Me.txtSearch02_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch02_Date1.TabIndex = 36
        '
        'chkSearch03_Needed1
        '
        Me.chkSearch03_Needed1.Location = New System.Drawing.Point(6, 316)
        Me.chkSearch03_Needed1.Name = "chkSearch03_Needed1"
        Me.chkSearch03_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch03_Needed1.TabIndex = 37
        Me.chkSearch03_Needed1.Text = "Search 03 Needed 1"
        Me.chkSearch03_Needed1.UseVisualStyleBackColor = True
        '
        'Pick3_1
        '
        Me.Pick3_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick3_1.Location = New System.Drawing.Point(166, 316)
        Me.Pick3_1.Name = "Pick3_1"
        Me.Pick3_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick3_1.TabIndex = 38
        '
        'txtSearch03_Date1
        '
        Me.txtSearch03_Date1.Location = New System.Drawing.Point(270, 316)
        Me.txtSearch03_Date1.Name = "txtSearch03_Date1"
        Me.txtSearch03_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch03_Date1.TabIndex = 39
        '
        'chkSearch04_Needed1
        '
        Me.chkSearch04_Needed1.Location = New System.Drawing.Point(6, 338)
        Me.chkSearch04_Needed1.Name = "chkSearch04_Needed1"
        Me.chkSearch04_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch04_Needed1.TabIndex = 40
        Me.chkSearch04_Needed1.Text = "Search 04 Needed 1"
        Me.chkSearch04_Needed1.UseVisualStyleBackColor = True
        '
        'Pick4_1
        '
        Me.Pick4_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick4_1.Location = New System.Drawing.Point(166, 338)
        Me.Pick4_1.Name = "Pick4_1"
        Me.Pick4_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick4_1.TabIndex = 41
        '
        'txtSearch04_Date1
        '
        Me.txtSearch04_Date1.Location = New System.Drawing.Point(270, 338)
        Me.txtSearch04_Date1.Name = "txtSearch04_Date1"
        Me.txtSearch04_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch04_Date1.TabIndex = 42
        '
        'chkSearch05_Needed1
        '
        Me.chkSearch05_Needed1.Location = New System.Drawing.Point(6, 360)
        Me.chkSearch05_Needed1.Name = "chkSearch05_Needed1"
        Me.chkSearch05_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch05_Needed1.TabIndex = 43
        Me.chkSearch05_Needed1.Text = "Search 05 Needed 1"
        Me.chkSearch05_Needed1.UseVisualStyleBackColor = True
        '
        'Pick5_1
        '
        Me.Pick5_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick5_1.Location = New System.Drawing.Point(166, 360)
        Me.Pick5_1.Name = "Pick5_1"
        Me.Pick5_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick5_1.TabIndex = 44
        '
        'txtSearch05_Date1
        '
        Me.txtSearch05_Date1.Location = New System.Drawing.Point(270, 360)
        Me.txtSearch05_Date1.Name = "txtSearch05_Date1"
        Me.txtSearch05_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch05_Date1.TabIndex = 45
        '
        'chkSearch06_Needed1
        '
        Me.chkSearch06_Needed1.Location = New System.Drawing.Point(6, 382)
        Me.chkSearch06_Needed1.Name = "chkSearch06_Needed1"
        Me.chkSearch06_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch06_Needed1.TabIndex = 46
        Me.chkSearch06_Needed1.Text = "Search 06 Needed 1"
        Me.chkSearch06_Needed1.UseVisualStyleBackColor = True
        '
        'Pick6_1
        '
        Me.Pick6_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick6_1.Location = New System.Drawing.Point(166, 382)
        Me.Pick6_1.Name = "Pick6_1"
        Me.Pick6_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick6_1.TabIndex = 47
        '
        'txtSearch06_Date1
        '
        Me.txtSearch06_Date1.Location = New System.Drawing.Point(270, 382)
        Me.txtSearch06_Date1.Name = "txtSearch06_Date1"
        Me.txtSearch06_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch06_Date1.TabIndex = 48
        '
        'chkSearch07_Needed1
        '
        Me.chkSearch07_Needed1.Location = New System.Drawing.Point(6, 404)
        Me.chkSearch07_Needed1.Name = "chkSearch07_Needed1"
        Me.chkSearch07_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch07_Needed1.TabIndex = 49
        Me.chkSearch07_Needed1.Text = "Search 07 Needed 1"
        Me.chkSearch07_Needed1.UseVisualStyleBackColor = True
        '
        'Pick7_1
        '
        Me.Pick7_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick7_1.Location = New System.Drawing.Point(166, 404)
        Me.Pick7_1.Name = "Pick7_1"
        Me.Pick7_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick7_1.TabIndex = 50
        '
        'txtSearch07_Date1
        '
        Me.txtSearch07_Date1.Location = New System.Drawing.Point(270, 404)
        Me.txtSearch07_Date1.Name = "txtSearch07_Date1"
        Me.txtSearch07_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch07_Date1.TabIndex = 51
        '
        'chkSearch08_Needed1
        '
        Me.chkSearch08_Needed1.Location = New System.Drawing.Point(6, 426)
        Me.chkSearch08_Needed1.Name = "chkSearch08_Needed1"
        Me.chkSearch08_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch08_Needed1.TabIndex = 52
        Me.chkSearch08_Needed1.Text = "Search 08 Needed 1"
        Me.chkSearch08_Needed1.UseVisualStyleBackColor = True
        '
        'Pick8_1
        '
        Me.Pick8_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick8_1.Location = New System.Drawing.Point(166, 426)
        Me.Pick8_1.Name = "Pick8_1"
        Me.Pick8_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick8_1.TabIndex = 53
        '
        'txtSearch08_Date1
        '
        Me.txtSearch08_Date1.Location = New System.Drawing.Point(270, 426)
        Me.txtSearch08_Date1.Name = "txtSearch08_Date1"
        Me.txtSearch08_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch08_Date1.TabIndex = 54
        '
        'chkSearch09_Needed1
        '
        Me.chkSearch09_Needed1.Location = New System.Drawing.Point(6, 448)
        Me.chkSearch09_Needed1.Name = "chkSearch09_Needed1"
        Me.chkSearch09_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch09_Needed1.TabIndex = 55
        Me.chkSearch09_Needed1.Text = "Search 09 Needed 1"
        Me.chkSearch09_Needed1.UseVisualStyleBackColor = True
        '
        'Pick9_1
        '
        Me.Pick9_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick9_1.Location = New System.Drawing.Point(166, 448)
        Me.Pick9_1.Name = "Pick9_1"
        Me.Pick9_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick9_1.TabIndex = 56
        '
        'txtSearch09_Date1
        '
        Me.txtSearch09_Date1.Location = New System.Drawing.Point(270, 448)
        Me.txtSearch09_Date1.Name = "txtSearch09_Date1"
        Me.txtSearch09_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch09_Date1.TabIndex = 57
        '
        'chkSearch10_Needed1
        '
        Me.chkSearch10_Needed1.Location = New System.Drawing.Point(6, 470)
        Me.chkSearch10_Needed1.Name = "chkSearch10_Needed1"
        Me.chkSearch10_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch10_Needed1.TabIndex = 58
        Me.chkSearch10_Needed1.Text = "Search 10 Needed 1"
        Me.chkSearch10_Needed1.UseVisualStyleBackColor = True
        '
        'Pick10_1
        '
        Me.Pick10_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick10_1.Location = New System.Drawing.Point(166, 470)
        Me.Pick10_1.Name = "Pick10_1"
        Me.Pick10_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick10_1.TabIndex = 59
        '
        'txtSearch10_Date1
        '
        Me.txtSearch10_Date1.Location = New System.Drawing.Point(270, 470)
        Me.txtSearch10_Date1.Name = "txtSearch10_Date1"
        Me.txtSearch10_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch10_Date1.TabIndex = 60
        '
        'chkSearch11_Needed1
        '
        Me.chkSearch11_Needed1.Location = New System.Drawing.Point(6, 492)
        Me.chkSearch11_Needed1.Name = "chkSearch11_Needed1"
        Me.chkSearch11_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch11_Needed1.TabIndex = 61
        Me.chkSearch11_Needed1.Text = "Search 11 Needed 1"
        Me.chkSearch11_Needed1.UseVisualStyleBackColor = True
        '
        'Pick11_1
        '
        Me.Pick11_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick11_1.Location = New System.Drawing.Point(166, 492)
        Me.Pick11_1.Name = "Pick11_1"
        Me.Pick11_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick11_1.TabIndex = 62
        '
        'txtSearch11_Date1
        '
        Me.txtSearch11_Date1.Location = New System.Drawing.Point(270, 492)
        Me.txtSearch11_Date1.Name = "txtSearch11_Date1"
        Me.txtSearch11_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch11_Date1.TabIndex = 63
        '
        'chkSearch12_Needed1
        '
        Me.chkSearch12_Needed1.Location = New System.Drawing.Point(6, 514)
        Me.chkSearch12_Needed1.Name = "chkSearch12_Needed1"
        Me.chkSearch12_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch12_Needed1.TabIndex = 64
        Me.chkSearch12_Needed1.Text = "Search 12 Needed 1"
        Me.chkSearch12_Needed1.UseVisualStyleBackColor = True
        '
        'Pick12_1
        '
        Me.Pick12_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick12_1.Location = New System.Drawing.Point(166, 514)
        Me.Pick12_1.Name = "Pick12_1"
        Me.Pick12_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick12_1.TabIndex = 65
        '
        'txtSearch12_Date1
        '
        Me.txtSearch12_Date1.Location = New System.Drawing.Point(270, 514)
        Me.txtSearch12_Date1.Name = "txtSearch12_Date1"
        Me.txtSearch12_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch12_Date1.TabIndex = 66
        '
        'chkSearch13_Needed1
        '
        Me.chkSearch13_Needed1.Location = New System.Drawing.Point(6, 536)
        Me.chkSearch13_Needed1.Name = "chkSearch13_Needed1"
        Me.chkSearch13_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch13_Needed1.TabIndex = 67
        Me.chkSearch13_Needed1.Text = "Search 13 Needed 1"
        Me.chkSearch13_Needed1.UseVisualStyleBackColor = True
        '
        'Pick13_1
        '
        Me.Pick13_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick13_1.Location = New System.Drawing.Point(166, 536)
        Me.Pick13_1.Name = "Pick13_1"
        Me.Pick13_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick13_1.TabIndex = 68
        '
        'txtSearch13_Date1
        '
        Me.txtSearch13_Date1.Location = New System.Drawing.Point(270, 536)
        Me.txtSearch13_Date1.Name = "txtSearch13_Date1"
        Me.txtSearch13_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch13_Date1.TabIndex = 69
        '
        'chkSearch14_Needed1
        '
        Me.chkSearch14_Needed1.Location = New System.Drawing.Point(6, 558)
        Me.chkSearch14_Needed1.Name = "chkSearch14_Needed1"
        Me.chkSearch14_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch14_Needed1.TabIndex = 70
        Me.chkSearch14_Needed1.Text = "Search 14 Needed 1"
        Me.chkSearch14_Needed1.UseVisualStyleBackColor = True
        '
        'Pick14_1
        '
        Me.Pick14_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick14_1.Location = New System.Drawing.Point(166, 558)
        Me.Pick14_1.Name = "Pick14_1"
        Me.Pick14_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick14_1.TabIndex = 71
        '
        'txtSearch14_Date1
        '
        Me.txtSearch14_Date1.Location = New System.Drawing.Point(270, 558)
        Me.txtSearch14_Date1.Name = "txtSearch14_Date1"
        Me.txtSearch14_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch14_Date1.TabIndex = 72
        '
        'chkSearch15_Needed1
        '
        Me.chkSearch15_Needed1.Location = New System.Drawing.Point(6, 580)
        Me.chkSearch15_Needed1.Name = "chkSearch15_Needed1"
        Me.chkSearch15_Needed1.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch15_Needed1.TabIndex = 73
        Me.chkSearch15_Needed1.Text = "Search 15 Needed 1"
        Me.chkSearch15_Needed1.UseVisualStyleBackColor = True
        '
        'Pick15_1
        '
        Me.Pick15_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick15_1.Location = New System.Drawing.Point(166, 580)
        Me.Pick15_1.Name = "Pick15_1"
        Me.Pick15_1.Size = New System.Drawing.Size(100, 20)
        Me.Pick15_1.TabIndex = 74
        '
        'txtSearch15_Date1
        '
        Me.txtSearch15_Date1.Location = New System.Drawing.Point(270, 580)
        Me.txtSearch15_Date1.Name = "txtSearch15_Date1"
        Me.txtSearch15_Date1.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch15_Date1.TabIndex = 75
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label219)
        Me.Panel10.Controls.Add(Me.txtAccountNumber1Letters)
        Me.Panel10.Controls.Add(Me.txtIDNumber1Letters)
        Me.Panel10.Controls.Add(Me.txtLetterSettle1)
        Me.Panel10.Controls.Add(Me.txtLetterSettlePer1)
        Me.Panel10.Controls.Add(Me.Label241)
        Me.Panel10.Controls.Add(Me.Label243)
        Me.Panel10.Controls.Add(Me.txtPaymentStartDate1)
        Me.Panel10.Controls.Add(Me.txtNumberofDays1)
        Me.Panel10.Controls.Add(Me.txtPaymentAmount1)
        Me.Panel10.Controls.Add(Me.Label249)
        Me.Panel10.Controls.Add(Me.txtLetterReviewDate1)
        Me.Panel10.Controls.Add(Me.txtLastDueDate1)
        Me.Panel10.Controls.Add(Me.PickerLetters1_1)
        Me.Panel10.Controls.Add(Me.PickerLetters2_1)
        Me.Panel10.Controls.Add(Me.chkDeleteD1Review)
        Me.Panel10.Controls.Add(Me.Label250)
        Me.Panel10.Controls.Add(Me.cmdNote2Debtor1)
        Me.Panel10.Controls.Add(Me.cmdResetDates1)
        Me.Panel10.Controls.Add(Me.rdoDays1)
        Me.Panel10.Controls.Add(Me.rdoMonthly1)
        Me.Panel10.Controls.Add(Me.lblSettle1)
        Me.Panel10.Controls.Add(Me.Panel7)
        Me.Panel10.Controls.Add(Me.Label252)
        Me.Panel10.Controls.Add(Me.Label254)
        Me.Panel10.Controls.Add(Me.Label257)
        Me.Panel10.Controls.Add(Me.Label258)
        Me.Panel10.Controls.Add(Me.Label260)
        Me.Panel10.Controls.Add(Me.Label262)
        Me.Panel10.Controls.Add(Me.Label264)
        Me.Panel10.Controls.Add(Me.chkLetter011)
        Me.Panel10.Controls.Add(Me.chkNeedLetter011)
        Me.Panel10.Controls.Add(Me.chkPayroll011)
        Me.Panel10.Controls.Add(Me.lblPrintedDate011)
        Me.Panel10.Controls.Add(Me.txtDueDate011)
        Me.Panel10.Controls.Add(Me.txtPayrollDue011)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint011)
        Me.Panel10.Controls.Add(Me.txtToPrintDate011)
        Me.Panel10.Controls.Add(Me.chkLetter021)
        Me.Panel10.Controls.Add(Me.chkNeedLetter021)
        Me.Panel10.Controls.Add(Me.chkPayroll021)
        Me.Panel10.Controls.Add(Me.lblPrintedDate021)
        Me.Panel10.Controls.Add(Me.txtDueDate021)
        Me.Panel10.Controls.Add(Me.txtPayrollDue021)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint021)
        Me.Panel10.Controls.Add(Me.txtToPrintDate021)
        Me.Panel10.Controls.Add(Me.chkLetter031)
        Me.Panel10.Controls.Add(Me.chkNeedLetter031)
        Me.Panel10.Controls.Add(Me.chkPayroll031)
        Me.Panel10.Controls.Add(Me.lblPrintedDate031)
        Me.Panel10.Controls.Add(Me.txtDueDate031)
        Me.Panel10.Controls.Add(Me.txtPayrollDue031)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint031)
        Me.Panel10.Controls.Add(Me.txtToPrintDate031)
        Me.Panel10.Controls.Add(Me.chkLetter041)
        Me.Panel10.Controls.Add(Me.chkNeedLetter041)
        Me.Panel10.Controls.Add(Me.chkPayroll041)
        Me.Panel10.Controls.Add(Me.lblPrintedDate041)
        Me.Panel10.Controls.Add(Me.txtDueDate041)
        Me.Panel10.Controls.Add(Me.txtPayrollDue041)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint041)
        Me.Panel10.Controls.Add(Me.txtToPrintDate041)
        Me.Panel10.Controls.Add(Me.chkLetter051)
        Me.Panel10.Controls.Add(Me.chkNeedLetter051)
        Me.Panel10.Controls.Add(Me.chkPayroll051)
        Me.Panel10.Controls.Add(Me.lblPrintedDate051)
        Me.Panel10.Controls.Add(Me.txtDueDate051)
        Me.Panel10.Controls.Add(Me.txtPayrollDue051)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint051)
        Me.Panel10.Controls.Add(Me.txtToPrintDate051)
        Me.Panel10.Controls.Add(Me.chkLetter061)
        Me.Panel10.Controls.Add(Me.chkNeedLetter061)
        Me.Panel10.Controls.Add(Me.chkPayroll061)
        Me.Panel10.Controls.Add(Me.lblPrintedDate061)
        Me.Panel10.Controls.Add(Me.txtDueDate061)
        Me.Panel10.Controls.Add(Me.txtPayrollDue061)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint061)
        Me.Panel10.Controls.Add(Me.txtToPrintDate061)
        Me.Panel10.Controls.Add(Me.chkLetter071)
        Me.Panel10.Controls.Add(Me.chkNeedLetter071)
        Me.Panel10.Controls.Add(Me.chkPayroll071)
        Me.Panel10.Controls.Add(Me.lblPrintedDate071)
        Me.Panel10.Controls.Add(Me.txtDueDate071)
        Me.Panel10.Controls.Add(Me.txtPayrollDue071)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint071)
        Me.Panel10.Controls.Add(Me.txtToPrintDate071)
        Me.Panel10.Controls.Add(Me.chkLetter081)
        Me.Panel10.Controls.Add(Me.chkNeedLetter081)
        Me.Panel10.Controls.Add(Me.chkPayroll081)
        Me.Panel10.Controls.Add(Me.lblPrintedDate081)
        Me.Panel10.Controls.Add(Me.txtDueDate081)
        Me.Panel10.Controls.Add(Me.txtPayrollDue081)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint081)
        Me.Panel10.Controls.Add(Me.txtToPrintDate081)
        Me.Panel10.Controls.Add(Me.chkLetter091)
        Me.Panel10.Controls.Add(Me.chkNeedLetter091)
        Me.Panel10.Controls.Add(Me.chkPayroll091)
        Me.Panel10.Controls.Add(Me.lblPrintedDate091)
        Me.Panel10.Controls.Add(Me.txtDueDate091)
        Me.Panel10.Controls.Add(Me.txtPayrollDue091)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint091)
        Me.Panel10.Controls.Add(Me.txtToPrintDate091)
        Me.Panel10.Controls.Add(Me.chkLetter101)
        Me.Panel10.Controls.Add(Me.chkNeedLetter101)
        Me.Panel10.Controls.Add(Me.chkPayroll101)
        Me.Panel10.Controls.Add(Me.lblPrintedDate101)
        Me.Panel10.Controls.Add(Me.txtDueDate101)
        Me.Panel10.Controls.Add(Me.txtPayrollDue101)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint101)
        Me.Panel10.Controls.Add(Me.txtToPrintDate101)
        Me.Panel10.Controls.Add(Me.chkLetter111)
        Me.Panel10.Controls.Add(Me.chkNeedLetter111)
        Me.Panel10.Controls.Add(Me.chkPayroll111)
        Me.Panel10.Controls.Add(Me.lblPrintedDate111)
        Me.Panel10.Controls.Add(Me.txtDueDate111)
        Me.Panel10.Controls.Add(Me.txtPayrollDue111)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint111)
        Me.Panel10.Controls.Add(Me.txtToPrintDate111)
        Me.Panel10.Controls.Add(Me.chkLetter121)
        Me.Panel10.Controls.Add(Me.chkNeedLetter121)
        Me.Panel10.Controls.Add(Me.chkPayroll121)
        Me.Panel10.Controls.Add(Me.lblPrintedDate121)
        Me.Panel10.Controls.Add(Me.txtDueDate121)
        Me.Panel10.Controls.Add(Me.txtPayrollDue121)
        Me.Panel10.Controls.Add(Me.txtPayrollPrint121)
        Me.Panel10.Controls.Add(Me.txtToPrintDate121)
        Me.Panel10.Location = New System.Drawing.Point(472, 322)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(739, 490)
        Me.Panel10.TabIndex = 108
        '
        'Label219
        '
        Me.Label219.Location = New System.Drawing.Point(6, 4)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(132, 18)
        Me.Label219.TabIndex = 0
        Me.Label219.Text = "Debtor 1 letters"
        '
        'txtAccountNumber1Letters
        '
        Me.txtAccountNumber1Letters.Location = New System.Drawing.Point(170, 24)
        Me.txtAccountNumber1Letters.Name = "txtAccountNumber1Letters"
        Me.txtAccountNumber1Letters.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountNumber1Letters.TabIndex = 1
        '
        'txtIDNumber1Letters
        '
        Me.txtIDNumber1Letters.Location = New System.Drawing.Point(269, 24)
        Me.txtIDNumber1Letters.Name = "txtIDNumber1Letters"
        Me.txtIDNumber1Letters.Size = New System.Drawing.Size(95, 20)
        Me.txtIDNumber1Letters.TabIndex = 2
        '
        'txtLetterSettle1
        '
        Me.txtLetterSettle1.Location = New System.Drawing.Point(461, 24)
        Me.txtLetterSettle1.Name = "txtLetterSettle1"
        Me.txtLetterSettle1.Size = New System.Drawing.Size(95, 20)
        Me.txtLetterSettle1.TabIndex = 3
        '
        'txtLetterSettlePer1
        '
        Me.txtLetterSettlePer1.Location = New System.Drawing.Point(560, 24)
        Me.txtLetterSettlePer1.Name = "txtLetterSettlePer1"
        Me.txtLetterSettlePer1.Size = New System.Drawing.Size(76, 20)
        Me.txtLetterSettlePer1.TabIndex = 4
        '
        'Label241
        '
        Me.Label241.Location = New System.Drawing.Point(6, 27)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(162, 18)
        Me.Label241.TabIndex = 5
        Me.Label241.Text = "Account / ID (letters)"
        '
        'Label243
        '
        Me.Label243.Location = New System.Drawing.Point(374, 27)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(85, 18)
        Me.Label243.TabIndex = 6
        Me.Label243.Text = "Settle $, %"
        '
        'txtPaymentStartDate1
        '
        Me.txtPaymentStartDate1.Location = New System.Drawing.Point(176, 48)
        Me.txtPaymentStartDate1.Name = "txtPaymentStartDate1"
        Me.txtPaymentStartDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtPaymentStartDate1.TabIndex = 7
        '
        'txtNumberofDays1
        '
        Me.txtNumberofDays1.Location = New System.Drawing.Point(256, 48)
        Me.txtNumberofDays1.Name = "txtNumberofDays1"
        Me.txtNumberofDays1.Size = New System.Drawing.Size(76, 20)
        Me.txtNumberofDays1.TabIndex = 8
        '
        'txtPaymentAmount1
        '
        Me.txtPaymentAmount1.Location = New System.Drawing.Point(336, 48)
        Me.txtPaymentAmount1.Name = "txtPaymentAmount1"
        Me.txtPaymentAmount1.Size = New System.Drawing.Size(95, 20)
        Me.txtPaymentAmount1.TabIndex = 9
        '
        'Label249
        '
        Me.Label249.Location = New System.Drawing.Point(6, 51)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(168, 18)
        Me.Label249.TabIndex = 10
        Me.Label249.Text = "Start date, days, amount"
        '
        'txtLetterReviewDate1
        '
        Me.txtLetterReviewDate1.Location = New System.Drawing.Point(163, 72)
        Me.txtLetterReviewDate1.Name = "txtLetterReviewDate1"
        Me.txtLetterReviewDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtLetterReviewDate1.TabIndex = 11
        '
        'txtLastDueDate1
        '
        Me.txtLastDueDate1.Location = New System.Drawing.Point(243, 72)
        Me.txtLastDueDate1.Name = "txtLastDueDate1"
        Me.txtLastDueDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtLastDueDate1.TabIndex = 12
        '
        'PickerLetters1_1
        '
        Me.PickerLetters1_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerLetters1_1.Location = New System.Drawing.Point(323, 72)
        Me.PickerLetters1_1.Name = "PickerLetters1_1"
        Me.PickerLetters1_1.Size = New System.Drawing.Size(100, 20)
        Me.PickerLetters1_1.TabIndex = 13
        '
        'PickerLetters2_1
        '
        Me.PickerLetters2_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerLetters2_1.Location = New System.Drawing.Point(427, 72)
        Me.PickerLetters2_1.Name = "PickerLetters2_1"
        Me.PickerLetters2_1.Size = New System.Drawing.Size(100, 20)
        Me.PickerLetters2_1.TabIndex = 14
        '
        'chkDeleteD1Review
        '
        Me.chkDeleteD1Review.Location = New System.Drawing.Point(537, 72)
        Me.chkDeleteD1Review.Name = "chkDeleteD1Review"
        Me.chkDeleteD1Review.Size = New System.Drawing.Size(149, 20)
        Me.chkDeleteD1Review.TabIndex = 15
        Me.chkDeleteD1Review.Text = "Delete D 1 Review"
        Me.chkDeleteD1Review.UseVisualStyleBackColor = True
        '
        'Label250
        '
        Me.Label250.Location = New System.Drawing.Point(6, 75)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(155, 18)
        Me.Label250.TabIndex = 16
        Me.Label250.Text = "Review, last due date"
        '
        'cmdNote2Debtor1
        '
        Me.cmdNote2Debtor1.Location = New System.Drawing.Point(191, 95)
        Me.cmdNote2Debtor1.Name = "cmdNote2Debtor1"
        Me.cmdNote2Debtor1.Size = New System.Drawing.Size(127, 23)
        Me.cmdNote2Debtor1.TabIndex = 17
        Me.cmdNote2Debtor1.Text = "Note 2 Debtor 1"
        Me.cmdNote2Debtor1.UseVisualStyleBackColor = True
        '
        'cmdResetDates1
        '
        Me.cmdResetDates1.Location = New System.Drawing.Point(328, 95)
        Me.cmdResetDates1.Name = "cmdResetDates1"
        Me.cmdResetDates1.Size = New System.Drawing.Size(113, 23)
        Me.cmdResetDates1.TabIndex = 18
        Me.cmdResetDates1.Text = "Reset Dates 1"
        Me.cmdResetDates1.UseVisualStyleBackColor = True
        '
        'rdoDays1
        '
        Me.rdoDays1.Location = New System.Drawing.Point(6, 96)
        Me.rdoDays1.Name = "rdoDays1"
        Me.rdoDays1.Size = New System.Drawing.Size(72, 20)
        Me.rdoDays1.TabIndex = 19
        Me.rdoDays1.Text = "Days 1"
        Me.rdoDays1.UseVisualStyleBackColor = True
        '
        'rdoMonthly1
        '
        Me.rdoMonthly1.Location = New System.Drawing.Point(88, 96)
        Me.rdoMonthly1.Name = "rdoMonthly1"
        Me.rdoMonthly1.Size = New System.Drawing.Size(93, 20)
        Me.rdoMonthly1.TabIndex = 20
        Me.rdoMonthly1.Text = "Monthly 1"
        Me.rdoMonthly1.UseVisualStyleBackColor = True
        '
        'lblSettle1
        '
        Me.lblSettle1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSettle1.Location = New System.Drawing.Point(451, 96)
        Me.lblSettle1.Name = "lblSettle1"
        Me.lblSettle1.Size = New System.Drawing.Size(66, 20)
        Me.lblSettle1.TabIndex = 21
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label251)
        Me.Panel7.Controls.Add(Me.rdoSettleDollar1)
        Me.Panel7.Controls.Add(Me.rdoSettlePer1)
        Me.Panel7.Location = New System.Drawing.Point(6, 124)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(283, 56)
        Me.Panel7.TabIndex = 22
        '
        'Label251
        '
        Me.Label251.Location = New System.Drawing.Point(6, 4)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(83, 18)
        Me.Label251.TabIndex = 0
        Me.Label251.Text = "Settle by"
        '
        'rdoSettleDollar1
        '
        Me.rdoSettleDollar1.Location = New System.Drawing.Point(6, 24)
        Me.rdoSettleDollar1.Name = "rdoSettleDollar1"
        Me.rdoSettleDollar1.Size = New System.Drawing.Size(135, 20)
        Me.rdoSettleDollar1.TabIndex = 1
        Me.rdoSettleDollar1.Text = "Settle Dollar 1"
        Me.rdoSettleDollar1.UseVisualStyleBackColor = True
        '
        'rdoSettlePer1
        '
        Me.rdoSettlePer1.Location = New System.Drawing.Point(151, 24)
        Me.rdoSettlePer1.Name = "rdoSettlePer1"
        Me.rdoSettlePer1.Size = New System.Drawing.Size(114, 20)
        Me.rdoSettlePer1.TabIndex = 2
        Me.rdoSettlePer1.Text = "Settle Per 1"
        Me.rdoSettlePer1.UseVisualStyleBackColor = True
        '
        'Label252
        '
        Me.Label252.Location = New System.Drawing.Point(110, 192)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(83, 18)
        Me.Label252.TabIndex = 23
        Me.Label252.Text = "Need Letter"
        '
        'Label254
        '
        Me.Label254.Location = New System.Drawing.Point(197, 192)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(55, 18)
        Me.Label254.TabIndex = 24
        Me.Label254.Text = "Payroll"
        '
        'Label257
        '
        Me.Label257.Location = New System.Drawing.Point(256, 192)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(88, 18)
        Me.Label257.TabIndex = 25
        Me.Label257.Text = "Printed Date"
        '
        'Label258
        '
        Me.Label258.Location = New System.Drawing.Point(348, 192)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(76, 18)
        Me.Label258.TabIndex = 26
        Me.Label258.Text = "Due Date"
        '
        'Label260
        '
        Me.Label260.Location = New System.Drawing.Point(428, 192)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(81, 18)
        Me.Label260.TabIndex = 27
        Me.Label260.Text = "Payroll Due"
        '
        'Label262
        '
        Me.Label262.Location = New System.Drawing.Point(513, 192)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(95, 18)
        Me.Label262.TabIndex = 28
        Me.Label262.Text = "Payroll Print"
        '
        'Label264
        '
        Me.Label264.Location = New System.Drawing.Point(612, 192)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(95, 18)
        Me.Label264.TabIndex = 29
        Me.Label264.Text = "To Print Date"
        '
        'chkLetter011
        '
        Me.chkLetter011.Location = New System.Drawing.Point(6, 210)
        Me.chkLetter011.Name = "chkLetter011"
        Me.chkLetter011.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter011.TabIndex = 30
        Me.chkLetter011.Text = "Letter 011"
        Me.chkLetter011.UseVisualStyleBackColor = True
        '
        'chkNeedLetter011
        '
        Me.chkNeedLetter011.Location = New System.Drawing.Point(110, 210)
        Me.chkNeedLetter011.Name = "chkNeedLetter011"
        Me.chkNeedLetter011.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter011.TabIndex = 31
        Me.chkNeedLetter011.UseVisualStyleBackColor = True
        '
        'chkPayroll011
        '
        Me.chkPayroll011.Location = New System.Drawing.Point(197, 210)
        Me.chkPayroll011.Name = "chkPayroll011"
        Me.chkPayroll011.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll011.TabIndex = 32
        Me.chkPayroll011.UseVisualStyleBackColor = True
        '
        'lblPrintedDate011
        '
        Me.lblPrintedDate011.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate011.Location = New System.Drawing.Point(256, 210)
        Me.lblPrintedDate011.Name = "lblPrintedDate011"
        Me.lblPrintedDate011.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate011.TabIndex = 33
        '
        'txtDueDate011
        '
        Me.txtDueDate011.Location = New System.Drawing.Point(348, 210)
        Me.txtDueDate011.Name = "txtDueDate011"
        Me.txtDueDate011.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate011.TabIndex = 34
        '
        'txtPayrollDue011
        '
        Me.txtPayrollDue011.Location = New System.Drawing.Point(428, 210)
        Me.txtPayrollDue011.Name = "txtPayrollDue011"
        Me.txtPayrollDue011.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue011.TabIndex = 35
        '
        'txtPayrollPrint011
        '
        Me.txtPayrollPrint011.Location = New System.Drawing.Point(513, 210)
        Me.txtPayrollPrint011.Name = "txtPayrollPrint011"
        Me.txtPayrollPrint011.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint011.TabIndex = 36
        '
        'txtToPrintDate011
        '
        Me.txtToPrintDate011.Location = New System.Drawing.Point(612, 210)
        Me.txtToPrintDate011.Name = "txtToPrintDate011"
        Me.txtToPrintDate011.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate011.TabIndex = 37
        '
        'chkLetter021
        '
        Me.chkLetter021.Location = New System.Drawing.Point(6, 232)
        Me.chkLetter021.Name = "chkLetter021"
        Me.chkLetter021.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter021.TabIndex = 38
        Me.chkLetter021.Text = "Letter 021"
        Me.chkLetter021.UseVisualStyleBackColor = True
        '
        'chkNeedLetter021
        '
        Me.chkNeedLetter021.Location = New System.Drawing.Point(110, 232)
        Me.chkNeedLetter021.Name = "chkNeedLetter021"
        Me.chkNeedLetter021.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter021.TabIndex = 39
        Me.chkNeedLetter021.UseVisualStyleBackColor = True
        '
        'chkPayroll021
        '
        Me.chkPayroll021.Location = New System.Drawing.Point(197, 232)
        Me.chkPayroll021.Name = "chkPayroll021"
        Me.chkPayroll021.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll021.TabIndex = 40
        Me.chkPayroll021.UseVisualStyleBackColor = True
        '
        'lblPrintedDate021
        '
        Me.lblPrintedDate021.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate021.Location = New System.Drawing.Point(256, 232)
        Me.lblPrintedDate021.Name = "lblPrintedDate021"
        Me.lblPrintedDate021.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate021.TabIndex = 41
        '
        'txtDueDate021
        '
        Me.txtDueDate021.Location = New System.Drawing.Point(348, 232)
        Me.txtDueDate021.Name = "txtDueDate021"
        Me.txtDueDate021.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate021.TabIndex = 42
        '
        'txtPayrollDue021
        '
        Me.txtPayrollDue021.Location = New System.Drawing.Point(428, 232)
        Me.txtPayrollDue021.Name = "txtPayrollDue021"
        Me.txtPayrollDue021.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue021.TabIndex = 43
        '
        'txtPayrollPrint021
        '
        Me.txtPayrollPrint021.Location = New System.Drawing.Point(513, 232)
        Me.txtPayrollPrint021.Name = "txtPayrollPrint021"
        Me.txtPayrollPrint021.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint021.TabIndex = 44
        '
        'txtToPrintDate021
        '
        Me.txtToPrintDate021.Location = New System.Drawing.Point(612, 232)
        Me.txtToPrintDate021.Name = "txtToPrintDate021"
        Me.txtToPrintDate021.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate021.TabIndex = 45
        '
        'chkLetter031
        '
        Me.chkLetter031.Location = New System.Drawing.Point(6, 254)
        Me.chkLetter031.Name = "chkLetter031"
        Me.chkLetter031.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter031.TabIndex = 46
        Me.chkLetter031.Text = "Letter 031"
        Me.chkLetter031.UseVisualStyleBackColor = True
        '
        'chkNeedLetter031
        '
        Me.chkNeedLetter031.Location = New System.Drawing.Point(110, 254)
        Me.chkNeedLetter031.Name = "chkNeedLetter031"
        Me.chkNeedLetter031.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter031.TabIndex = 47
        Me.chkNeedLetter031.UseVisualStyleBackColor = True
        '
        'chkPayroll031
        '
        Me.chkPayroll031.Location = New System.Drawing.Point(197, 254)
        Me.chkPayroll031.Name = "chkPayroll031"
        Me.chkPayroll031.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll031.TabIndex = 48
        Me.chkPayroll031.UseVisualStyleBackColor = True
        '
        'lblPrintedDate031
        '
        Me.lblPrintedDate031.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate031.Location = New System.Drawing.Point(256, 254)
        Me.lblPrintedDate031.Name = "lblPrintedDate031"
        Me.lblPrintedDate031.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate031.TabIndex = 49
        '
        'txtDueDate031
        '
        Me.txtDueDate031.Location = New System.Drawing.Point(348, 254)
        Me.txtDueDate031.Name = "txtDueDate031"
        Me.txtDueDate031.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate031.TabIndex = 50
        '
        'txtPayrollDue031
        '
        Me.txtPayrollDue031.Location = New System.Drawing.Point(428, 254)
        Me.txtPayrollDue031.Name = "txtPayrollDue031"
        Me.txtPayrollDue031.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue031.TabIndex = 51
        '
        'txtPayrollPrint031
        '
        Me.txtPayrollPrint031.Location = New System.Drawing.Point(513, 254)
        Me.txtPayrollPrint031.Name = "txtPayrollPrint031"
        Me.txtPayrollPrint031.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint031.TabIndex = 52
        '
        'txtToPrintDate031
        '
        Me.txtToPrintDate031.Location = New System.Drawing.Point(612, 254)
        Me.txtToPrintDate031.Name = "txtToPrintDate031"
        Me.txtToPrintDate031.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate031.TabIndex = 53
        '
        'chkLetter041
        '
        Me.chkLetter041.Location = New System.Drawing.Point(6, 276)
        Me.chkLetter041.Name = "chkLetter041"
        Me.chkLetter041.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter041.TabIndex = 54
        Me.chkLetter041.Text = "Letter 041"
        Me.chkLetter041.UseVisualStyleBackColor = True
        '
        'chkNeedLetter041
        '
        Me.chkNeedLetter041.Location = New System.Drawing.Point(110, 276)
        Me.chkNeedLetter041.Name = "chkNeedLetter041"
        Me.chkNeedLetter041.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter041.TabIndex = 55
        Me.chkNeedLetter041.UseVisualStyleBackColor = True
        '
        'chkPayroll041
        '
        Me.chkPayroll041.Location = New System.Drawing.Point(197, 276)
        Me.chkPayroll041.Name = "chkPayroll041"
        Me.chkPayroll041.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll041.TabIndex = 56
        Me.chkPayroll041.UseVisualStyleBackColor = True
        '
        'lblPrintedDate041
        '
        Me.lblPrintedDate041.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate041.Location = New System.Drawing.Point(256, 276)
        Me.lblPrintedDate041.Name = "lblPrintedDate041"
        Me.lblPrintedDate041.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate041.TabIndex = 57
        '
        'txtDueDate041
        '
        Me.txtDueDate041.Location = New System.Drawing.Point(348, 276)
        Me.txtDueDate041.Name = "txtDueDate041"
        Me.txtDueDate041.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate041.TabIndex = 58
        '
        'txtPayrollDue041
        '
        Me.txtPayrollDue041.Location = New System.Drawing.Point(428, 276)
        Me.txtPayrollDue041.Name = "txtPayrollDue041"
        Me.txtPayrollDue041.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue041.TabIndex = 59
        '
        'txtPayrollPrint041
        '
        Me.txtPayrollPrint041.Location = New System.Drawing.Point(513, 276)
        Me.txtPayrollPrint041.Name = "txtPayrollPrint041"
        Me.txtPayrollPrint041.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint041.TabIndex = 60
        '
        'txtToPrintDate041
        '
        Me.txtToPrintDate041.Location = New System.Drawing.Point(612, 276)
        Me.txtToPrintDate041.Name = "txtToPrintDate041"
        Me.txtToPrintDate041.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate041.TabIndex = 61
        '
        'chkLetter051
        '
        Me.chkLetter051.Location = New System.Drawing.Point(6, 298)
        Me.chkLetter051.Name = "chkLetter051"
        Me.chkLetter051.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter051.TabIndex = 62
        Me.chkLetter051.Text = "Letter 051"
        Me.chkLetter051.UseVisualStyleBackColor = True
        '
        'chkNeedLetter051
        '
        Me.chkNeedLetter051.Location = New System.Drawing.Point(110, 298)
        Me.chkNeedLetter051.Name = "chkNeedLetter051"
        Me.chkNeedLetter051.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter051.TabIndex = 63
        Me.chkNeedLetter051.UseVisualStyleBackColor = True
        '
        'chkPayroll051
        '
        Me.chkPayroll051.Location = New System.Drawing.Point(197, 298)
        Me.chkPayroll051.Name = "chkPayroll051"
        Me.chkPayroll051.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll051.TabIndex = 64
        Me.chkPayroll051.UseVisualStyleBackColor = True
        '
        'lblPrintedDate051
        '
        Me.lblPrintedDate051.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate051.Location = New System.Drawing.Point(256, 298)
        Me.lblPrintedDate051.Name = "lblPrintedDate051"
        Me.lblPrintedDate051.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate051.TabIndex = 65
        '
        'txtDueDate051
        '
        Me.txtDueDate051.Location = New System.Drawing.Point(348, 298)
        Me.txtDueDate051.Name = "txtDueDate051"
        Me.txtDueDate051.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate051.TabIndex = 66
        '
        'txtPayrollDue051
        '
        Me.txtPayrollDue051.Location = New System.Drawing.Point(428, 298)
        Me.txtPayrollDue051.Name = "txtPayrollDue051"
        Me.txtPayrollDue051.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue051.TabIndex = 67
        '
        'txtPayrollPrint051
        '
        Me.txtPayrollPrint051.Location = New System.Drawing.Point(513, 298)
        Me.txtPayrollPrint051.Name = "txtPayrollPrint051"
        Me.txtPayrollPrint051.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint051.TabIndex = 68
        '
        'txtToPrintDate051
        '
        Me.txtToPrintDate051.Location = New System.Drawing.Point(612, 298)
        Me.txtToPrintDate051.Name = "txtToPrintDate051"
        Me.txtToPrintDate051.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate051.TabIndex = 69
        '
        'chkLetter061
        '
        Me.chkLetter061.Location = New System.Drawing.Point(6, 320)
        Me.chkLetter061.Name = "chkLetter061"
        Me.chkLetter061.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter061.TabIndex = 70
        Me.chkLetter061.Text = "Letter 061"
        Me.chkLetter061.UseVisualStyleBackColor = True
        '
        'chkNeedLetter061
        '
        Me.chkNeedLetter061.Location = New System.Drawing.Point(110, 320)
        Me.chkNeedLetter061.Name = "chkNeedLetter061"
        Me.chkNeedLetter061.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter061.TabIndex = 71
        Me.chkNeedLetter061.UseVisualStyleBackColor = True
        '
        'chkPayroll061
        '
        Me.chkPayroll061.Location = New System.Drawing.Point(197, 320)
        Me.chkPayroll061.Name = "chkPayroll061"
        Me.chkPayroll061.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll061.TabIndex = 72
        Me.chkPayroll061.UseVisualStyleBackColor = True
        '
        'lblPrintedDate061
        '
        Me.lblPrintedDate061.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate061.Location = New System.Drawing.Point(256, 320)
        Me.lblPrintedDate061.Name = "lblPrintedDate061"
        Me.lblPrintedDate061.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate061.TabIndex = 73
        '
        'txtDueDate061
        '
        Me.txtDueDate061.Location = New System.Drawing.Point(348, 320)
        Me.txtDueDate061.Name = "txtDueDate061"
        Me.txtDueDate061.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate061.TabIndex = 74
        '
        'txtPayrollDue061
        '
        Me.txtPayrollDue061.Location = New System.Drawing.Point(428, 320)
        Me.txtPayrollDue061.Name = "txtPayrollDue061"
        Me.txtPayrollDue061.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue061.TabIndex = 75
        '
        'txtPayrollPrint061
        '
        Me.txtPayrollPrint061.Location = New System.Drawing.Point(513, 320)
        Me.txtPayrollPrint061.Name = "txtPayrollPrint061"
        Me.txtPayrollPrint061.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint061.TabIndex = 76
        '
        'txtToPrintDate061
        '
        Me.txtToPrintDate061.Location = New System.Drawing.Point(612, 320)
        Me.txtToPrintDate061.Name = "txtToPrintDate061"
        Me.txtToPrintDate061.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate061.TabIndex = 77
        '
        'chkLetter071
        '
        Me.chkLetter071.Location = New System.Drawing.Point(6, 342)
        Me.chkLetter071.Name = "chkLetter071"
        Me.chkLetter071.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter071.TabIndex = 78
        Me.chkLetter071.Text = "Letter 071"
        Me.chkLetter071.UseVisualStyleBackColor = True
        '
        'chkNeedLetter071
        '
        Me.chkNeedLetter071.Location = New System.Drawing.Point(110, 342)
        Me.chkNeedLetter071.Name = "chkNeedLetter071"
        Me.chkNeedLetter071.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter071.TabIndex = 79
        Me.chkNeedLetter071.UseVisualStyleBackColor = True
        '
        'chkPayroll071
        '
        Me.chkPayroll071.Location = New System.Drawing.Point(197, 342)
        Me.chkPayroll071.Name = "chkPayroll071"
        Me.chkPayroll071.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll071.TabIndex = 80
        Me.chkPayroll071.UseVisualStyleBackColor = True
        '
        'lblPrintedDate071
        '
        Me.lblPrintedDate071.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate071.Location = New System.Drawing.Point(256, 342)
        Me.lblPrintedDate071.Name = "lblPrintedDate071"
        Me.lblPrintedDate071.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate071.TabIndex = 81
        '
        'txtDueDate071
        '
        Me.txtDueDate071.Location = New System.Drawing.Point(348, 342)
        Me.txtDueDate071.Name = "txtDueDate071"
        Me.txtDueDate071.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate071.TabIndex = 82
        '
        'txtPayrollDue071
        '
        Me.txtPayrollDue071.Location = New System.Drawing.Point(428, 342)
        Me.txtPayrollDue071.Name = "txtPayrollDue071"
        Me.txtPayrollDue071.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue071.TabIndex = 83
        '
        'txtPayrollPrint071
        '
        Me.txtPayrollPrint071.Location = New System.Drawing.Point(513, 342)
        Me.txtPayrollPrint071.Name = "txtPayrollPrint071"
        Me.txtPayrollPrint071.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint071.TabIndex = 84
        '
        'txtToPrintDate071
        '
        Me.txtToPrintDate071.Location = New System.Drawing.Point(612, 342)
        Me.txtToPrintDate071.Name = "txtToPrintDate071"
        Me.txtToPrintDate071.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate071.TabIndex = 85
        '
        'chkLetter081
        '
        Me.chkLetter081.Location = New System.Drawing.Point(6, 364)
        Me.chkLetter081.Name = "chkLetter081"
        Me.chkLetter081.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter081.TabIndex = 86
        Me.chkLetter081.Text = "Letter 081"
        Me.chkLetter081.UseVisualStyleBackColor = True
        '
        'chkNeedLetter081
        '
        Me.chkNeedLetter081.Location = New System.Drawing.Point(110, 364)
        Me.chkNeedLetter081.Name = "chkNeedLetter081"
        Me.chkNeedLetter081.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter081.TabIndex = 87
        Me.chkNeedLetter081.UseVisualStyleBackColor = True
        '
        'chkPayroll081
        '
        Me.chkPayroll081.Location = New System.Drawing.Point(197, 364)
        Me.chkPayroll081.Name = "chkPayroll081"
        Me.chkPayroll081.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll081.TabIndex = 88
        Me.chkPayroll081.UseVisualStyleBackColor = True
        '
        'lblPrintedDate081
        '
        Me.lblPrintedDate081.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate081.Location = New System.Drawing.Point(256, 364)
        Me.lblPrintedDate081.Name = "lblPrintedDate081"
        Me.lblPrintedDate081.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate081.TabIndex = 89
        '
        'txtDueDate081
        '
        Me.txtDueDate081.Location = New System.Drawing.Point(348, 364)
        Me.txtDueDate081.Name = "txtDueDate081"
        Me.txtDueDate081.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate081.TabIndex = 90
        '
        'txtPayrollDue081
        '
        Me.txtPayrollDue081.Location = New System.Drawing.Point(428, 364)
        Me.txtPayrollDue081.Name = "txtPayrollDue081"
        Me.txtPayrollDue081.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue081.TabIndex = 91
        '
        'txtPayrollPrint081
        '
        Me.txtPayrollPrint081.Location = New System.Drawing.Point(513, 364)
        Me.txtPayrollPrint081.Name = "txtPayrollPrint081"
        Me.txtPayrollPrint081.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint081.TabIndex = 92
        '
        'txtToPrintDate081
        '
        Me.txtToPrintDate081.Location = New System.Drawing.Point(612, 364)
        Me.txtToPrintDate081.Name = "txtToPrintDate081"
        Me.txtToPrintDate081.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate081.TabIndex = 93
        '
        'chkLetter091
        '
        Me.chkLetter091.Location = New System.Drawing.Point(6, 386)
        Me.chkLetter091.Name = "chkLetter091"
        Me.chkLetter091.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter091.TabIndex = 94
        Me.chkLetter091.Text = "Letter 091"
        Me.chkLetter091.UseVisualStyleBackColor = True
        '
        'chkNeedLetter091
        '
        Me.chkNeedLetter091.Location = New System.Drawing.Point(110, 386)
        Me.chkNeedLetter091.Name = "chkNeedLetter091"
        Me.chkNeedLetter091.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter091.TabIndex = 95
        Me.chkNeedLetter091.UseVisualStyleBackColor = True
        '
        'chkPayroll091
        '
        Me.chkPayroll091.Location = New System.Drawing.Point(197, 386)
        Me.chkPayroll091.Name = "chkPayroll091"
        Me.chkPayroll091.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll091.TabIndex = 96
        Me.chkPayroll091.UseVisualStyleBackColor = True
        '
        'lblPrintedDate091
        '
        Me.lblPrintedDate091.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate091.Location = New System.Drawing.Point(256, 386)
        Me.lblPrintedDate091.Name = "lblPrintedDate091"
        Me.lblPrintedDate091.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate091.TabIndex = 97
        '
        'txtDueDate091
        '
        Me.txtDueDate091.Location = New System.Drawing.Point(348, 386)
        Me.txtDueDate091.Name = "txtDueDate091"
        Me.txtDueDate091.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate091.TabIndex = 98
        '
        'txtPayrollDue091
        '
        Me.txtPayrollDue091.Location = New System.Drawing.Point(428, 386)
        Me.txtPayrollDue091.Name = "txtPayrollDue091"
        Me.txtPayrollDue091.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue091.TabIndex = 99
        '
        'txtPayrollPrint091
        '
        Me.txtPayrollPrint091.Location = New System.Drawing.Point(513, 386)
        Me.txtPayrollPrint091.Name = "txtPayrollPrint091"
        Me.txtPayrollPrint091.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint091.TabIndex = 100
        '
        'txtToPrintDate091
        '
        Me.txtToPrintDate091.Location = New System.Drawing.Point(612, 386)
        Me.txtToPrintDate091.Name = "txtToPrintDate091"
        Me.txtToPrintDate091.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate091.TabIndex = 101
        '
        'chkLetter101
        '
        Me.chkLetter101.Location = New System.Drawing.Point(6, 408)
        Me.chkLetter101.Name = "chkLetter101"
        Me.chkLetter101.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter101.TabIndex = 102
        Me.chkLetter101.Text = "Letter 101"
        Me.chkLetter101.UseVisualStyleBackColor = True
        '
        'chkNeedLetter101
        '
        Me.chkNeedLetter101.Location = New System.Drawing.Point(110, 408)
        Me.chkNeedLetter101.Name = "chkNeedLetter101"
        Me.chkNeedLetter101.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter101.TabIndex = 103
        Me.chkNeedLetter101.UseVisualStyleBackColor = True
        '
        'chkPayroll101
        '
        Me.chkPayroll101.Location = New System.Drawing.Point(197, 408)
        Me.chkPayroll101.Name = "chkPayroll101"
        Me.chkPayroll101.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll101.TabIndex = 104
        Me.chkPayroll101.UseVisualStyleBackColor = True
        '
        'lblPrintedDate101
        '
        Me.lblPrintedDate101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate101.Location = New System.Drawing.Point(256, 408)
        Me.lblPrintedDate101.Name = "lblPrintedDate101"
        Me.lblPrintedDate101.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate101.TabIndex = 105
        '
        'txtDueDate101
        '
        Me.txtDueDate101.Location = New System.Drawing.Point(348, 408)
        Me.txtDueDate101.Name = "txtDueDate101"
        Me.txtDueDate101.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate101.TabIndex = 106
        '
        'txtPayrollDue101
        '
        Me.txtPayrollDue101.Location = New System.Drawing.Point(428, 408)
        Me.txtPayrollDue101.Name = "txtPayrollDue101"
        Me.txtPayrollDue101.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue101.TabIndex = 107
        '
        'txtPayrollPrint101
        '
        Me.txtPayrollPrint101.Location = New System.Drawing.Point(513, 408)
        Me.txtPayrollPrint101.Name = "txtPayrollPrint101"
        Me.txtPayrollPrint101.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint101.TabIndex = 108
        '
        'txtToPrintDate101
        '
        Me.txtToPrintDate101.Location = New System.Drawing.Point(612, 408)
        Me.txtToPrintDate101.Name = "txtToPrintDate101"
        Me.txtToPrintDate101.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate101.TabIndex = 109
        '
        'chkLetter111
        '
        Me.chkLetter111.Location = New System.Drawing.Point(6, 430)
        Me.chkLetter111.Name = "chkLetter111"
        Me.chkLetter111.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter111.TabIndex = 110
        Me.chkLetter111.Text = "Letter 111"
        Me.chkLetter111.UseVisualStyleBackColor = True
        '
        'chkNeedLetter111
        '
        Me.chkNeedLetter111.Location = New System.Drawing.Point(110, 430)
        Me.chkNeedLetter111.Name = "chkNeedLetter111"
        Me.chkNeedLetter111.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter111.TabIndex = 111
        Me.chkNeedLetter111.UseVisualStyleBackColor = True
        '
        'chkPayroll111
        '
        Me.chkPayroll111.Location = New System.Drawing.Point(197, 430)
        Me.chkPayroll111.Name = "chkPayroll111"
        Me.chkPayroll111.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll111.TabIndex = 112
        Me.chkPayroll111.UseVisualStyleBackColor = True
        '
        'lblPrintedDate111
        '
        Me.lblPrintedDate111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate111.Location = New System.Drawing.Point(256, 430)
        Me.lblPrintedDate111.Name = "lblPrintedDate111"
        Me.lblPrintedDate111.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate111.TabIndex = 113
        '
        'txtDueDate111
        '
        Me.txtDueDate111.Location = New System.Drawing.Point(348, 430)
        Me.txtDueDate111.Name = "txtDueDate111"
        Me.txtDueDate111.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate111.TabIndex = 114
        '
        'txtPayrollDue111
        '
        Me.txtPayrollDue111.Location = New System.Drawing.Point(428, 430)
        Me.txtPayrollDue111.Name = "txtPayrollDue111"
        Me.txtPayrollDue111.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue111.TabIndex = 115
        '
        'txtPayrollPrint111
        '
        Me.txtPayrollPrint111.Location = New System.Drawing.Point(513, 430)
        Me.txtPayrollPrint111.Name = "txtPayrollPrint111"
        Me.txtPayrollPrint111.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint111.TabIndex = 116
        '
        'txtToPrintDate111
        '
        Me.txtToPrintDate111.Location = New System.Drawing.Point(612, 430)
        Me.txtToPrintDate111.Name = "txtToPrintDate111"
        Me.txtToPrintDate111.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate111.TabIndex = 117
        '
        'chkLetter121
        '
        Me.chkLetter121.Location = New System.Drawing.Point(6, 452)
        Me.chkLetter121.Name = "chkLetter121"
        Me.chkLetter121.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter121.TabIndex = 118
        Me.chkLetter121.Text = "Letter 121"
        Me.chkLetter121.UseVisualStyleBackColor = True
        '
        'chkNeedLetter121
        '
        Me.chkNeedLetter121.Location = New System.Drawing.Point(110, 452)
        Me.chkNeedLetter121.Name = "chkNeedLetter121"
        Me.chkNeedLetter121.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter121.TabIndex = 119
        Me.chkNeedLetter121.UseVisualStyleBackColor = True
        '
        'chkPayroll121
        '
        Me.chkPayroll121.Location = New System.Drawing.Point(197, 452)
        Me.chkPayroll121.Name = "chkPayroll121"
        Me.chkPayroll121.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll121.TabIndex = 120
        Me.chkPayroll121.UseVisualStyleBackColor = True
        '
        'lblPrintedDate121
        '
        Me.lblPrintedDate121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate121.Location = New System.Drawing.Point(256, 452)
        Me.lblPrintedDate121.Name = "lblPrintedDate121"
        Me.lblPrintedDate121.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate121.TabIndex = 121
        '
        'txtDueDate121
        '
        Me.txtDueDate121.Location = New System.Drawing.Point(348, 452)
        Me.txtDueDate121.Name = "txtDueDate121"
        Me.txtDueDate121.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate121.TabIndex = 122
        '
        'txtPayrollDue121
        '
        Me.txtPayrollDue121.Location = New System.Drawing.Point(428, 452)
        Me.txtPayrollDue121.Name = "txtPayrollDue121"
        Me.txtPayrollDue121.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue121.TabIndex = 123
        '
        'txtPayrollPrint121
        '
        Me.txtPayrollPrint121.Location = New System.Drawing.Point(513, 452)
        Me.txtPayrollPrint121.Name = "txtPayrollPrint121"
        Me.txtPayrollPrint121.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint121.TabIndex = 124
        '
        'txtToPrintDate121
        '
        Me.txtToPrintDate121.Location = New System.Drawing.Point(612, 452)
        Me.txtToPrintDate121.Name = "txtToPrintDate121"
        Me.txtToPrintDate121.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate121.TabIndex = 125
        '
        'txtUserDefinedD11
        '
        Me.txtUserDefinedD11.Location = New System.Drawing.Point(601, 820)
        Me.txtUserDefinedD11.Name = "txtUserDefinedD11"
        Me.txtUserDefinedD11.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD11.TabIndex = 109
        '
        'txtUserDefinedD12
        '
        Me.txtUserDefinedD12.Location = New System.Drawing.Point(835, 820)
        Me.txtUserDefinedD12.Name = "txtUserDefinedD12"
        Me.txtUserDefinedD12.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD12.TabIndex = 110
        '
        'txtUserDefinedD13
        '
        Me.txtUserDefinedD13.Location = New System.Drawing.Point(1069, 820)
        Me.txtUserDefinedD13.Name = "txtUserDefinedD13"
        Me.txtUserDefinedD13.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD13.TabIndex = 111
        '
        'lblUserDefinedD11
        '
        Me.lblUserDefinedD11.Location = New System.Drawing.Point(472, 823)
        Me.lblUserDefinedD11.Name = "lblUserDefinedD11"
        Me.lblUserDefinedD11.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD11.TabIndex = 112
        Me.lblUserDefinedD11.Text = "User Defined D 11"
        '
        'lblUserDefinedD12
        '
        Me.lblUserDefinedD12.Location = New System.Drawing.Point(706, 823)
        Me.lblUserDefinedD12.Name = "lblUserDefinedD12"
        Me.lblUserDefinedD12.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD12.TabIndex = 113
        Me.lblUserDefinedD12.Text = "User Defined D 12"
        '
        'lblUserDefinedD13
        '
        Me.lblUserDefinedD13.Location = New System.Drawing.Point(940, 823)
        Me.lblUserDefinedD13.Name = "lblUserDefinedD13"
        Me.lblUserDefinedD13.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD13.TabIndex = 114
        Me.lblUserDefinedD13.Text = "User Defined D 13"
        '
        'txtUserDefinedD14
        '
        Me.txtUserDefinedD14.Location = New System.Drawing.Point(601, 844)
        Me.txtUserDefinedD14.Name = "txtUserDefinedD14"
        Me.txtUserDefinedD14.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD14.TabIndex = 115
        '
        'txtUserDefinedD15
        '
        Me.txtUserDefinedD15.Location = New System.Drawing.Point(835, 844)
        Me.txtUserDefinedD15.Name = "txtUserDefinedD15"
        Me.txtUserDefinedD15.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD15.TabIndex = 116
        '
        'txtUserDefinedD16
        '
        Me.txtUserDefinedD16.Location = New System.Drawing.Point(1069, 844)
        Me.txtUserDefinedD16.Name = "txtUserDefinedD16"
        Me.txtUserDefinedD16.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD16.TabIndex = 117
        '
        'lblUserDefinedD14
        '
        Me.lblUserDefinedD14.Location = New System.Drawing.Point(472, 847)
        Me.lblUserDefinedD14.Name = "lblUserDefinedD14"
        Me.lblUserDefinedD14.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD14.TabIndex = 118
        Me.lblUserDefinedD14.Text = "User Defined D 14"
        '
        'lblUserDefinedD15
        '
        Me.lblUserDefinedD15.Location = New System.Drawing.Point(706, 847)
        Me.lblUserDefinedD15.Name = "lblUserDefinedD15"
        Me.lblUserDefinedD15.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD15.TabIndex = 119
        Me.lblUserDefinedD15.Text = "User Defined D 15"
        '
        'lblUserDefinedD16
        '
        Me.lblUserDefinedD16.Location = New System.Drawing.Point(940, 847)
        Me.lblUserDefinedD16.Name = "lblUserDefinedD16"
        Me.lblUserDefinedD16.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD16.TabIndex = 120
        Me.lblUserDefinedD16.Text = "User Defined D 16"
        '
        'txtUserDefinedD17
        '
        Me.txtUserDefinedD17.Location = New System.Drawing.Point(601, 868)
        Me.txtUserDefinedD17.Name = "txtUserDefinedD17"
        Me.txtUserDefinedD17.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD17.TabIndex = 121
        '
        'txtUserDefinedD18
        '
        Me.txtUserDefinedD18.Location = New System.Drawing.Point(835, 868)
        Me.txtUserDefinedD18.Name = "txtUserDefinedD18"
        Me.txtUserDefinedD18.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD18.TabIndex = 122
        '
        'txtUserDefinedD19
        '
        Me.txtUserDefinedD19.Location = New System.Drawing.Point(1069, 868)
        Me.txtUserDefinedD19.Name = "txtUserDefinedD19"
        Me.txtUserDefinedD19.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD19.TabIndex = 123
        '
        'lblUserDefinedD17
        '
        Me.lblUserDefinedD17.Location = New System.Drawing.Point(472, 871)
        Me.lblUserDefinedD17.Name = "lblUserDefinedD17"
        Me.lblUserDefinedD17.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD17.TabIndex = 124
        Me.lblUserDefinedD17.Text = "User Defined D 17"
        '
        'lblUserDefinedD18
        '
        Me.lblUserDefinedD18.Location = New System.Drawing.Point(706, 871)
        Me.lblUserDefinedD18.Name = "lblUserDefinedD18"
        Me.lblUserDefinedD18.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD18.TabIndex = 125
        Me.lblUserDefinedD18.Text = "User Defined D 18"
        '
        'lblUserDefinedD19
        '
        Me.lblUserDefinedD19.Location = New System.Drawing.Point(940, 871)
        Me.lblUserDefinedD19.Name = "lblUserDefinedD19"
        Me.lblUserDefinedD19.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD19.TabIndex = 126
        Me.lblUserDefinedD19.Text = "User Defined D 19"
        '
        'txtUserDefinedD110
        '
        Me.txtUserDefinedD110.Location = New System.Drawing.Point(608, 892)
        Me.txtUserDefinedD110.Name = "txtUserDefinedD110"
        Me.txtUserDefinedD110.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD110.TabIndex = 127
        '
        'chkActiveDebtor1
        '
        Me.chkActiveDebtor1.Location = New System.Drawing.Point(713, 892)
        Me.chkActiveDebtor1.Name = "chkActiveDebtor1"
        Me.chkActiveDebtor1.Size = New System.Drawing.Size(135, 20)
        Me.chkActiveDebtor1.TabIndex = 128
        Me.chkActiveDebtor1.Text = "Active Debtor 1"
        Me.chkActiveDebtor1.UseVisualStyleBackColor = True
        '
        'chkActiveExecution1
        '
        Me.chkActiveExecution1.Location = New System.Drawing.Point(858, 892)
        Me.chkActiveExecution1.Name = "chkActiveExecution1"
        Me.chkActiveExecution1.Size = New System.Drawing.Size(156, 20)
        Me.chkActiveExecution1.TabIndex = 129
        Me.chkActiveExecution1.Text = "Active Execution 1"
        Me.chkActiveExecution1.UseVisualStyleBackColor = True
        '
        'chkActivePayment1
        '
        Me.chkActivePayment1.Location = New System.Drawing.Point(1024, 892)
        Me.chkActivePayment1.Name = "chkActivePayment1"
        Me.chkActivePayment1.Size = New System.Drawing.Size(142, 20)
        Me.chkActivePayment1.TabIndex = 130
        Me.chkActivePayment1.Text = "Active Payment 1"
        Me.chkActivePayment1.UseVisualStyleBackColor = True
        '
        'lblUserDefinedD110
        '
        Me.lblUserDefinedD110.Location = New System.Drawing.Point(472, 895)
        Me.lblUserDefinedD110.Name = "lblUserDefinedD110"
        Me.lblUserDefinedD110.Size = New System.Drawing.Size(134, 18)
        Me.lblUserDefinedD110.TabIndex = 131
        Me.lblUserDefinedD110.Text = "User Defined D 110"
        '
        'chkDead_End1
        '
        Me.chkDead_End1.Location = New System.Drawing.Point(472, 916)
        Me.chkDead_End1.Name = "chkDead_End1"
        Me.chkDead_End1.Size = New System.Drawing.Size(100, 20)
        Me.chkDead_End1.TabIndex = 132
        Me.chkDead_End1.Text = "Dead End 1"
        Me.chkDead_End1.UseVisualStyleBackColor = True
        '
        'chkDoNotCall1
        '
        Me.chkDoNotCall1.Location = New System.Drawing.Point(582, 916)
        Me.chkDoNotCall1.Name = "chkDoNotCall1"
        Me.chkDoNotCall1.Size = New System.Drawing.Size(121, 20)
        Me.chkDoNotCall1.TabIndex = 133
        Me.chkDoNotCall1.Text = "Do Not Call 1"
        Me.chkDoNotCall1.UseVisualStyleBackColor = True
        '
        'chkIsCollection1
        '
        Me.chkIsCollection1.Location = New System.Drawing.Point(713, 916)
        Me.chkIsCollection1.Name = "chkIsCollection1"
        Me.chkIsCollection1.Size = New System.Drawing.Size(135, 20)
        Me.chkIsCollection1.TabIndex = 134
        Me.chkIsCollection1.Text = "Is Collection 1"
        Me.chkIsCollection1.UseVisualStyleBackColor = True
        '
        'chkIsJudgment1
        '
        Me.chkIsJudgment1.Location = New System.Drawing.Point(858, 916)
        Me.chkIsJudgment1.Name = "chkIsJudgment1"
        Me.chkIsJudgment1.Size = New System.Drawing.Size(121, 20)
        Me.chkIsJudgment1.TabIndex = 135
        Me.chkIsJudgment1.Text = "Is Judgment 1"
        Me.chkIsJudgment1.UseVisualStyleBackColor = True
        '
        'chkMarkDebtor1
        '
        Me.chkMarkDebtor1.Location = New System.Drawing.Point(989, 916)
        Me.chkMarkDebtor1.Name = "chkMarkDebtor1"
        Me.chkMarkDebtor1.Size = New System.Drawing.Size(121, 20)
        Me.chkMarkDebtor1.TabIndex = 136
        Me.chkMarkDebtor1.Text = "Mark Debtor 1"
        Me.chkMarkDebtor1.UseVisualStyleBackColor = True
        '
        'chkNeither1
        '
        Me.chkNeither1.Location = New System.Drawing.Point(472, 940)
        Me.chkNeither1.Name = "chkNeither1"
        Me.chkNeither1.Size = New System.Drawing.Size(93, 20)
        Me.chkNeither1.TabIndex = 137
        Me.chkNeither1.Text = "Neither 1"
        Me.chkNeither1.UseVisualStyleBackColor = True
        '
        'chkPossExecution1
        '
        Me.chkPossExecution1.Location = New System.Drawing.Point(575, 940)
        Me.chkPossExecution1.Name = "chkPossExecution1"
        Me.chkPossExecution1.Size = New System.Drawing.Size(142, 20)
        Me.chkPossExecution1.TabIndex = 138
        Me.chkPossExecution1.Text = "Poss Execution 1"
        Me.chkPossExecution1.UseVisualStyleBackColor = True
        '
        'chkSSI1
        '
        Me.chkSSI1.Location = New System.Drawing.Point(727, 940)
        Me.chkSSI1.Name = "chkSSI1"
        Me.chkSSI1.Size = New System.Drawing.Size(65, 20)
        Me.chkSSI1.TabIndex = 139
        Me.chkSSI1.Text = "SSI 1"
        Me.chkSSI1.UseVisualStyleBackColor = True
        '
        'chkUpLowD1
        '
        Me.chkUpLowD1.Location = New System.Drawing.Point(802, 940)
        Me.chkUpLowD1.Name = "chkUpLowD1"
        Me.chkUpLowD1.Size = New System.Drawing.Size(100, 20)
        Me.chkUpLowD1.TabIndex = 140
        Me.chkUpLowD1.Text = "Up Low D 1"
        Me.chkUpLowD1.UseVisualStyleBackColor = True
        '
        'chkVerifiedAddress1
        '
        Me.chkVerifiedAddress1.Location = New System.Drawing.Point(912, 940)
        Me.chkVerifiedAddress1.Name = "chkVerifiedAddress1"
        Me.chkVerifiedAddress1.Size = New System.Drawing.Size(156, 20)
        Me.chkVerifiedAddress1.TabIndex = 141
        Me.chkVerifiedAddress1.Text = "Verified Address 1"
        Me.chkVerifiedAddress1.UseVisualStyleBackColor = True
        '
        'cmdNewEmployOrBank1
        '
        Me.cmdNewEmployOrBank1.Location = New System.Drawing.Point(472, 963)
        Me.cmdNewEmployOrBank1.Name = "cmdNewEmployOrBank1"
        Me.cmdNewEmployOrBank1.Size = New System.Drawing.Size(162, 23)
        Me.cmdNewEmployOrBank1.TabIndex = 142
        Me.cmdNewEmployOrBank1.Text = "New Employ Or Bank 1"
        Me.cmdNewEmployOrBank1.UseVisualStyleBackColor = True
        '
        'cmdSpellCheck1
        '
        Me.cmdSpellCheck1.Location = New System.Drawing.Point(644, 963)
        Me.cmdSpellCheck1.Name = "cmdSpellCheck1"
        Me.cmdSpellCheck1.Size = New System.Drawing.Size(113, 23)
        Me.cmdSpellCheck1.TabIndex = 143
        Me.cmdSpellCheck1.Text = "Spell Check 1"
        Me.cmdSpellCheck1.UseVisualStyleBackColor = True
        '
        'lblAge1
        '
        Me.lblAge1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAge1.Location = New System.Drawing.Point(767, 964)
        Me.lblAge1.Name = "lblAge1"
        Me.lblAge1.Size = New System.Drawing.Size(60, 20)
        Me.lblAge1.TabIndex = 144
        '
        'TabDebtor2
        '
        Me.TabDebtor2.AutoScroll = True
        Me.TabDebtor2.Controls.Add(Me.PnlD2)
        Me.TabDebtor2.Controls.Add(Me.PanelLetter2)
        Me.TabDebtor2.Controls.Add(Me.txtD_LAST_NAME2)
        Me.TabDebtor2.Controls.Add(Me.txtD_FIRST_NAME2)
        Me.TabDebtor2.Controls.Add(Me.txtD_MAILNAME2)
        Me.TabDebtor2.Controls.Add(Me.txtAKA2)
        Me.TabDebtor2.Controls.Add(Me.Label265)
        Me.TabDebtor2.Controls.Add(Me.Label266)
        Me.TabDebtor2.Controls.Add(Me.txtD_ADDRESS2)
        Me.TabDebtor2.Controls.Add(Me.txtD_CITY2)
        Me.TabDebtor2.Controls.Add(Me.txtD_State2)
        Me.TabDebtor2.Controls.Add(Me.txtD_Zip2)
        Me.TabDebtor2.Controls.Add(Me.txtAddress_Date2)
        Me.TabDebtor2.Controls.Add(Me.txtAddress_Verified_Date2)
        Me.TabDebtor2.Controls.Add(Me.PickerDebtorAddress2)
        Me.TabDebtor2.Controls.Add(Me.Label267)
        Me.TabDebtor2.Controls.Add(Me.Label272)
        Me.TabDebtor2.Controls.Add(Me.txtPhone1Date2)
        Me.TabDebtor2.Controls.Add(Me.PickerPhone12)
        Me.TabDebtor2.Controls.Add(Me.txtPhone2Date2)
        Me.TabDebtor2.Controls.Add(Me.PickerPhone22)
        Me.TabDebtor2.Controls.Add(Me.txtD_SSN2)
        Me.TabDebtor2.Controls.Add(Me.txtD_DOB2)
        Me.TabDebtor2.Controls.Add(Me.txtD_GENDER2)
        Me.TabDebtor2.Controls.Add(Me.Label273)
        Me.TabDebtor2.Controls.Add(Me.Label274)
        Me.TabDebtor2.Controls.Add(Me.txtD_DL2)
        Me.TabDebtor2.Controls.Add(Me.txtD_DL_STATE2)
        Me.TabDebtor2.Controls.Add(Me.txtD_EMAIL2)
        Me.TabDebtor2.Controls.Add(Me.txtD_SPOUSE_NAME2)
        Me.TabDebtor2.Controls.Add(Me.txtD_SPOUSE_SSN2)
        Me.TabDebtor2.Controls.Add(Me.txtD_SPOUSE_DOB2)
        Me.TabDebtor2.Controls.Add(Me.Label297)
        Me.TabDebtor2.Controls.Add(Me.Label315)
        Me.TabDebtor2.Controls.Add(Me.txtD_SPOUSE_DL2)
        Me.TabDebtor2.Controls.Add(Me.txtD_SPOUSE_DL_STATE2)
        Me.TabDebtor2.Controls.Add(Me.txtLandlor2)
        Me.TabDebtor2.Controls.Add(Me.txtLandlor_Date2)
        Me.TabDebtor2.Controls.Add(Me.Label316)
        Me.TabDebtor2.Controls.Add(Me.Label317)
        Me.TabDebtor2.Controls.Add(Me.txtENAME2)
        Me.TabDebtor2.Controls.Add(Me.txtEADDRESS2)
        Me.TabDebtor2.Controls.Add(Me.txtEPHONE2)
        Me.TabDebtor2.Controls.Add(Me.txtEContact_Name2)
        Me.TabDebtor2.Controls.Add(Me.txtEDATE2)
        Me.TabDebtor2.Controls.Add(Me.txtEmployID2)
        Me.TabDebtor2.Controls.Add(Me.Label318)
        Me.TabDebtor2.Controls.Add(Me.Label319)
        Me.TabDebtor2.Controls.Add(Me.txtBANKNAME12)
        Me.TabDebtor2.Controls.Add(Me.txtBADDRESS12)
        Me.TabDebtor2.Controls.Add(Me.txtBankPhone12)
        Me.TabDebtor2.Controls.Add(Me.txtROUTINGNUMBER12)
        Me.TabDebtor2.Controls.Add(Me.txtACCOUNT12)
        Me.TabDebtor2.Controls.Add(Me.txtBANKDATE12)
        Me.TabDebtor2.Controls.Add(Me.txtBankID12)
        Me.TabDebtor2.Controls.Add(Me.Label320)
        Me.TabDebtor2.Controls.Add(Me.Label321)
        Me.TabDebtor2.Controls.Add(Me.txtBANKNAME22)
        Me.TabDebtor2.Controls.Add(Me.txtBADDRESS22)
        Me.TabDebtor2.Controls.Add(Me.txtBankPhone22)
        Me.TabDebtor2.Controls.Add(Me.txtROUTINGNUMBER22)
        Me.TabDebtor2.Controls.Add(Me.txtACCOUNT22)
        Me.TabDebtor2.Controls.Add(Me.txtBANKDATE22)
        Me.TabDebtor2.Controls.Add(Me.txtBankID22)
        Me.TabDebtor2.Controls.Add(Me.Label322)
        Me.TabDebtor2.Controls.Add(Me.Label323)
        Me.TabDebtor2.Controls.Add(Me.txtASSETS12)
        Me.TabDebtor2.Controls.Add(Me.txtASSETSDATE12)
        Me.TabDebtor2.Controls.Add(Me.txtASSETS22)
        Me.TabDebtor2.Controls.Add(Me.txtASSETSDATE22)
        Me.TabDebtor2.Controls.Add(Me.Label324)
        Me.TabDebtor2.Controls.Add(Me.Label325)
        Me.TabDebtor2.Controls.Add(Me.txtOTHER12)
        Me.TabDebtor2.Controls.Add(Me.txtOtherDate12)
        Me.TabDebtor2.Controls.Add(Me.txtOTHER22)
        Me.TabDebtor2.Controls.Add(Me.txtOtherDate22)
        Me.TabDebtor2.Controls.Add(Me.txtOTHER32)
        Me.TabDebtor2.Controls.Add(Me.txtOtherDate32)
        Me.TabDebtor2.Controls.Add(Me.txtOTHER42)
        Me.TabDebtor2.Controls.Add(Me.txtOtherDate42)
        Me.TabDebtor2.Controls.Add(Me.Label326)
        Me.TabDebtor2.Controls.Add(Me.Label327)
        Me.TabDebtor2.Controls.Add(Me.txtIdNumber2)
        Me.TabDebtor2.Controls.Add(Me.txtCountyResidence2)
        Me.TabDebtor2.Controls.Add(Me.cboBank12)
        Me.TabDebtor2.Controls.Add(Me.cboBank22)
        Me.TabDebtor2.Controls.Add(Me.cboEmployer2)
        Me.TabDebtor2.Controls.Add(Me.Label328)
        Me.TabDebtor2.Controls.Add(Me.Label329)
        Me.TabDebtor2.Controls.Add(Me.Label330)
        Me.TabDebtor2.Controls.Add(Me.cboLastResult2)
        Me.TabDebtor2.Controls.Add(Me.txtD_PHONE12)
        Me.TabDebtor2.Controls.Add(Me.txtD_PHONE22)
        Me.TabDebtor2.Controls.Add(Me.txtDebtorRemarks2)
        Me.TabDebtor2.Controls.Add(Me.txtFollowUp2)
        Me.TabDebtor2.Controls.Add(Me.Label331)
        Me.TabDebtor2.Controls.Add(Me.Label332)
        Me.TabDebtor2.Controls.Add(Me.Label333)
        Me.TabDebtor2.Controls.Add(Me.Label334)
        Me.TabDebtor2.Controls.Add(Me.txtNewNotes2)
        Me.TabDebtor2.Controls.Add(Me.txtNotes2)
        Me.TabDebtor2.Controls.Add(Me.Label335)
        Me.TabDebtor2.Controls.Add(Me.Label336)
        Me.TabDebtor2.Controls.Add(Me.tbcControl2)
        Me.TabDebtor2.Controls.Add(Me.Panel11)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD21)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD22)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD23)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD21)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD22)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD23)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD24)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD25)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD26)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD24)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD25)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD26)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD27)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD28)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD29)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD27)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD28)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD29)
        Me.TabDebtor2.Controls.Add(Me.txtUserDefinedD210)
        Me.TabDebtor2.Controls.Add(Me.chkActiveDebtor2)
        Me.TabDebtor2.Controls.Add(Me.chkActiveExecution2)
        Me.TabDebtor2.Controls.Add(Me.chkActivePayment2)
        Me.TabDebtor2.Controls.Add(Me.lblUserDefinedD210)
        Me.TabDebtor2.Controls.Add(Me.chkDead_End2)
        Me.TabDebtor2.Controls.Add(Me.chkDoNotCall2)
        Me.TabDebtor2.Controls.Add(Me.chkIsCollection2)
        Me.TabDebtor2.Controls.Add(Me.chkIsJudgment2)
        Me.TabDebtor2.Controls.Add(Me.chkMarkDebtor2)
        Me.TabDebtor2.Controls.Add(Me.chkNeither2)
        Me.TabDebtor2.Controls.Add(Me.chkPossExecution2)
        Me.TabDebtor2.Controls.Add(Me.chkSSI2)
        Me.TabDebtor2.Controls.Add(Me.chkUpLowD2)
        Me.TabDebtor2.Controls.Add(Me.chkVerifiedAddress2)
        Me.TabDebtor2.Controls.Add(Me.cmdNewEmployOrBank2)
        Me.TabDebtor2.Controls.Add(Me.cmdSpellCheck2)
        Me.TabDebtor2.Controls.Add(Me.lblAge2)
        Me.TabDebtor2.Name = "TabDebtor2"
        Me.TabDebtor2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDebtor2.TabIndex = 2
        Me.TabDebtor2.Text = "Debtor 2"
        Me.TabDebtor2.UseVisualStyleBackColor = True
        '
        'PnlD2
        '
        Me.PnlD2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlD2.Controls.Add(Me.lblDebtor2)
        Me.PnlD2.Location = New System.Drawing.Point(700, 0)
        Me.PnlD2.Name = "PnlD2"
        Me.PnlD2.Size = New System.Drawing.Size(420, 30)
        Me.PnlD2.TabIndex = 0
        Me.PnlD2.Visible = False
        '
        'lblDebtor2
        '
        Me.lblDebtor2.Location = New System.Drawing.Point(6, 6)
        Me.lblDebtor2.Name = "lblDebtor2"
        Me.lblDebtor2.Size = New System.Drawing.Size(406, 20)
        Me.lblDebtor2.TabIndex = 0
        Me.lblDebtor2.Text = "Debtor 2"
        '
        'PanelLetter2
        '
        Me.PanelLetter2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLetter2.Location = New System.Drawing.Point(1000, 0)
        Me.PanelLetter2.Name = "PanelLetter2"
        Me.PanelLetter2.Size = New System.Drawing.Size(200, 30)
        Me.PanelLetter2.TabIndex = 1
        Me.PanelLetter2.Visible = False
        '
        'txtD_LAST_NAME2
        '
        Me.txtD_LAST_NAME2.Location = New System.Drawing.Point(128, 6)
        Me.txtD_LAST_NAME2.Name = "txtD_LAST_NAME2"
        Me.txtD_LAST_NAME2.Size = New System.Drawing.Size(160, 20)
        Me.txtD_LAST_NAME2.TabIndex = 2
        '
        'txtD_FIRST_NAME2
        '
        Me.txtD_FIRST_NAME2.Location = New System.Drawing.Point(292, 6)
        Me.txtD_FIRST_NAME2.Name = "txtD_FIRST_NAME2"
        Me.txtD_FIRST_NAME2.Size = New System.Drawing.Size(160, 20)
        Me.txtD_FIRST_NAME2.TabIndex = 3
        '
        'txtD_MAILNAME2
        '
        Me.txtD_MAILNAME2.Location = New System.Drawing.Point(570, 6)
        Me.txtD_MAILNAME2.Name = "txtD_MAILNAME2"
        Me.txtD_MAILNAME2.Size = New System.Drawing.Size(160, 20)
        Me.txtD_MAILNAME2.TabIndex = 4
        '
        'txtAKA2
        '
        Me.txtAKA2.Location = New System.Drawing.Point(734, 6)
        Me.txtAKA2.Name = "txtAKA2"
        Me.txtAKA2.Size = New System.Drawing.Size(95, 20)
        Me.txtAKA2.TabIndex = 5
        '
        'Label265
        '
        Me.Label265.Location = New System.Drawing.Point(6, 9)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(120, 18)
        Me.Label265.TabIndex = 6
        Me.Label265.Text = "Last, first name"
        '
        'Label266
        '
        Me.Label266.Location = New System.Drawing.Point(462, 9)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(106, 18)
        Me.Label266.TabIndex = 7
        Me.Label266.Text = "Mail name, AKA"
        '
        'txtD_ADDRESS2
        '
        Me.txtD_ADDRESS2.Location = New System.Drawing.Point(176, 30)
        Me.txtD_ADDRESS2.Name = "txtD_ADDRESS2"
        Me.txtD_ADDRESS2.Size = New System.Drawing.Size(160, 20)
        Me.txtD_ADDRESS2.TabIndex = 8
        '
        'txtD_CITY2
        '
        Me.txtD_CITY2.Location = New System.Drawing.Point(340, 30)
        Me.txtD_CITY2.Name = "txtD_CITY2"
        Me.txtD_CITY2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_CITY2.TabIndex = 9
        '
        'txtD_State2
        '
        Me.txtD_State2.Location = New System.Drawing.Point(439, 30)
        Me.txtD_State2.Name = "txtD_State2"
        Me.txtD_State2.Size = New System.Drawing.Size(76, 20)
        Me.txtD_State2.TabIndex = 10
        '
        'txtD_Zip2
        '
        Me.txtD_Zip2.Location = New System.Drawing.Point(519, 30)
        Me.txtD_Zip2.Name = "txtD_Zip2"
        Me.txtD_Zip2.Size = New System.Drawing.Size(76, 20)
        Me.txtD_Zip2.TabIndex = 11
        '
        'txtAddress_Date2
        '
        Me.txtAddress_Date2.Location = New System.Drawing.Point(769, 30)
        Me.txtAddress_Date2.Name = "txtAddress_Date2"
        Me.txtAddress_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtAddress_Date2.TabIndex = 12
        '
        'txtAddress_Verified_Date2
        '
        Me.txtAddress_Verified_Date2.Location = New System.Drawing.Point(849, 30)
        Me.txtAddress_Verified_Date2.Name = "txtAddress_Verified_Date2"
        Me.txtAddress_Verified_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtAddress_Verified_Date2.TabIndex = 13
        '
        'PickerDebtorAddress2
        '
        Me.PickerDebtorAddress2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerDebtorAddress2.Location = New System.Drawing.Point(929, 30)
        Me.PickerDebtorAddress2.Name = "PickerDebtorAddress2"
        Me.PickerDebtorAddress2.Size = New System.Drawing.Size(100, 20)
        Me.PickerDebtorAddress2.TabIndex = 14
        '
        'Label267
        '
        Me.Label267.Location = New System.Drawing.Point(6, 33)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(168, 18)
        Me.Label267.TabIndex = 15
        Me.Label267.Text = "Address, city, state, zip"
        '
        'Label272
        '
        Me.Label272.Location = New System.Drawing.Point(605, 33)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(162, 18)
        Me.Label272.TabIndex = 16
        Me.Label272.Text = "Address date, verified"
        '
        'txtPhone1Date2
        '
        Me.txtPhone1Date2.Location = New System.Drawing.Point(93, 54)
        Me.txtPhone1Date2.Name = "txtPhone1Date2"
        Me.txtPhone1Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtPhone1Date2.TabIndex = 17
        '
        'PickerPhone12
        '
        Me.PickerPhone12.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerPhone12.Location = New System.Drawing.Point(173, 54)
        Me.PickerPhone12.Name = "PickerPhone12"
        Me.PickerPhone12.Size = New System.Drawing.Size(100, 20)
        Me.PickerPhone12.TabIndex = 18
        '
        'txtPhone2Date2
        '
        Me.txtPhone2Date2.Location = New System.Drawing.Point(277, 54)
        Me.txtPhone2Date2.Name = "txtPhone2Date2"
        Me.txtPhone2Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtPhone2Date2.TabIndex = 19
        '
        'PickerPhone22
        '
        Me.PickerPhone22.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerPhone22.Location = New System.Drawing.Point(357, 54)
        Me.PickerPhone22.Name = "PickerPhone22"
        Me.PickerPhone22.Size = New System.Drawing.Size(100, 20)
        Me.PickerPhone22.TabIndex = 20
        '
        'txtD_SSN2
        '
        Me.txtD_SSN2.Location = New System.Drawing.Point(589, 54)
        Me.txtD_SSN2.Name = "txtD_SSN2"
        Me.txtD_SSN2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SSN2.TabIndex = 21
        '
        'txtD_DOB2
        '
        Me.txtD_DOB2.Location = New System.Drawing.Point(688, 54)
        Me.txtD_DOB2.Name = "txtD_DOB2"
        Me.txtD_DOB2.Size = New System.Drawing.Size(76, 20)
        Me.txtD_DOB2.TabIndex = 22
        '
        'txtD_GENDER2
        '
        Me.txtD_GENDER2.Location = New System.Drawing.Point(768, 54)
        Me.txtD_GENDER2.Name = "txtD_GENDER2"
        Me.txtD_GENDER2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_GENDER2.TabIndex = 23
        '
        'Label273
        '
        Me.Label273.Location = New System.Drawing.Point(6, 57)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(85, 18)
        Me.Label273.TabIndex = 24
        Me.Label273.Text = "Phone dates"
        '
        'Label274
        '
        Me.Label274.Location = New System.Drawing.Point(467, 57)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(120, 18)
        Me.Label274.TabIndex = 25
        Me.Label274.Text = "SSN, DOB, gender"
        '
        'txtD_DL2
        '
        Me.txtD_DL2.Location = New System.Drawing.Point(170, 78)
        Me.txtD_DL2.Name = "txtD_DL2"
        Me.txtD_DL2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_DL2.TabIndex = 26
        '
        'txtD_DL_STATE2
        '
        Me.txtD_DL_STATE2.Location = New System.Drawing.Point(269, 78)
        Me.txtD_DL_STATE2.Name = "txtD_DL_STATE2"
        Me.txtD_DL_STATE2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_DL_STATE2.TabIndex = 27
        '
        'txtD_EMAIL2
        '
        Me.txtD_EMAIL2.Location = New System.Drawing.Point(368, 78)
        Me.txtD_EMAIL2.Name = "txtD_EMAIL2"
        Me.txtD_EMAIL2.Size = New System.Drawing.Size(160, 20)
        Me.txtD_EMAIL2.TabIndex = 28
        '
        'txtD_SPOUSE_NAME2
        '
        Me.txtD_SPOUSE_NAME2.Location = New System.Drawing.Point(695, 78)
        Me.txtD_SPOUSE_NAME2.Name = "txtD_SPOUSE_NAME2"
        Me.txtD_SPOUSE_NAME2.Size = New System.Drawing.Size(160, 20)
        Me.txtD_SPOUSE_NAME2.TabIndex = 29
        '
        'txtD_SPOUSE_SSN2
        '
        Me.txtD_SPOUSE_SSN2.Location = New System.Drawing.Point(859, 78)
        Me.txtD_SPOUSE_SSN2.Name = "txtD_SPOUSE_SSN2"
        Me.txtD_SPOUSE_SSN2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SPOUSE_SSN2.TabIndex = 30
        '
        'txtD_SPOUSE_DOB2
        '
        Me.txtD_SPOUSE_DOB2.Location = New System.Drawing.Point(958, 78)
        Me.txtD_SPOUSE_DOB2.Name = "txtD_SPOUSE_DOB2"
        Me.txtD_SPOUSE_DOB2.Size = New System.Drawing.Size(76, 20)
        Me.txtD_SPOUSE_DOB2.TabIndex = 31
        '
        'Label297
        '
        Me.Label297.Location = New System.Drawing.Point(6, 81)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(162, 18)
        Me.Label297.TabIndex = 32
        Me.Label297.Text = "Licence, state, e-mail"
        '
        'Label315
        '
        Me.Label315.Location = New System.Drawing.Point(538, 81)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(155, 18)
        Me.Label315.TabIndex = 33
        Me.Label315.Text = "Spouse name, SSN, DOB"
        '
        'txtD_SPOUSE_DL2
        '
        Me.txtD_SPOUSE_DL2.Location = New System.Drawing.Point(163, 102)
        Me.txtD_SPOUSE_DL2.Name = "txtD_SPOUSE_DL2"
        Me.txtD_SPOUSE_DL2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SPOUSE_DL2.TabIndex = 34
        '
        'txtD_SPOUSE_DL_STATE2
        '
        Me.txtD_SPOUSE_DL_STATE2.Location = New System.Drawing.Point(262, 102)
        Me.txtD_SPOUSE_DL_STATE2.Name = "txtD_SPOUSE_DL_STATE2"
        Me.txtD_SPOUSE_DL_STATE2.Size = New System.Drawing.Size(95, 20)
        Me.txtD_SPOUSE_DL_STATE2.TabIndex = 35
        '
        'txtLandlor2
        '
        Me.txtLandlor2.Location = New System.Drawing.Point(475, 102)
        Me.txtLandlor2.Name = "txtLandlor2"
        Me.txtLandlor2.Size = New System.Drawing.Size(95, 20)
        Me.txtLandlor2.TabIndex = 36
        '
        'txtLandlor_Date2
        '
        Me.txtLandlor_Date2.Location = New System.Drawing.Point(574, 102)
        Me.txtLandlor_Date2.Name = "txtLandlor_Date2"
        Me.txtLandlor_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtLandlor_Date2.TabIndex = 37
        '
        'Label316
        '
        Me.Label316.Location = New System.Drawing.Point(6, 105)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(155, 18)
        Me.Label316.TabIndex = 38
        Me.Label316.Text = "Spouse licence, state"
        '
        'Label317
        '
        Me.Label317.Location = New System.Drawing.Point(367, 105)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(106, 18)
        Me.Label317.TabIndex = 39
        Me.Label317.Text = "Landlord, date"
        '
        'txtENAME2
        '
        Me.txtENAME2.Location = New System.Drawing.Point(176, 126)
        Me.txtENAME2.Name = "txtENAME2"
        Me.txtENAME2.Size = New System.Drawing.Size(160, 20)
        Me.txtENAME2.TabIndex = 40
        '
        'txtEADDRESS2
        '
        Me.txtEADDRESS2.Location = New System.Drawing.Point(340, 126)
        Me.txtEADDRESS2.Name = "txtEADDRESS2"
        Me.txtEADDRESS2.Size = New System.Drawing.Size(160, 20)
        Me.txtEADDRESS2.TabIndex = 41
        '
        'txtEPHONE2
        '
        Me.txtEPHONE2.Location = New System.Drawing.Point(504, 126)
        Me.txtEPHONE2.Name = "txtEPHONE2"
        Me.txtEPHONE2.Size = New System.Drawing.Size(95, 20)
        Me.txtEPHONE2.TabIndex = 42
        '
        'txtEContact_Name2
        '
        Me.txtEContact_Name2.Location = New System.Drawing.Point(779, 126)
        Me.txtEContact_Name2.Name = "txtEContact_Name2"
        Me.txtEContact_Name2.Size = New System.Drawing.Size(160, 20)
        Me.txtEContact_Name2.TabIndex = 43
        '
        'txtEDATE2
        '
        Me.txtEDATE2.Location = New System.Drawing.Point(943, 126)
        Me.txtEDATE2.Name = "txtEDATE2"
        Me.txtEDATE2.Size = New System.Drawing.Size(95, 20)
        Me.txtEDATE2.TabIndex = 44
        '
        'txtEmployID2
        '
        Me.txtEmployID2.Location = New System.Drawing.Point(1042, 126)
        Me.txtEmployID2.Name = "txtEmployID2"
        Me.txtEmployID2.Size = New System.Drawing.Size(95, 20)
        Me.txtEmployID2.TabIndex = 45
        '
        'Label318
        '
        Me.Label318.Location = New System.Drawing.Point(6, 129)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New System.Drawing.Size(168, 18)
        Me.Label318.TabIndex = 46
        Me.Label318.Text = "Employer, address, phone"
        '
        'Label319
        '
        Me.Label319.Location = New System.Drawing.Point(609, 129)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New System.Drawing.Size(168, 18)
        Me.Label319.TabIndex = 47
        Me.Label319.Text = "Employer contact, date, ID"
        '
        'txtBANKNAME12
        '
        Me.txtBANKNAME12.Location = New System.Drawing.Point(176, 150)
        Me.txtBANKNAME12.Name = "txtBANKNAME12"
        Me.txtBANKNAME12.Size = New System.Drawing.Size(160, 20)
        Me.txtBANKNAME12.TabIndex = 48
        '
        'txtBADDRESS12
        '
        Me.txtBADDRESS12.Location = New System.Drawing.Point(340, 150)
        Me.txtBADDRESS12.Name = "txtBADDRESS12"
        Me.txtBADDRESS12.Size = New System.Drawing.Size(160, 20)
        Me.txtBADDRESS12.TabIndex = 49
        '
        'txtBankPhone12
        '
        Me.txtBankPhone12.Location = New System.Drawing.Point(504, 150)
        Me.txtBankPhone12.Name = "txtBankPhone12"
        Me.txtBankPhone12.Size = New System.Drawing.Size(95, 20)
        Me.txtBankPhone12.TabIndex = 50
        '
        'txtROUTINGNUMBER12
        '
        Me.txtROUTINGNUMBER12.Location = New System.Drawing.Point(779, 150)
        Me.txtROUTINGNUMBER12.Name = "txtROUTINGNUMBER12"
        Me.txtROUTINGNUMBER12.Size = New System.Drawing.Size(95, 20)
        Me.txtROUTINGNUMBER12.TabIndex = 51
        '
        'txtACCOUNT12
        '
        Me.txtACCOUNT12.Location = New System.Drawing.Point(878, 150)
        Me.txtACCOUNT12.Name = "txtACCOUNT12"
        Me.txtACCOUNT12.Size = New System.Drawing.Size(95, 20)
        Me.txtACCOUNT12.TabIndex = 52
        '
        'txtBANKDATE12
        '
        Me.txtBANKDATE12.Location = New System.Drawing.Point(977, 150)
        Me.txtBANKDATE12.Name = "txtBANKDATE12"
        Me.txtBANKDATE12.Size = New System.Drawing.Size(95, 20)
        Me.txtBANKDATE12.TabIndex = 53
        '
        'txtBankID12
        '
        Me.txtBankID12.Location = New System.Drawing.Point(1076, 150)
        Me.txtBankID12.Name = "txtBankID12"
        Me.txtBankID12.Size = New System.Drawing.Size(95, 20)
        Me.txtBankID12.TabIndex = 54
        '
        'Label320
        '
        Me.Label320.Location = New System.Drawing.Point(6, 153)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(168, 18)
        Me.Label320.TabIndex = 55
        Me.Label320.Text = "Bank 1: name, address, phone"
        '
        'Label321
        '
        Me.Label321.Location = New System.Drawing.Point(609, 153)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(168, 18)
        Me.Label321.TabIndex = 56
        Me.Label321.Text = "Bank 1: routing, account, date, ID"
        '
        'txtBANKNAME22
        '
        Me.txtBANKNAME22.Location = New System.Drawing.Point(176, 174)
        Me.txtBANKNAME22.Name = "txtBANKNAME22"
        Me.txtBANKNAME22.Size = New System.Drawing.Size(160, 20)
        Me.txtBANKNAME22.TabIndex = 57
        '
        'txtBADDRESS22
        '
        Me.txtBADDRESS22.Location = New System.Drawing.Point(340, 174)
        Me.txtBADDRESS22.Name = "txtBADDRESS22"
        Me.txtBADDRESS22.Size = New System.Drawing.Size(160, 20)
        Me.txtBADDRESS22.TabIndex = 58
        '
        'txtBankPhone22
        '
        Me.txtBankPhone22.Location = New System.Drawing.Point(504, 174)
        Me.txtBankPhone22.Name = "txtBankPhone22"
        Me.txtBankPhone22.Size = New System.Drawing.Size(95, 20)
        Me.txtBankPhone22.TabIndex = 59
        '
        'txtROUTINGNUMBER22
        '
        Me.txtROUTINGNUMBER22.Location = New System.Drawing.Point(779, 174)
        Me.txtROUTINGNUMBER22.Name = "txtROUTINGNUMBER22"
        Me.txtROUTINGNUMBER22.Size = New System.Drawing.Size(95, 20)
        Me.txtROUTINGNUMBER22.TabIndex = 60
        '
        'txtACCOUNT22
        '
        Me.txtACCOUNT22.Location = New System.Drawing.Point(878, 174)
        Me.txtACCOUNT22.Name = "txtACCOUNT22"
        Me.txtACCOUNT22.Size = New System.Drawing.Size(95, 20)
        Me.txtACCOUNT22.TabIndex = 61
        '
        'txtBANKDATE22
        '
        Me.txtBANKDATE22.Location = New System.Drawing.Point(977, 174)
        Me.txtBANKDATE22.Name = "txtBANKDATE22"
        Me.txtBANKDATE22.Size = New System.Drawing.Size(95, 20)
        Me.txtBANKDATE22.TabIndex = 62
        '
        'txtBankID22
        '
        Me.txtBankID22.Location = New System.Drawing.Point(1076, 174)
        Me.txtBankID22.Name = "txtBankID22"
        Me.txtBankID22.Size = New System.Drawing.Size(95, 20)
        Me.txtBankID22.TabIndex = 63
        '
        'Label322
        '
        Me.Label322.Location = New System.Drawing.Point(6, 177)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(168, 18)
        Me.Label322.TabIndex = 64
        Me.Label322.Text = "Bank 2: name, address, phone"
        '
        'Label323
        '
        Me.Label323.Location = New System.Drawing.Point(609, 177)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(168, 18)
        Me.Label323.TabIndex = 65
        Me.Label323.Text = "Bank 2: routing, account, date, ID"
        '
        'txtASSETS12
        '
        Me.txtASSETS12.Location = New System.Drawing.Point(114, 198)
        Me.txtASSETS12.Name = "txtASSETS12"
        Me.txtASSETS12.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETS12.TabIndex = 66
        '
        'txtASSETSDATE12
        '
        Me.txtASSETSDATE12.Location = New System.Drawing.Point(278, 198)
        Me.txtASSETSDATE12.Name = "txtASSETSDATE12"
        Me.txtASSETSDATE12.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETSDATE12.TabIndex = 67
        '
        'txtASSETS22
        '
        Me.txtASSETS22.Location = New System.Drawing.Point(556, 198)
        Me.txtASSETS22.Name = "txtASSETS22"
        Me.txtASSETS22.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETS22.TabIndex = 68
        '
        'txtASSETSDATE22
        '
        Me.txtASSETSDATE22.Location = New System.Drawing.Point(720, 198)
        Me.txtASSETSDATE22.Name = "txtASSETSDATE22"
        Me.txtASSETSDATE22.Size = New System.Drawing.Size(160, 20)
        Me.txtASSETSDATE22.TabIndex = 69
        '
        'Label324
        '
        Me.Label324.Location = New System.Drawing.Point(6, 201)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(106, 18)
        Me.Label324.TabIndex = 70
        Me.Label324.Text = "Assets 1, date"
        '
        'Label325
        '
        Me.Label325.Location = New System.Drawing.Point(448, 201)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(106, 18)
        Me.Label325.TabIndex = 71
        Me.Label325.Text = "Assets 2, date"
        '
        'txtOTHER12
        '
        Me.txtOTHER12.Location = New System.Drawing.Point(86, 222)
        Me.txtOTHER12.Name = "txtOTHER12"
        Me.txtOTHER12.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER12.TabIndex = 72
        '
        'txtOtherDate12
        '
        Me.txtOtherDate12.Location = New System.Drawing.Point(250, 222)
        Me.txtOtherDate12.Name = "txtOtherDate12"
        Me.txtOtherDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate12.TabIndex = 73
        '
        'txtOTHER22
        '
        Me.txtOTHER22.Location = New System.Drawing.Point(330, 222)
        Me.txtOTHER22.Name = "txtOTHER22"
        Me.txtOTHER22.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER22.TabIndex = 74
        '
        'txtOtherDate22
        '
        Me.txtOtherDate22.Location = New System.Drawing.Point(494, 222)
        Me.txtOtherDate22.Name = "txtOtherDate22"
        Me.txtOtherDate22.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate22.TabIndex = 75
        '
        'txtOTHER32
        '
        Me.txtOTHER32.Location = New System.Drawing.Point(660, 222)
        Me.txtOTHER32.Name = "txtOTHER32"
        Me.txtOTHER32.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER32.TabIndex = 76
        '
        'txtOtherDate32
        '
        Me.txtOtherDate32.Location = New System.Drawing.Point(824, 222)
        Me.txtOtherDate32.Name = "txtOtherDate32"
        Me.txtOtherDate32.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate32.TabIndex = 77
        '
        'txtOTHER42
        '
        Me.txtOTHER42.Location = New System.Drawing.Point(904, 222)
        Me.txtOTHER42.Name = "txtOTHER42"
        Me.txtOTHER42.Size = New System.Drawing.Size(160, 20)
        Me.txtOTHER42.TabIndex = 78
        '
        'txtOtherDate42
        '
        Me.txtOtherDate42.Location = New System.Drawing.Point(1068, 222)
        Me.txtOtherDate42.Name = "txtOtherDate42"
        Me.txtOtherDate42.Size = New System.Drawing.Size(76, 20)
        Me.txtOtherDate42.TabIndex = 79
        '
        'Label326
        '
        Me.Label326.Location = New System.Drawing.Point(6, 225)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(78, 18)
        Me.Label326.TabIndex = 80
        Me.Label326.Text = "Other 1, 2"
        '
        'Label327
        '
        Me.Label327.Location = New System.Drawing.Point(580, 225)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(78, 18)
        Me.Label327.TabIndex = 81
        Me.Label327.Text = "Other 3, 4"
        '
        'txtIdNumber2
        '
        Me.txtIdNumber2.Location = New System.Drawing.Point(176, 246)
        Me.txtIdNumber2.Name = "txtIdNumber2"
        Me.txtIdNumber2.Size = New System.Drawing.Size(95, 20)
        Me.txtIdNumber2.TabIndex = 82
        '
        'txtCountyResidence2
        '
        Me.txtCountyResidence2.Location = New System.Drawing.Point(275, 246)
        Me.txtCountyResidence2.Name = "txtCountyResidence2"
        Me.txtCountyResidence2.Size = New System.Drawing.Size(95, 20)
        Me.txtCountyResidence2.TabIndex = 83
        '
        'cboBank12
        '
        Me.cboBank12.Location = New System.Drawing.Point(418, 246)
        Me.cboBank12.Name = "cboBank12"
        Me.cboBank12.Size = New System.Drawing.Size(150, 20)
        Me.cboBank12.TabIndex = 84
        '
        'cboBank22
        '
        Me.cboBank22.Location = New System.Drawing.Point(572, 246)
        Me.cboBank22.Name = "cboBank22"
        Me.cboBank22.Size = New System.Drawing.Size(150, 20)
        Me.cboBank22.TabIndex = 85
        '
        'cboEmployer2
        '
        Me.cboEmployer2.Location = New System.Drawing.Point(812, 246)
        Me.cboEmployer2.Name = "cboEmployer2"
        Me.cboEmployer2.Size = New System.Drawing.Size(150, 20)
        Me.cboEmployer2.TabIndex = 86
        '
        'Label328
        '
        Me.Label328.Location = New System.Drawing.Point(6, 249)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(168, 18)
        Me.Label328.TabIndex = 87
        Me.Label328.Text = "ID, county of residence"
        '
        'Label329
        '
        Me.Label329.Location = New System.Drawing.Point(380, 249)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(36, 18)
        Me.Label329.TabIndex = 88
        Me.Label329.Text = "Bank"
        '
        'Label330
        '
        Me.Label330.Location = New System.Drawing.Point(732, 249)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(78, 18)
        Me.Label330.TabIndex = 89
        Me.Label330.Text = "Employer 2"
        '
        'cboLastResult2
        '
        Me.cboLastResult2.Location = New System.Drawing.Point(107, 270)
        Me.cboLastResult2.Name = "cboLastResult2"
        Me.cboLastResult2.Size = New System.Drawing.Size(150, 20)
        Me.cboLastResult2.TabIndex = 90
        '
        'txtD_PHONE12
        '
        Me.txtD_PHONE12.Location = New System.Drawing.Point(312, 270)
        Me.txtD_PHONE12.Name = "txtD_PHONE12"
        Me.txtD_PHONE12.Size = New System.Drawing.Size(95, 20)
        Me.txtD_PHONE12.TabIndex = 91
        '
        'txtD_PHONE22
        '
        Me.txtD_PHONE22.Location = New System.Drawing.Point(411, 270)
        Me.txtD_PHONE22.Name = "txtD_PHONE22"
        Me.txtD_PHONE22.Size = New System.Drawing.Size(95, 20)
        Me.txtD_PHONE22.TabIndex = 92
        '
        'txtDebtorRemarks2
        '
        Me.txtDebtorRemarks2.Location = New System.Drawing.Point(638, 270)
        Me.txtDebtorRemarks2.Name = "txtDebtorRemarks2"
        Me.txtDebtorRemarks2.Size = New System.Drawing.Size(160, 20)
        Me.txtDebtorRemarks2.TabIndex = 93
        '
        'txtFollowUp2
        '
        Me.txtFollowUp2.Location = New System.Drawing.Point(895, 270)
        Me.txtFollowUp2.Name = "txtFollowUp2"
        Me.txtFollowUp2.Size = New System.Drawing.Size(95, 20)
        Me.txtFollowUp2.TabIndex = 94
        '
        'Label331
        '
        Me.Label331.Location = New System.Drawing.Point(6, 273)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(99, 18)
        Me.Label331.TabIndex = 95
        Me.Label331.Text = "Last Result 2"
        '
        'Label332
        '
        Me.Label332.Location = New System.Drawing.Point(267, 273)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(43, 18)
        Me.Label332.TabIndex = 96
        Me.Label332.Text = "Phone"
        '
        'Label333
        '
        Me.Label333.Location = New System.Drawing.Point(516, 273)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(120, 18)
        Me.Label333.TabIndex = 97
        Me.Label333.Text = "Debtor Remarks 2"
        '
        'Label334
        '
        Me.Label334.Location = New System.Drawing.Point(808, 273)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(85, 18)
        Me.Label334.TabIndex = 98
        Me.Label334.Text = "Follow Up 2"
        '
        'txtNewNotes2
        '
        Me.txtNewNotes2.Location = New System.Drawing.Point(93, 294)
        Me.txtNewNotes2.Name = "txtNewNotes2"
        Me.txtNewNotes2.Size = New System.Drawing.Size(160, 20)
        Me.txtNewNotes2.TabIndex = 99
        '
        'txtNotes2
        '
        Me.txtNotes2.Location = New System.Drawing.Point(322, 294)
        Me.txtNotes2.Name = "txtNotes2"
        Me.txtNotes2.Size = New System.Drawing.Size(160, 20)
        Me.txtNotes2.TabIndex = 100
        '
        'Label335
        '
        Me.Label335.Location = New System.Drawing.Point(6, 297)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(85, 18)
        Me.Label335.TabIndex = 101
        Me.Label335.Text = "New Notes 2"
        '
        'Label336
        '
        Me.Label336.Location = New System.Drawing.Point(263, 297)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(57, 18)
        Me.Label336.TabIndex = 102
        Me.Label336.Text = "Notes 2"
        '
        'tbcControl2
        '
        Me.tbcControl2.Controls.Add(Me.TabSearches2)
        Me.tbcControl2.Location = New System.Drawing.Point(6, 322)
        Me.tbcControl2.Name = "tbcControl2"
        Me.tbcControl2.Size = New System.Drawing.Size(454, 622)
        Me.tbcControl2.TabIndex = 103
        '
        'TabSearches2
        '
        Me.TabSearches2.AutoScroll = True
        Me.TabSearches2.Controls.Add(Me.txtSubSearchDate12)
        Me.TabSearches2.Controls.Add(Me.txtSubSearchDate22)
        Me.TabSearches2.Controls.Add(Me.Label338)
        Me.TabSearches2.Controls.Add(Me.txtSubPrimeDate12)
        Me.TabSearches2.Controls.Add(Me.txtSubPrimeDate22)
        Me.TabSearches2.Controls.Add(Me.Label339)
        Me.TabSearches2.Controls.Add(Me.txtScore12)
        Me.TabSearches2.Controls.Add(Me.txtScore22)
        Me.TabSearches2.Controls.Add(Me.Label343)
        Me.TabSearches2.Controls.Add(Me.txtEResultsDate12)
        Me.TabSearches2.Controls.Add(Me.txtEResultsDate22)
        Me.TabSearches2.Controls.Add(Me.txtEResultsDate32)
        Me.TabSearches2.Controls.Add(Me.txtEResultsDate42)
        Me.TabSearches2.Controls.Add(Me.Label344)
        Me.TabSearches2.Controls.Add(Me.txtESearchDate12)
        Me.TabSearches2.Controls.Add(Me.txtESearchDate22)
        Me.TabSearches2.Controls.Add(Me.txtESearchDate32)
        Me.TabSearches2.Controls.Add(Me.txtESearchDate42)
        Me.TabSearches2.Controls.Add(Me.Label366)
        Me.TabSearches2.Controls.Add(Me.chkDoEmployment12)
        Me.TabSearches2.Controls.Add(Me.chkDoEmployment22)
        Me.TabSearches2.Controls.Add(Me.chkDoEmployment32)
        Me.TabSearches2.Controls.Add(Me.chkDoEmployment42)
        Me.TabSearches2.Controls.Add(Me.chkDoSubPrime12)
        Me.TabSearches2.Controls.Add(Me.chkDoSubPrime22)
        Me.TabSearches2.Controls.Add(Me.cmdPaidSearches2)
        Me.TabSearches2.Controls.Add(Me.cmdScore2)
        Me.TabSearches2.Controls.Add(Me.cmdSend2)
        Me.TabSearches2.Controls.Add(Me.lblAdmin2)
        Me.TabSearches2.Controls.Add(Me.Label367)
        Me.TabSearches2.Controls.Add(Me.chkSkiptrace_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick1_2)
        Me.TabSearches2.Controls.Add(Me.txtSkiptrace_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch02_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick2_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch02_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch03_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick3_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch03_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch04_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick4_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch04_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch05_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick5_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch05_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch06_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick6_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch06_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch07_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick7_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch07_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch08_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick8_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch08_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch09_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick9_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch09_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch10_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick10_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch10_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch11_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick11_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch11_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch12_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick12_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch12_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch13_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick13_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch13_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch14_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick14_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch14_Date2)
        Me.TabSearches2.Controls.Add(Me.chkSearch15_Needed2)
        Me.TabSearches2.Controls.Add(Me.Pick15_2)
        Me.TabSearches2.Controls.Add(Me.txtSearch15_Date2)
        Me.TabSearches2.Name = "TabSearches2"
        Me.TabSearches2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSearches2.TabIndex = 0
        Me.TabSearches2.Text = "Searches"
        Me.TabSearches2.UseVisualStyleBackColor = True
        '
        'txtSubSearchDate12
        '
        Me.txtSubSearchDate12.Location = New System.Drawing.Point(128, 6)
        Me.txtSubSearchDate12.Name = "txtSubSearchDate12"
        Me.txtSubSearchDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtSubSearchDate12.TabIndex = 0
        '
        'txtSubSearchDate22
        '
        Me.txtSubSearchDate22.Location = New System.Drawing.Point(208, 6)
        Me.txtSubSearchDate22.Name = "txtSubSearchDate22"
        Me.txtSubSearchDate22.Size = New System.Drawing.Size(76, 20)
        Me.txtSubSearchDate22.TabIndex = 1
        '
        'Label338
        '
        Me.Label338.Location = New System.Drawing.Point(6, 9)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(120, 18)
        Me.Label338.TabIndex = 2
        Me.Label338.Text = "Sub search dates"
        '
        'txtSubPrimeDate12
        '
        Me.txtSubPrimeDate12.Location = New System.Drawing.Point(121, 30)
        Me.txtSubPrimeDate12.Name = "txtSubPrimeDate12"
        Me.txtSubPrimeDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtSubPrimeDate12.TabIndex = 3
        '
        'txtSubPrimeDate22
        '
        Me.txtSubPrimeDate22.Location = New System.Drawing.Point(201, 30)
        Me.txtSubPrimeDate22.Name = "txtSubPrimeDate22"
        Me.txtSubPrimeDate22.Size = New System.Drawing.Size(76, 20)
        Me.txtSubPrimeDate22.TabIndex = 4
        '
        'Label339
        '
        Me.Label339.Location = New System.Drawing.Point(6, 33)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(113, 18)
        Me.Label339.TabIndex = 5
        Me.Label339.Text = "Sub prime dates"
        '
        'txtScore12
        '
        Me.txtScore12.Location = New System.Drawing.Point(58, 54)
        Me.txtScore12.Name = "txtScore12"
        Me.txtScore12.Size = New System.Drawing.Size(95, 20)
        Me.txtScore12.TabIndex = 6
        '
        'txtScore22
        '
        Me.txtScore22.Location = New System.Drawing.Point(157, 54)
        Me.txtScore22.Name = "txtScore22"
        Me.txtScore22.Size = New System.Drawing.Size(95, 20)
        Me.txtScore22.TabIndex = 7
        '
        'Label343
        '
        Me.Label343.Location = New System.Drawing.Point(6, 57)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(50, 18)
        Me.Label343.TabIndex = 8
        Me.Label343.Text = "Scores"
        '
        'txtEResultsDate12
        '
        Me.txtEResultsDate12.Location = New System.Drawing.Point(114, 78)
        Me.txtEResultsDate12.Name = "txtEResultsDate12"
        Me.txtEResultsDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate12.TabIndex = 9
        '
        'txtEResultsDate22
        '
        Me.txtEResultsDate22.Location = New System.Drawing.Point(194, 78)
        Me.txtEResultsDate22.Name = "txtEResultsDate22"
        Me.txtEResultsDate22.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate22.TabIndex = 10
        '
        'txtEResultsDate32
        '
        Me.txtEResultsDate32.Location = New System.Drawing.Point(274, 78)
        Me.txtEResultsDate32.Name = "txtEResultsDate32"
        Me.txtEResultsDate32.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate32.TabIndex = 11
        '
        'txtEResultsDate42
        '
        Me.txtEResultsDate42.Location = New System.Drawing.Point(354, 78)
        Me.txtEResultsDate42.Name = "txtEResultsDate42"
        Me.txtEResultsDate42.Size = New System.Drawing.Size(76, 20)
        Me.txtEResultsDate42.TabIndex = 12
        '
        'Label344
        '
        Me.Label344.Location = New System.Drawing.Point(6, 81)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(106, 18)
        Me.Label344.TabIndex = 13
        Me.Label344.Text = "E Results Date"
        '
        'txtESearchDate12
        '
        Me.txtESearchDate12.Location = New System.Drawing.Point(107, 102)
        Me.txtESearchDate12.Name = "txtESearchDate12"
        Me.txtESearchDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate12.TabIndex = 14
        '
        'txtESearchDate22
        '
        Me.txtESearchDate22.Location = New System.Drawing.Point(187, 102)
        Me.txtESearchDate22.Name = "txtESearchDate22"
        Me.txtESearchDate22.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate22.TabIndex = 15
        '
        'txtESearchDate32
        '
        Me.txtESearchDate32.Location = New System.Drawing.Point(267, 102)
        Me.txtESearchDate32.Name = "txtESearchDate32"
        Me.txtESearchDate32.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate32.TabIndex = 16
        '
        'txtESearchDate42
        '
        Me.txtESearchDate42.Location = New System.Drawing.Point(347, 102)
        Me.txtESearchDate42.Name = "txtESearchDate42"
        Me.txtESearchDate42.Size = New System.Drawing.Size(76, 20)
        Me.txtESearchDate42.TabIndex = 17
        '
        'Label366
        '
        Me.Label366.Location = New System.Drawing.Point(6, 105)
        Me.Label366.Name = "Label366"
        Me.Label366.Size = New System.Drawing.Size(99, 18)
        Me.Label366.TabIndex = 18
        Me.Label366.Text = "E Search Date"
        '
        'chkDoEmployment12
        '
        Me.chkDoEmployment12.Location = New System.Drawing.Point(6, 126)
        Me.chkDoEmployment12.Name = "chkDoEmployment12"
        Me.chkDoEmployment12.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment12.TabIndex = 19
        Me.chkDoEmployment12.Text = "Do Employment 12"
        Me.chkDoEmployment12.UseVisualStyleBackColor = True
        '
        'chkDoEmployment22
        '
        Me.chkDoEmployment22.Location = New System.Drawing.Point(158, 126)
        Me.chkDoEmployment22.Name = "chkDoEmployment22"
        Me.chkDoEmployment22.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment22.TabIndex = 20
        Me.chkDoEmployment22.Text = "Do Employment 22"
        Me.chkDoEmployment22.UseVisualStyleBackColor = True
        '
        'chkDoEmployment32
        '
        Me.chkDoEmployment32.Location = New System.Drawing.Point(6, 150)
        Me.chkDoEmployment32.Name = "chkDoEmployment32"
        Me.chkDoEmployment32.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment32.TabIndex = 21
        Me.chkDoEmployment32.Text = "Do Employment 32"
        Me.chkDoEmployment32.UseVisualStyleBackColor = True
        '
        'chkDoEmployment42
        '
        Me.chkDoEmployment42.Location = New System.Drawing.Point(158, 150)
        Me.chkDoEmployment42.Name = "chkDoEmployment42"
        Me.chkDoEmployment42.Size = New System.Drawing.Size(142, 20)
        Me.chkDoEmployment42.TabIndex = 22
        Me.chkDoEmployment42.Text = "Do Employment 42"
        Me.chkDoEmployment42.UseVisualStyleBackColor = True
        '
        'chkDoSubPrime12
        '
        Me.chkDoSubPrime12.Location = New System.Drawing.Point(6, 174)
        Me.chkDoSubPrime12.Name = "chkDoSubPrime12"
        Me.chkDoSubPrime12.Size = New System.Drawing.Size(135, 20)
        Me.chkDoSubPrime12.TabIndex = 23
        Me.chkDoSubPrime12.Text = "Do Sub Prime 12"
        Me.chkDoSubPrime12.UseVisualStyleBackColor = True
        '
        'chkDoSubPrime22
        '
        Me.chkDoSubPrime22.Location = New System.Drawing.Point(151, 174)
        Me.chkDoSubPrime22.Name = "chkDoSubPrime22"
        Me.chkDoSubPrime22.Size = New System.Drawing.Size(135, 20)
        Me.chkDoSubPrime22.TabIndex = 24
        Me.chkDoSubPrime22.Text = "Do Sub Prime 22"
        Me.chkDoSubPrime22.UseVisualStyleBackColor = True
        '
        'cmdPaidSearches2
        '
        Me.cmdPaidSearches2.Location = New System.Drawing.Point(6, 197)
        Me.cmdPaidSearches2.Name = "cmdPaidSearches2"
        Me.cmdPaidSearches2.Size = New System.Drawing.Size(127, 23)
        Me.cmdPaidSearches2.TabIndex = 25
        Me.cmdPaidSearches2.Text = "Paid Searches 2"
        Me.cmdPaidSearches2.UseVisualStyleBackColor = True
        '
        'cmdScore2
        '
        Me.cmdScore2.Location = New System.Drawing.Point(143, 197)
        Me.cmdScore2.Name = "cmdScore2"
        Me.cmdScore2.Size = New System.Drawing.Size(80, 23)
        Me.cmdScore2.TabIndex = 26
        Me.cmdScore2.Text = "Score 2"
        Me.cmdScore2.UseVisualStyleBackColor = True
        '
        'cmdSend2
        '
        Me.cmdSend2.Location = New System.Drawing.Point(233, 197)
        Me.cmdSend2.Name = "cmdSend2"
        Me.cmdSend2.Size = New System.Drawing.Size(80, 23)
        Me.cmdSend2.TabIndex = 27
        Me.cmdSend2.Text = "Send 2"
        Me.cmdSend2.UseVisualStyleBackColor = True
        '
        'lblAdmin2
        '
        Me.lblAdmin2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdmin2.Location = New System.Drawing.Point(323, 198)
        Me.lblAdmin2.Name = "lblAdmin2"
        Me.lblAdmin2.Size = New System.Drawing.Size(60, 20)
        Me.lblAdmin2.TabIndex = 28
        '
        'Label367
        '
        Me.Label367.Location = New System.Drawing.Point(270, 230)
        Me.Label367.Name = "Label367"
        Me.Label367.Size = New System.Drawing.Size(95, 18)
        Me.Label367.TabIndex = 29
        Me.Label367.Text = "Search Date 2"
        '
        'chkSkiptrace_Needed2
        '
        Me.chkSkiptrace_Needed2.Location = New System.Drawing.Point(6, 248)
        Me.chkSkiptrace_Needed2.Name = "chkSkiptrace_Needed2"
        Me.chkSkiptrace_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSkiptrace_Needed2.TabIndex = 30
        Me.chkSkiptrace_Needed2.Text = "Skiptrace Needed 2"
        Me.chkSkiptrace_Needed2.UseVisualStyleBackColor = True
        '
        'Pick1_2
        '
        Me.Pick1_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick1_2.Location = New System.Drawing.Point(166, 248)
        Me.Pick1_2.Name = "Pick1_2"
        Me.Pick1_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick1_2.TabIndex = 31
        '
        'txtSkiptrace_Date2
        '
        Me.txtSkiptrace_Date2.Location = New System.Drawing.Point(270, 248)
        Me.txtSkiptrace_Date2.Name = "txtSkiptrace_Date2"
        Me.txtSkiptrace_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSkiptrace_Date2.TabIndex = 32
        '
        'chkSearch02_Needed2
        '
        Me.chkSearch02_Needed2.Location = New System.Drawing.Point(6, 270)
        Me.chkSearch02_Needed2.Name = "chkSearch02_Needed2"
        Me.chkSearch02_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch02_Needed2.TabIndex = 33
        Me.chkSearch02_Needed2.Text = "Search 02 Needed 2"
        Me.chkSearch02_Needed2.UseVisualStyleBackColor = True
        '
        'Pick2_2
        '
        Me.Pick2_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick2_2.Location = New System.Drawing.Point(166, 270)
        Me.Pick2_2.Name = "Pick2_2"
        Me.Pick2_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick2_2.TabIndex = 34
        '
        'txtSearch02_Date2
        '
        Me.txtSearch02_Date2.Location = New System.Drawing.Point(270, 270)
        Me.txtSearch02_Date2.Name = "txtSearch02_Date2"
        Me.txtSearch02_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch02_Date2.TabIndex = 35
        '
        'chkSearch03_Needed2
        '
        Me.chkSearch03_Needed2.Location = New System.Drawing.Point(6, 292)
        Me.chkSearch03_Needed2.Name = "chkSearch03_Needed2"
        Me.chkSearch03_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch03_Needed2.TabIndex = 36
        Me.chkSearch03_Needed2.Text = "Search 03 Needed 2"
        Me.chkSearch03_Needed2.UseVisualStyleBackColor = True
        '
        'Pick3_2
        '
        Me.Pick3_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick3_2.Location = New System.Drawing.Point(166, 292)
        Me.Pick3_2.Name = "Pick3_2"
        Me.Pick3_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick3_2.TabIndex = 37
        '
        'txtSearch03_Date2
        '
        Me.txtSearch03_Date2.Location = New System.Drawing.Point(270, 292)
        Me.txtSearch03_Date2.Name = "txtSearch03_Date2"
        Me.txtSearch03_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch03_Date2.TabIndex = 38
        '
        'chkSearch04_Needed2
        '
        Me.chkSearch04_Needed2.Location = New System.Drawing.Point(6, 314)
        Me.chkSearch04_Needed2.Name = "chkSearch04_Needed2"
        Me.chkSearch04_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch04_Needed2.TabIndex = 39
        Me.chkSearch04_Needed2.Text = "Search 04 Needed 2"
        Me.chkSearch04_Needed2.UseVisualStyleBackColor = True
        '
        'Pick4_2
        '
        Me.Pick4_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick4_2.Location = New System.Drawing.Point(166, 314)
        Me.Pick4_2.Name = "Pick4_2"
        Me.Pick4_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick4_2.TabIndex = 40
        '
        'txtSearch04_Date2
        '
        Me.txtSearch04_Date2.Location = New System.Drawing.Point(270, 314)
        Me.txtSearch04_Date2.Name = "txtSearch04_Date2"
        Me.txtSearch04_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch04_Date2.TabIndex = 41
        '
        'chkSearch05_Needed2
        '
        Me.chkSearch05_Needed2.Location = New System.Drawing.Point(6, 336)
        Me.chkSearch05_Needed2.Name = "chkSearch05_Needed2"
        Me.chkSearch05_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch05_Needed2.TabIndex = 42
        Me.chkSearch05_Needed2.Text = "Search 05 Needed 2"
        Me.chkSearch05_Needed2.UseVisualStyleBackColor = True
        '
        'Pick5_2
        '
        Me.Pick5_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick5_2.Location = New System.Drawing.Point(166, 336)
        Me.Pick5_2.Name = "Pick5_2"
        Me.Pick5_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick5_2.TabIndex = 43
        '
        'txtSearch05_Date2
        '
        Me.txtSearch05_Date2.Location = New System.Drawing.Point(270, 336)
        Me.txtSearch05_Date2.Name = "txtSearch05_Date2"
        Me.txtSearch05_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch05_Date2.TabIndex = 44
        '
        'chkSearch06_Needed2
        '
        Me.chkSearch06_Needed2.Location = New System.Drawing.Point(6, 358)
        Me.chkSearch06_Needed2.Name = "chkSearch06_Needed2"
        Me.chkSearch06_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch06_Needed2.TabIndex = 45
        Me.chkSearch06_Needed2.Text = "Search 06 Needed 2"
        Me.chkSearch06_Needed2.UseVisualStyleBackColor = True
        '
        'Pick6_2
        '
        Me.Pick6_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick6_2.Location = New System.Drawing.Point(166, 358)
        Me.Pick6_2.Name = "Pick6_2"
        Me.Pick6_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick6_2.TabIndex = 46
        '
        'txtSearch06_Date2
        '
        Me.txtSearch06_Date2.Location = New System.Drawing.Point(270, 358)
        Me.txtSearch06_Date2.Name = "txtSearch06_Date2"
        Me.txtSearch06_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch06_Date2.TabIndex = 47
        '
        'chkSearch07_Needed2
        '
        Me.chkSearch07_Needed2.Location = New System.Drawing.Point(6, 380)
        Me.chkSearch07_Needed2.Name = "chkSearch07_Needed2"
        Me.chkSearch07_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch07_Needed2.TabIndex = 48
        Me.chkSearch07_Needed2.Text = "Search 07 Needed 2"
        Me.chkSearch07_Needed2.UseVisualStyleBackColor = True
        '
        'Pick7_2
        '
        Me.Pick7_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick7_2.Location = New System.Drawing.Point(166, 380)
        Me.Pick7_2.Name = "Pick7_2"
        Me.Pick7_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick7_2.TabIndex = 49
        '
        'txtSearch07_Date2
        '
        Me.txtSearch07_Date2.Location = New System.Drawing.Point(270, 380)
        Me.txtSearch07_Date2.Name = "txtSearch07_Date2"
        Me.txtSearch07_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch07_Date2.TabIndex = 50
        '
        'chkSearch08_Needed2
        '
        Me.chkSearch08_Needed2.Location = New System.Drawing.Point(6, 402)
        Me.chkSearch08_Needed2.Name = "chkSearch08_Needed2"
        Me.chkSearch08_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch08_Needed2.TabIndex = 51
        Me.chkSearch08_Needed2.Text = "Search 08 Needed 2"
        Me.chkSearch08_Needed2.UseVisualStyleBackColor = True
        '
        'Pick8_2
        '
        Me.Pick8_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick8_2.Location = New System.Drawing.Point(166, 402)
        Me.Pick8_2.Name = "Pick8_2"
        Me.Pick8_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick8_2.TabIndex = 52
        '
        'txtSearch08_Date2
        '
        Me.txtSearch08_Date2.Location = New System.Drawing.Point(270, 402)
        Me.txtSearch08_Date2.Name = "txtSearch08_Date2"
        Me.txtSearch08_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch08_Date2.TabIndex = 53
        '
        'chkSearch09_Needed2
        '
        Me.chkSearch09_Needed2.Location = New System.Drawing.Point(6, 424)
        Me.chkSearch09_Needed2.Name = "chkSearch09_Needed2"
        Me.chkSearch09_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch09_Needed2.TabIndex = 54
        Me.chkSearch09_Needed2.Text = "Search 09 Needed 2"
        Me.chkSearch09_Needed2.UseVisualStyleBackColor = True
        '
        'Pick9_2
        '
        Me.Pick9_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick9_2.Location = New System.Drawing.Point(166, 424)
        Me.Pick9_2.Name = "Pick9_2"
        Me.Pick9_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick9_2.TabIndex = 55
        '
        'txtSearch09_Date2
        '
        Me.txtSearch09_Date2.Location = New System.Drawing.Point(270, 424)
        Me.txtSearch09_Date2.Name = "txtSearch09_Date2"
        Me.txtSearch09_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch09_Date2.TabIndex = 56
        '
        'chkSearch10_Needed2
        '
        Me.chkSearch10_Needed2.Location = New System.Drawing.Point(6, 446)
        Me.chkSearch10_Needed2.Name = "chkSearch10_Needed2"
        Me.chkSearch10_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch10_Needed2.TabIndex = 57
        Me.chkSearch10_Needed2.Text = "Search 10 Needed 2"
        Me.chkSearch10_Needed2.UseVisualStyleBackColor = True
        '
        'Pick10_2
        '
        Me.Pick10_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick10_2.Location = New System.Drawing.Point(166, 446)
        Me.Pick10_2.Name = "Pick10_2"
        Me.Pick10_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick10_2.TabIndex = 58
        '
        'txtSearch10_Date2
        '
        Me.txtSearch10_Date2.Location = New System.Drawing.Point(270, 446)
        Me.txtSearch10_Date2.Name = "txtSearch10_Date2"
        Me.txtSearch10_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch10_Date2.TabIndex = 59
        '
        'chkSearch11_Needed2
        '
        Me.chkSearch11_Needed2.Location = New System.Drawing.Point(6, 468)
        Me.chkSearch11_Needed2.Name = "chkSearch11_Needed2"
        Me.chkSearch11_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch11_Needed2.TabIndex = 60
        Me.chkSearch11_Needed2.Text = "Search 11 Needed 2"
        Me.chkSearch11_Needed2.UseVisualStyleBackColor = True
        '
        'Pick11_2
        '
        Me.Pick11_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick11_2.Location = New System.Drawing.Point(166, 468)
        Me.Pick11_2.Name = "Pick11_2"
        Me.Pick11_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick11_2.TabIndex = 61
        '
        'txtSearch11_Date2
        '
        Me.txtSearch11_Date2.Location = New System.Drawing.Point(270, 468)
        Me.txtSearch11_Date2.Name = "txtSearch11_Date2"
        Me.txtSearch11_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch11_Date2.TabIndex = 62
        '
        'chkSearch12_Needed2
        '
        Me.chkSearch12_Needed2.Location = New System.Drawing.Point(6, 490)
        Me.chkSearch12_Needed2.Name = "chkSearch12_Needed2"
        Me.chkSearch12_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch12_Needed2.TabIndex = 63
        Me.chkSearch12_Needed2.Text = "Search 12 Needed 2"
        Me.chkSearch12_Needed2.UseVisualStyleBackColor = True
        '
        'Pick12_2
        '
        Me.Pick12_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick12_2.Location = New System.Drawing.Point(166, 490)
        Me.Pick12_2.Name = "Pick12_2"
        Me.Pick12_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick12_2.TabIndex = 64
        '
        'txtSearch12_Date2
        '
        Me.txtSearch12_Date2.Location = New System.Drawing.Point(270, 490)
        Me.txtSearch12_Date2.Name = "txtSearch12_Date2"
        Me.txtSearch12_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch12_Date2.TabIndex = 65
        '
        'chkSearch13_Needed2
        '
        Me.chkSearch13_Needed2.Location = New System.Drawing.Point(6, 512)
        Me.chkSearch13_Needed2.Name = "chkSearch13_Needed2"
        Me.chkSearch13_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch13_Needed2.TabIndex = 66
        Me.chkSearch13_Needed2.Text = "Search 13 Needed 2"
        Me.chkSearch13_Needed2.UseVisualStyleBackColor = True
        '
        'Pick13_2
        '
        Me.Pick13_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick13_2.Location = New System.Drawing.Point(166, 512)
        Me.Pick13_2.Name = "Pick13_2"
        Me.Pick13_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick13_2.TabIndex = 67
        '
        'txtSearch13_Date2
        '
        Me.txtSearch13_Date2.Location = New System.Drawing.Point(270, 512)
        Me.txtSearch13_Date2.Name = "txtSearch13_Date2"
        Me.txtSearch13_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch13_Date2.TabIndex = 68
        '
        'chkSearch14_Needed2
        '
        Me.chkSearch14_Needed2.Location = New System.Drawing.Point(6, 534)
        Me.chkSearch14_Needed2.Name = "chkSearch14_Needed2"
        Me.chkSearch14_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch14_Needed2.TabIndex = 69
        Me.chkSearch14_Needed2.Text = "Search 14 Needed 2"
        Me.chkSearch14_Needed2.UseVisualStyleBackColor = True
        '
        'Pick14_2
        '
        Me.Pick14_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick14_2.Location = New System.Drawing.Point(166, 534)
        Me.Pick14_2.Name = "Pick14_2"
        Me.Pick14_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick14_2.TabIndex = 70
        '
        'txtSearch14_Date2
        '
        Me.txtSearch14_Date2.Location = New System.Drawing.Point(270, 534)
        Me.txtSearch14_Date2.Name = "txtSearch14_Date2"
        Me.txtSearch14_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch14_Date2.TabIndex = 71
        '
        'chkSearch15_Needed2
        '
        Me.chkSearch15_Needed2.Location = New System.Drawing.Point(6, 556)
        Me.chkSearch15_Needed2.Name = "chkSearch15_Needed2"
        Me.chkSearch15_Needed2.Size = New System.Drawing.Size(156, 20)
        Me.chkSearch15_Needed2.TabIndex = 72
        Me.chkSearch15_Needed2.Text = "Search 15 Needed 2"
        Me.chkSearch15_Needed2.UseVisualStyleBackColor = True
        '
        'Pick15_2
        '
        Me.Pick15_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Pick15_2.Location = New System.Drawing.Point(166, 556)
        Me.Pick15_2.Name = "Pick15_2"
        Me.Pick15_2.Size = New System.Drawing.Size(100, 20)
        Me.Pick15_2.TabIndex = 73
        '
        'txtSearch15_Date2
        '
        Me.txtSearch15_Date2.Location = New System.Drawing.Point(270, 556)
        Me.txtSearch15_Date2.Name = "txtSearch15_Date2"
        Me.txtSearch15_Date2.Size = New System.Drawing.Size(76, 20)
        Me.txtSearch15_Date2.TabIndex = 74
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label369)
        Me.Panel11.Controls.Add(Me.txtAccountNumber2Letters)
        Me.Panel11.Controls.Add(Me.txtIDNumber2Letters)
        Me.Panel11.Controls.Add(Me.txtLetterSettle2)
        Me.Panel11.Controls.Add(Me.txtLetterSettlePer2)
        Me.Panel11.Controls.Add(Me.Label371)
        Me.Panel11.Controls.Add(Me.Label373)
        Me.Panel11.Controls.Add(Me.txtPaymentStartDate2)
        Me.Panel11.Controls.Add(Me.txtNumberofDays2)
        Me.Panel11.Controls.Add(Me.txtPaymentAmount2)
        Me.Panel11.Controls.Add(Me.Label374)
        Me.Panel11.Controls.Add(Me.txtLetterReviewDate2)
        Me.Panel11.Controls.Add(Me.txtLastDueDate2)
        Me.Panel11.Controls.Add(Me.PickerLetters1_2)
        Me.Panel11.Controls.Add(Me.PickerLetters2_2)
        Me.Panel11.Controls.Add(Me.chkDeleteD2Review)
        Me.Panel11.Controls.Add(Me.Label376)
        Me.Panel11.Controls.Add(Me.cmdNote2Debtor2)
        Me.Panel11.Controls.Add(Me.cmdResetDates2)
        Me.Panel11.Controls.Add(Me.rdoDays2)
        Me.Panel11.Controls.Add(Me.rdoMonthly2)
        Me.Panel11.Controls.Add(Me.Panel6)
        Me.Panel11.Controls.Add(Me.Label378)
        Me.Panel11.Controls.Add(Me.Label379)
        Me.Panel11.Controls.Add(Me.Label380)
        Me.Panel11.Controls.Add(Me.Label381)
        Me.Panel11.Controls.Add(Me.Label382)
        Me.Panel11.Controls.Add(Me.Label383)
        Me.Panel11.Controls.Add(Me.Label384)
        Me.Panel11.Controls.Add(Me.chkLetter012)
        Me.Panel11.Controls.Add(Me.chkNeedLetter012)
        Me.Panel11.Controls.Add(Me.chkPayroll012)
        Me.Panel11.Controls.Add(Me.lblPrintedDate012)
        Me.Panel11.Controls.Add(Me.txtDueDate012)
        Me.Panel11.Controls.Add(Me.txtPayrollDue012)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint012)
        Me.Panel11.Controls.Add(Me.txtToPrintDate012)
        Me.Panel11.Controls.Add(Me.chkLetter022)
        Me.Panel11.Controls.Add(Me.chkNeedLetter022)
        Me.Panel11.Controls.Add(Me.chkPayroll022)
        Me.Panel11.Controls.Add(Me.lblPrintedDate022)
        Me.Panel11.Controls.Add(Me.txtDueDate022)
        Me.Panel11.Controls.Add(Me.txtPayrollDue022)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint022)
        Me.Panel11.Controls.Add(Me.txtToPrintDate022)
        Me.Panel11.Controls.Add(Me.chkLetter032)
        Me.Panel11.Controls.Add(Me.chkNeedLetter032)
        Me.Panel11.Controls.Add(Me.chkPayroll032)
        Me.Panel11.Controls.Add(Me.lblPrintedDate032)
        Me.Panel11.Controls.Add(Me.txtDueDate032)
        Me.Panel11.Controls.Add(Me.txtPayrollDue032)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint032)
        Me.Panel11.Controls.Add(Me.txtToPrintDate032)
        Me.Panel11.Controls.Add(Me.chkLetter042)
        Me.Panel11.Controls.Add(Me.chkNeedLetter042)
        Me.Panel11.Controls.Add(Me.chkPayroll042)
        Me.Panel11.Controls.Add(Me.lblPrintedDate042)
        Me.Panel11.Controls.Add(Me.txtDueDate042)
        Me.Panel11.Controls.Add(Me.txtPayrollDue042)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint042)
        Me.Panel11.Controls.Add(Me.txtToPrintDate042)
        Me.Panel11.Controls.Add(Me.chkLetter052)
        Me.Panel11.Controls.Add(Me.chkNeedLetter052)
        Me.Panel11.Controls.Add(Me.chkPayroll052)
        Me.Panel11.Controls.Add(Me.lblPrintedDate052)
        Me.Panel11.Controls.Add(Me.txtDueDate052)
        Me.Panel11.Controls.Add(Me.txtPayrollDue052)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint052)
        Me.Panel11.Controls.Add(Me.txtToPrintDate052)
        Me.Panel11.Controls.Add(Me.chkLetter062)
        Me.Panel11.Controls.Add(Me.chkNeedLetter062)
        Me.Panel11.Controls.Add(Me.chkPayroll062)
        Me.Panel11.Controls.Add(Me.lblPrintedDate062)
        Me.Panel11.Controls.Add(Me.txtDueDate062)
        Me.Panel11.Controls.Add(Me.txtPayrollDue062)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint062)
        Me.Panel11.Controls.Add(Me.txtToPrintDate062)
        Me.Panel11.Controls.Add(Me.chkLetter072)
        Me.Panel11.Controls.Add(Me.chkNeedLetter072)
        Me.Panel11.Controls.Add(Me.chkPayroll072)
        Me.Panel11.Controls.Add(Me.lblPrintedDate072)
        Me.Panel11.Controls.Add(Me.txtDueDate072)
        Me.Panel11.Controls.Add(Me.txtPayrollDue072)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint072)
        Me.Panel11.Controls.Add(Me.txtToPrintDate072)
        Me.Panel11.Controls.Add(Me.chkLetter082)
        Me.Panel11.Controls.Add(Me.chkNeedLetter082)
        Me.Panel11.Controls.Add(Me.chkPayroll082)
        Me.Panel11.Controls.Add(Me.lblPrintedDate082)
        Me.Panel11.Controls.Add(Me.txtDueDate082)
        Me.Panel11.Controls.Add(Me.txtPayrollDue082)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint082)
        Me.Panel11.Controls.Add(Me.txtToPrintDate082)
        Me.Panel11.Controls.Add(Me.chkLetter092)
        Me.Panel11.Controls.Add(Me.chkNeedLetter092)
        Me.Panel11.Controls.Add(Me.chkPayroll092)
        Me.Panel11.Controls.Add(Me.lblPrintedDate092)
        Me.Panel11.Controls.Add(Me.txtDueDate092)
        Me.Panel11.Controls.Add(Me.txtPayrollDue092)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint092)
        Me.Panel11.Controls.Add(Me.txtToPrintDate092)
        Me.Panel11.Controls.Add(Me.chkLetter102)
        Me.Panel11.Controls.Add(Me.chkNeedLetter102)
        Me.Panel11.Controls.Add(Me.chkPayroll102)
        Me.Panel11.Controls.Add(Me.lblPrintedDate102)
        Me.Panel11.Controls.Add(Me.txtDueDate102)
        Me.Panel11.Controls.Add(Me.txtPayrollDue102)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint102)
        Me.Panel11.Controls.Add(Me.txtToPrintDate102)
        Me.Panel11.Controls.Add(Me.chkLetter112)
        Me.Panel11.Controls.Add(Me.chkNeedLetter112)
        Me.Panel11.Controls.Add(Me.chkPayroll112)
        Me.Panel11.Controls.Add(Me.lblPrintedDate112)
        Me.Panel11.Controls.Add(Me.txtDueDate112)
        Me.Panel11.Controls.Add(Me.txtPayrollDue112)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint112)
        Me.Panel11.Controls.Add(Me.txtToPrintDate112)
        Me.Panel11.Controls.Add(Me.chkLetter122)
        Me.Panel11.Controls.Add(Me.chkNeedLetter122)
        Me.Panel11.Controls.Add(Me.chkPayroll122)
        Me.Panel11.Controls.Add(Me.lblPrintedDate122)
        Me.Panel11.Controls.Add(Me.txtDueDate122)
        Me.Panel11.Controls.Add(Me.txtPayrollDue122)
        Me.Panel11.Controls.Add(Me.txtPayrollPrint122)
        Me.Panel11.Controls.Add(Me.txtToPrintDate122)
        Me.Panel11.Location = New System.Drawing.Point(472, 322)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(739, 490)
        Me.Panel11.TabIndex = 104
        '
        'Label369
        '
        Me.Label369.Location = New System.Drawing.Point(6, 4)
        Me.Label369.Name = "Label369"
        Me.Label369.Size = New System.Drawing.Size(132, 18)
        Me.Label369.TabIndex = 0
        Me.Label369.Text = "Debtor 2 letters"
        '
        'txtAccountNumber2Letters
        '
        Me.txtAccountNumber2Letters.Location = New System.Drawing.Point(170, 24)
        Me.txtAccountNumber2Letters.Name = "txtAccountNumber2Letters"
        Me.txtAccountNumber2Letters.Size = New System.Drawing.Size(95, 20)
        Me.txtAccountNumber2Letters.TabIndex = 1
        '
        'txtIDNumber2Letters
        '
        Me.txtIDNumber2Letters.Location = New System.Drawing.Point(269, 24)
        Me.txtIDNumber2Letters.Name = "txtIDNumber2Letters"
        Me.txtIDNumber2Letters.Size = New System.Drawing.Size(95, 20)
        Me.txtIDNumber2Letters.TabIndex = 2
        '
        'txtLetterSettle2
        '
        Me.txtLetterSettle2.Location = New System.Drawing.Point(461, 24)
        Me.txtLetterSettle2.Name = "txtLetterSettle2"
        Me.txtLetterSettle2.Size = New System.Drawing.Size(95, 20)
        Me.txtLetterSettle2.TabIndex = 3
        '
        'txtLetterSettlePer2
        '
        Me.txtLetterSettlePer2.Location = New System.Drawing.Point(560, 24)
        Me.txtLetterSettlePer2.Name = "txtLetterSettlePer2"
        Me.txtLetterSettlePer2.Size = New System.Drawing.Size(76, 20)
        Me.txtLetterSettlePer2.TabIndex = 4
        '
        'Label371
        '
        Me.Label371.Location = New System.Drawing.Point(6, 27)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(162, 18)
        Me.Label371.TabIndex = 5
        Me.Label371.Text = "Account / ID (letters)"
        '
        'Label373
        '
        Me.Label373.Location = New System.Drawing.Point(374, 27)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(85, 18)
        Me.Label373.TabIndex = 6
        Me.Label373.Text = "Settle $, %"
        '
        'txtPaymentStartDate2
        '
        Me.txtPaymentStartDate2.Location = New System.Drawing.Point(176, 48)
        Me.txtPaymentStartDate2.Name = "txtPaymentStartDate2"
        Me.txtPaymentStartDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtPaymentStartDate2.TabIndex = 7
        '
        'txtNumberofDays2
        '
        Me.txtNumberofDays2.Location = New System.Drawing.Point(256, 48)
        Me.txtNumberofDays2.Name = "txtNumberofDays2"
        Me.txtNumberofDays2.Size = New System.Drawing.Size(76, 20)
        Me.txtNumberofDays2.TabIndex = 8
        '
        'txtPaymentAmount2
        '
        Me.txtPaymentAmount2.Location = New System.Drawing.Point(336, 48)
        Me.txtPaymentAmount2.Name = "txtPaymentAmount2"
        Me.txtPaymentAmount2.Size = New System.Drawing.Size(95, 20)
        Me.txtPaymentAmount2.TabIndex = 9
        '
        'Label374
        '
        Me.Label374.Location = New System.Drawing.Point(6, 51)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(168, 18)
        Me.Label374.TabIndex = 10
        Me.Label374.Text = "Start date, days, amount"
        '
        'txtLetterReviewDate2
        '
        Me.txtLetterReviewDate2.Location = New System.Drawing.Point(163, 72)
        Me.txtLetterReviewDate2.Name = "txtLetterReviewDate2"
        Me.txtLetterReviewDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtLetterReviewDate2.TabIndex = 11
        '
        'txtLastDueDate2
        '
        Me.txtLastDueDate2.Location = New System.Drawing.Point(243, 72)
        Me.txtLastDueDate2.Name = "txtLastDueDate2"
        Me.txtLastDueDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtLastDueDate2.TabIndex = 12
        '
        'PickerLetters1_2
        '
        Me.PickerLetters1_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerLetters1_2.Location = New System.Drawing.Point(323, 72)
        Me.PickerLetters1_2.Name = "PickerLetters1_2"
        Me.PickerLetters1_2.Size = New System.Drawing.Size(100, 20)
        Me.PickerLetters1_2.TabIndex = 13
        '
        'PickerLetters2_2
        '
        Me.PickerLetters2_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerLetters2_2.Location = New System.Drawing.Point(427, 72)
        Me.PickerLetters2_2.Name = "PickerLetters2_2"
        Me.PickerLetters2_2.Size = New System.Drawing.Size(100, 20)
        Me.PickerLetters2_2.TabIndex = 14
        '
        'chkDeleteD2Review
        '
        Me.chkDeleteD2Review.Location = New System.Drawing.Point(537, 72)
        Me.chkDeleteD2Review.Name = "chkDeleteD2Review"
        Me.chkDeleteD2Review.Size = New System.Drawing.Size(149, 20)
        Me.chkDeleteD2Review.TabIndex = 15
        Me.chkDeleteD2Review.Text = "Delete D 2 Review"
        Me.chkDeleteD2Review.UseVisualStyleBackColor = True
        '
        'Label376
        '
        Me.Label376.Location = New System.Drawing.Point(6, 75)
        Me.Label376.Name = "Label376"
        Me.Label376.Size = New System.Drawing.Size(155, 18)
        Me.Label376.TabIndex = 16
        Me.Label376.Text = "Review, last due date"
        '
        'cmdNote2Debtor2
        '
        Me.cmdNote2Debtor2.Location = New System.Drawing.Point(191, 95)
        Me.cmdNote2Debtor2.Name = "cmdNote2Debtor2"
        Me.cmdNote2Debtor2.Size = New System.Drawing.Size(127, 23)
        Me.cmdNote2Debtor2.TabIndex = 17
        Me.cmdNote2Debtor2.Text = "Note 2 Debtor 2"
        Me.cmdNote2Debtor2.UseVisualStyleBackColor = True
        '
        'cmdResetDates2
        '
        Me.cmdResetDates2.Location = New System.Drawing.Point(328, 95)
        Me.cmdResetDates2.Name = "cmdResetDates2"
        Me.cmdResetDates2.Size = New System.Drawing.Size(113, 23)
        Me.cmdResetDates2.TabIndex = 18
        Me.cmdResetDates2.Text = "Reset Dates 2"
        Me.cmdResetDates2.UseVisualStyleBackColor = True
        '
        'rdoDays2
        '
        Me.rdoDays2.Location = New System.Drawing.Point(6, 96)
        Me.rdoDays2.Name = "rdoDays2"
        Me.rdoDays2.Size = New System.Drawing.Size(72, 20)
        Me.rdoDays2.TabIndex = 19
        Me.rdoDays2.Text = "Days 2"
        Me.rdoDays2.UseVisualStyleBackColor = True
        '
        'rdoMonthly2
        '
        Me.rdoMonthly2.Location = New System.Drawing.Point(88, 96)
        Me.rdoMonthly2.Name = "rdoMonthly2"
        Me.rdoMonthly2.Size = New System.Drawing.Size(93, 20)
        Me.rdoMonthly2.TabIndex = 20
        Me.rdoMonthly2.Text = "Monthly 2"
        Me.rdoMonthly2.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label377)
        Me.Panel6.Controls.Add(Me.rdoSettleDollar2)
        Me.Panel6.Controls.Add(Me.rdoSettlePer2)
        Me.Panel6.Location = New System.Drawing.Point(6, 124)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(283, 56)
        Me.Panel6.TabIndex = 21
        '
        'Label377
        '
        Me.Label377.Location = New System.Drawing.Point(6, 4)
        Me.Label377.Name = "Label377"
        Me.Label377.Size = New System.Drawing.Size(83, 18)
        Me.Label377.TabIndex = 0
        Me.Label377.Text = "Settle by"
        '
        'rdoSettleDollar2
        '
        Me.rdoSettleDollar2.Location = New System.Drawing.Point(6, 24)
        Me.rdoSettleDollar2.Name = "rdoSettleDollar2"
        Me.rdoSettleDollar2.Size = New System.Drawing.Size(135, 20)
        Me.rdoSettleDollar2.TabIndex = 1
        Me.rdoSettleDollar2.Text = "Settle Dollar 2"
        Me.rdoSettleDollar2.UseVisualStyleBackColor = True
        '
        'rdoSettlePer2
        '
        Me.rdoSettlePer2.Location = New System.Drawing.Point(151, 24)
        Me.rdoSettlePer2.Name = "rdoSettlePer2"
        Me.rdoSettlePer2.Size = New System.Drawing.Size(114, 20)
        Me.rdoSettlePer2.TabIndex = 2
        Me.rdoSettlePer2.Text = "Settle Per 2"
        Me.rdoSettlePer2.UseVisualStyleBackColor = True
        '
        'Label378
        '
        Me.Label378.Location = New System.Drawing.Point(110, 192)
        Me.Label378.Name = "Label378"
        Me.Label378.Size = New System.Drawing.Size(83, 18)
        Me.Label378.TabIndex = 22
        Me.Label378.Text = "Need Letter"
        '
        'Label379
        '
        Me.Label379.Location = New System.Drawing.Point(197, 192)
        Me.Label379.Name = "Label379"
        Me.Label379.Size = New System.Drawing.Size(55, 18)
        Me.Label379.TabIndex = 23
        Me.Label379.Text = "Payroll"
        '
        'Label380
        '
        Me.Label380.Location = New System.Drawing.Point(256, 192)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(88, 18)
        Me.Label380.TabIndex = 24
        Me.Label380.Text = "Printed Date"
        '
        'Label381
        '
        Me.Label381.Location = New System.Drawing.Point(348, 192)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(76, 18)
        Me.Label381.TabIndex = 25
        Me.Label381.Text = "Due Date"
        '
        'Label382
        '
        Me.Label382.Location = New System.Drawing.Point(428, 192)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(81, 18)
        Me.Label382.TabIndex = 26
        Me.Label382.Text = "Payroll Due"
        '
        'Label383
        '
        Me.Label383.Location = New System.Drawing.Point(513, 192)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New System.Drawing.Size(95, 18)
        Me.Label383.TabIndex = 27
        Me.Label383.Text = "Payroll Print"
        '
        'Label384
        '
        Me.Label384.Location = New System.Drawing.Point(612, 192)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New System.Drawing.Size(95, 18)
        Me.Label384.TabIndex = 28
        Me.Label384.Text = "To Print Date"
        '
        'chkLetter012
        '
        Me.chkLetter012.Location = New System.Drawing.Point(6, 210)
        Me.chkLetter012.Name = "chkLetter012"
        Me.chkLetter012.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter012.TabIndex = 29
        Me.chkLetter012.Text = "Letter 012"
        Me.chkLetter012.UseVisualStyleBackColor = True
        '
        'chkNeedLetter012
        '
        Me.chkNeedLetter012.Location = New System.Drawing.Point(110, 210)
        Me.chkNeedLetter012.Name = "chkNeedLetter012"
        Me.chkNeedLetter012.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter012.TabIndex = 30
        Me.chkNeedLetter012.UseVisualStyleBackColor = True
        '
        'chkPayroll012
        '
        Me.chkPayroll012.Location = New System.Drawing.Point(197, 210)
        Me.chkPayroll012.Name = "chkPayroll012"
        Me.chkPayroll012.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll012.TabIndex = 31
        Me.chkPayroll012.UseVisualStyleBackColor = True
        '
        'lblPrintedDate012
        '
        Me.lblPrintedDate012.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate012.Location = New System.Drawing.Point(256, 210)
        Me.lblPrintedDate012.Name = "lblPrintedDate012"
        Me.lblPrintedDate012.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate012.TabIndex = 32
        '
        'txtDueDate012
        '
        Me.txtDueDate012.Location = New System.Drawing.Point(348, 210)
        Me.txtDueDate012.Name = "txtDueDate012"
        Me.txtDueDate012.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate012.TabIndex = 33
        '
        'txtPayrollDue012
        '
        Me.txtPayrollDue012.Location = New System.Drawing.Point(428, 210)
        Me.txtPayrollDue012.Name = "txtPayrollDue012"
        Me.txtPayrollDue012.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue012.TabIndex = 34
        '
        'txtPayrollPrint012
        '
        Me.txtPayrollPrint012.Location = New System.Drawing.Point(513, 210)
        Me.txtPayrollPrint012.Name = "txtPayrollPrint012"
        Me.txtPayrollPrint012.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint012.TabIndex = 35
        '
        'txtToPrintDate012
        '
        Me.txtToPrintDate012.Location = New System.Drawing.Point(612, 210)
        Me.txtToPrintDate012.Name = "txtToPrintDate012"
        Me.txtToPrintDate012.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate012.TabIndex = 36
        '
        'chkLetter022
        '
        Me.chkLetter022.Location = New System.Drawing.Point(6, 232)
        Me.chkLetter022.Name = "chkLetter022"
        Me.chkLetter022.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter022.TabIndex = 37
        Me.chkLetter022.Text = "Letter 022"
        Me.chkLetter022.UseVisualStyleBackColor = True
        '
        'chkNeedLetter022
        '
        Me.chkNeedLetter022.Location = New System.Drawing.Point(110, 232)
        Me.chkNeedLetter022.Name = "chkNeedLetter022"
        Me.chkNeedLetter022.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter022.TabIndex = 38
        Me.chkNeedLetter022.UseVisualStyleBackColor = True
        '
        'chkPayroll022
        '
        Me.chkPayroll022.Location = New System.Drawing.Point(197, 232)
        Me.chkPayroll022.Name = "chkPayroll022"
        Me.chkPayroll022.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll022.TabIndex = 39
        Me.chkPayroll022.UseVisualStyleBackColor = True
        '
        'lblPrintedDate022
        '
        Me.lblPrintedDate022.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate022.Location = New System.Drawing.Point(256, 232)
        Me.lblPrintedDate022.Name = "lblPrintedDate022"
        Me.lblPrintedDate022.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate022.TabIndex = 40
        '
        'txtDueDate022
        '
        Me.txtDueDate022.Location = New System.Drawing.Point(348, 232)
        Me.txtDueDate022.Name = "txtDueDate022"
        Me.txtDueDate022.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate022.TabIndex = 41
        '
        'txtPayrollDue022
        '
        Me.txtPayrollDue022.Location = New System.Drawing.Point(428, 232)
        Me.txtPayrollDue022.Name = "txtPayrollDue022"
        Me.txtPayrollDue022.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue022.TabIndex = 42
        '
        'txtPayrollPrint022
        '
        Me.txtPayrollPrint022.Location = New System.Drawing.Point(513, 232)
        Me.txtPayrollPrint022.Name = "txtPayrollPrint022"
        Me.txtPayrollPrint022.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint022.TabIndex = 43
        '
        'txtToPrintDate022
        '
        Me.txtToPrintDate022.Location = New System.Drawing.Point(612, 232)
        Me.txtToPrintDate022.Name = "txtToPrintDate022"
        Me.txtToPrintDate022.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate022.TabIndex = 44
        '
        'chkLetter032
        '
        Me.chkLetter032.Location = New System.Drawing.Point(6, 254)
        Me.chkLetter032.Name = "chkLetter032"
        Me.chkLetter032.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter032.TabIndex = 45
        Me.chkLetter032.Text = "Letter 032"
        Me.chkLetter032.UseVisualStyleBackColor = True
        '
        'chkNeedLetter032
        '
        Me.chkNeedLetter032.Location = New System.Drawing.Point(110, 254)
        Me.chkNeedLetter032.Name = "chkNeedLetter032"
        Me.chkNeedLetter032.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter032.TabIndex = 46
        Me.chkNeedLetter032.UseVisualStyleBackColor = True
        '
        'chkPayroll032
        '
        Me.chkPayroll032.Location = New System.Drawing.Point(197, 254)
        Me.chkPayroll032.Name = "chkPayroll032"
        Me.chkPayroll032.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll032.TabIndex = 47
        Me.chkPayroll032.UseVisualStyleBackColor = True
        '
        'lblPrintedDate032
        '
        Me.lblPrintedDate032.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate032.Location = New System.Drawing.Point(256, 254)
        Me.lblPrintedDate032.Name = "lblPrintedDate032"
        Me.lblPrintedDate032.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate032.TabIndex = 48
        '
        'txtDueDate032
        '
        Me.txtDueDate032.Location = New System.Drawing.Point(348, 254)
        Me.txtDueDate032.Name = "txtDueDate032"
        Me.txtDueDate032.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate032.TabIndex = 49
        '
        'txtPayrollDue032
        '
        Me.txtPayrollDue032.Location = New System.Drawing.Point(428, 254)
        Me.txtPayrollDue032.Name = "txtPayrollDue032"
        Me.txtPayrollDue032.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue032.TabIndex = 50
        '
        'txtPayrollPrint032
        '
        Me.txtPayrollPrint032.Location = New System.Drawing.Point(513, 254)
        Me.txtPayrollPrint032.Name = "txtPayrollPrint032"
        Me.txtPayrollPrint032.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint032.TabIndex = 51
        '
        'txtToPrintDate032
        '
        Me.txtToPrintDate032.Location = New System.Drawing.Point(612, 254)
        Me.txtToPrintDate032.Name = "txtToPrintDate032"
        Me.txtToPrintDate032.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate032.TabIndex = 52
        '
        'chkLetter042
        '
        Me.chkLetter042.Location = New System.Drawing.Point(6, 276)
        Me.chkLetter042.Name = "chkLetter042"
        Me.chkLetter042.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter042.TabIndex = 53
        Me.chkLetter042.Text = "Letter 042"
        Me.chkLetter042.UseVisualStyleBackColor = True
        '
        'chkNeedLetter042
        '
        Me.chkNeedLetter042.Location = New System.Drawing.Point(110, 276)
        Me.chkNeedLetter042.Name = "chkNeedLetter042"
        Me.chkNeedLetter042.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter042.TabIndex = 54
        Me.chkNeedLetter042.UseVisualStyleBackColor = True
        '
        'chkPayroll042
        '
        Me.chkPayroll042.Location = New System.Drawing.Point(197, 276)
        Me.chkPayroll042.Name = "chkPayroll042"
        Me.chkPayroll042.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll042.TabIndex = 55
        Me.chkPayroll042.UseVisualStyleBackColor = True
        '
        'lblPrintedDate042
        '
        Me.lblPrintedDate042.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate042.Location = New System.Drawing.Point(256, 276)
        Me.lblPrintedDate042.Name = "lblPrintedDate042"
        Me.lblPrintedDate042.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate042.TabIndex = 56
        '
        'txtDueDate042
        '
        Me.txtDueDate042.Location = New System.Drawing.Point(348, 276)
        Me.txtDueDate042.Name = "txtDueDate042"
        Me.txtDueDate042.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate042.TabIndex = 57
        '
        'txtPayrollDue042
        '
        Me.txtPayrollDue042.Location = New System.Drawing.Point(428, 276)
        Me.txtPayrollDue042.Name = "txtPayrollDue042"
        Me.txtPayrollDue042.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue042.TabIndex = 58
        '
        'txtPayrollPrint042
        '
        Me.txtPayrollPrint042.Location = New System.Drawing.Point(513, 276)
        Me.txtPayrollPrint042.Name = "txtPayrollPrint042"
        Me.txtPayrollPrint042.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint042.TabIndex = 59
        '
        'txtToPrintDate042
        '
        Me.txtToPrintDate042.Location = New System.Drawing.Point(612, 276)
        Me.txtToPrintDate042.Name = "txtToPrintDate042"
        Me.txtToPrintDate042.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate042.TabIndex = 60
        '
        'chkLetter052
        '
        Me.chkLetter052.Location = New System.Drawing.Point(6, 298)
        Me.chkLetter052.Name = "chkLetter052"
        Me.chkLetter052.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter052.TabIndex = 61
        Me.chkLetter052.Text = "Letter 052"
        Me.chkLetter052.UseVisualStyleBackColor = True
        '
        'chkNeedLetter052
        '
        Me.chkNeedLetter052.Location = New System.Drawing.Point(110, 298)
        Me.chkNeedLetter052.Name = "chkNeedLetter052"
        Me.chkNeedLetter052.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter052.TabIndex = 62
        Me.chkNeedLetter052.UseVisualStyleBackColor = True
        '
        'chkPayroll052
        '
        Me.chkPayroll052.Location = New System.Drawing.Point(197, 298)
        Me.chkPayroll052.Name = "chkPayroll052"
        Me.chkPayroll052.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll052.TabIndex = 63
        Me.chkPayroll052.UseVisualStyleBackColor = True
        '
        'lblPrintedDate052
        '
        Me.lblPrintedDate052.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate052.Location = New System.Drawing.Point(256, 298)
        Me.lblPrintedDate052.Name = "lblPrintedDate052"
        Me.lblPrintedDate052.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate052.TabIndex = 64
        '
        'txtDueDate052
        '
        Me.txtDueDate052.Location = New System.Drawing.Point(348, 298)
        Me.txtDueDate052.Name = "txtDueDate052"
        Me.txtDueDate052.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate052.TabIndex = 65
        '
        'txtPayrollDue052
        '
        Me.txtPayrollDue052.Location = New System.Drawing.Point(428, 298)
        Me.txtPayrollDue052.Name = "txtPayrollDue052"
        Me.txtPayrollDue052.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue052.TabIndex = 66
        '
        'txtPayrollPrint052
        '
        Me.txtPayrollPrint052.Location = New System.Drawing.Point(513, 298)
        Me.txtPayrollPrint052.Name = "txtPayrollPrint052"
        Me.txtPayrollPrint052.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint052.TabIndex = 67
        '
        'txtToPrintDate052
        '
        Me.txtToPrintDate052.Location = New System.Drawing.Point(612, 298)
        Me.txtToPrintDate052.Name = "txtToPrintDate052"
        Me.txtToPrintDate052.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate052.TabIndex = 68
        '
        'chkLetter062
        '
        Me.chkLetter062.Location = New System.Drawing.Point(6, 320)
        Me.chkLetter062.Name = "chkLetter062"
        Me.chkLetter062.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter062.TabIndex = 69
        Me.chkLetter062.Text = "Letter 062"
        Me.chkLetter062.UseVisualStyleBackColor = True
        '
        'chkNeedLetter062
        '
        Me.chkNeedLetter062.Location = New System.Drawing.Point(110, 320)
        Me.chkNeedLetter062.Name = "chkNeedLetter062"
        Me.chkNeedLetter062.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter062.TabIndex = 70
        Me.chkNeedLetter062.UseVisualStyleBackColor = True
        '
        'chkPayroll062
        '
        Me.chkPayroll062.Location = New System.Drawing.Point(197, 320)
        Me.chkPayroll062.Name = "chkPayroll062"
        Me.chkPayroll062.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll062.TabIndex = 71
        Me.chkPayroll062.UseVisualStyleBackColor = True
        '
        'lblPrintedDate062
        '
        Me.lblPrintedDate062.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate062.Location = New System.Drawing.Point(256, 320)
        Me.lblPrintedDate062.Name = "lblPrintedDate062"
        Me.lblPrintedDate062.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate062.TabIndex = 72
        '
        'txtDueDate062
        '
        Me.txtDueDate062.Location = New System.Drawing.Point(348, 320)
        Me.txtDueDate062.Name = "txtDueDate062"
        Me.txtDueDate062.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate062.TabIndex = 73
        '
        'txtPayrollDue062
        '
        Me.txtPayrollDue062.Location = New System.Drawing.Point(428, 320)
        Me.txtPayrollDue062.Name = "txtPayrollDue062"
        Me.txtPayrollDue062.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue062.TabIndex = 74
        '
        'txtPayrollPrint062
        '
        Me.txtPayrollPrint062.Location = New System.Drawing.Point(513, 320)
        Me.txtPayrollPrint062.Name = "txtPayrollPrint062"
        Me.txtPayrollPrint062.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint062.TabIndex = 75
        '
        'txtToPrintDate062
        '
        Me.txtToPrintDate062.Location = New System.Drawing.Point(612, 320)
        Me.txtToPrintDate062.Name = "txtToPrintDate062"
        Me.txtToPrintDate062.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate062.TabIndex = 76
        '
        'chkLetter072
        '
        Me.chkLetter072.Location = New System.Drawing.Point(6, 342)
        Me.chkLetter072.Name = "chkLetter072"
        Me.chkLetter072.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter072.TabIndex = 77
        Me.chkLetter072.Text = "Letter 072"
        Me.chkLetter072.UseVisualStyleBackColor = True
        '
        'chkNeedLetter072
        '
        Me.chkNeedLetter072.Location = New System.Drawing.Point(110, 342)
        Me.chkNeedLetter072.Name = "chkNeedLetter072"
        Me.chkNeedLetter072.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter072.TabIndex = 78
        Me.chkNeedLetter072.UseVisualStyleBackColor = True
        '
        'chkPayroll072
        '
        Me.chkPayroll072.Location = New System.Drawing.Point(197, 342)
        Me.chkPayroll072.Name = "chkPayroll072"
        Me.chkPayroll072.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll072.TabIndex = 79
        Me.chkPayroll072.UseVisualStyleBackColor = True
        '
        'lblPrintedDate072
        '
        Me.lblPrintedDate072.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate072.Location = New System.Drawing.Point(256, 342)
        Me.lblPrintedDate072.Name = "lblPrintedDate072"
        Me.lblPrintedDate072.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate072.TabIndex = 80
        '
        'txtDueDate072
        '
        Me.txtDueDate072.Location = New System.Drawing.Point(348, 342)
        Me.txtDueDate072.Name = "txtDueDate072"
        Me.txtDueDate072.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate072.TabIndex = 81
        '
        'txtPayrollDue072
        '
        Me.txtPayrollDue072.Location = New System.Drawing.Point(428, 342)
        Me.txtPayrollDue072.Name = "txtPayrollDue072"
        Me.txtPayrollDue072.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue072.TabIndex = 82
        '
        'txtPayrollPrint072
        '
        Me.txtPayrollPrint072.Location = New System.Drawing.Point(513, 342)
        Me.txtPayrollPrint072.Name = "txtPayrollPrint072"
        Me.txtPayrollPrint072.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint072.TabIndex = 83
        '
        'txtToPrintDate072
        '
        Me.txtToPrintDate072.Location = New System.Drawing.Point(612, 342)
        Me.txtToPrintDate072.Name = "txtToPrintDate072"
        Me.txtToPrintDate072.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate072.TabIndex = 84
        '
        'chkLetter082
        '
        Me.chkLetter082.Location = New System.Drawing.Point(6, 364)
        Me.chkLetter082.Name = "chkLetter082"
        Me.chkLetter082.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter082.TabIndex = 85
        Me.chkLetter082.Text = "Letter 082"
        Me.chkLetter082.UseVisualStyleBackColor = True
        '
        'chkNeedLetter082
        '
        Me.chkNeedLetter082.Location = New System.Drawing.Point(110, 364)
        Me.chkNeedLetter082.Name = "chkNeedLetter082"
        Me.chkNeedLetter082.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter082.TabIndex = 86
        Me.chkNeedLetter082.UseVisualStyleBackColor = True
        '
        'chkPayroll082
        '
        Me.chkPayroll082.Location = New System.Drawing.Point(197, 364)
        Me.chkPayroll082.Name = "chkPayroll082"
        Me.chkPayroll082.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll082.TabIndex = 87
        Me.chkPayroll082.UseVisualStyleBackColor = True
        '
        'lblPrintedDate082
        '
        Me.lblPrintedDate082.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate082.Location = New System.Drawing.Point(256, 364)
        Me.lblPrintedDate082.Name = "lblPrintedDate082"
        Me.lblPrintedDate082.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate082.TabIndex = 88
        '
        'txtDueDate082
        '
        Me.txtDueDate082.Location = New System.Drawing.Point(348, 364)
        Me.txtDueDate082.Name = "txtDueDate082"
        Me.txtDueDate082.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate082.TabIndex = 89
        '
        'txtPayrollDue082
        '
        Me.txtPayrollDue082.Location = New System.Drawing.Point(428, 364)
        Me.txtPayrollDue082.Name = "txtPayrollDue082"
        Me.txtPayrollDue082.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue082.TabIndex = 90
        '
        'txtPayrollPrint082
        '
        Me.txtPayrollPrint082.Location = New System.Drawing.Point(513, 364)
        Me.txtPayrollPrint082.Name = "txtPayrollPrint082"
        Me.txtPayrollPrint082.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint082.TabIndex = 91
        '
        'txtToPrintDate082
        '
        Me.txtToPrintDate082.Location = New System.Drawing.Point(612, 364)
        Me.txtToPrintDate082.Name = "txtToPrintDate082"
        Me.txtToPrintDate082.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate082.TabIndex = 92
        '
        'chkLetter092
        '
        Me.chkLetter092.Location = New System.Drawing.Point(6, 386)
        Me.chkLetter092.Name = "chkLetter092"
        Me.chkLetter092.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter092.TabIndex = 93
        Me.chkLetter092.Text = "Letter 092"
        Me.chkLetter092.UseVisualStyleBackColor = True
        '
        'chkNeedLetter092
        '
        Me.chkNeedLetter092.Location = New System.Drawing.Point(110, 386)
        Me.chkNeedLetter092.Name = "chkNeedLetter092"
        Me.chkNeedLetter092.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter092.TabIndex = 94
        Me.chkNeedLetter092.UseVisualStyleBackColor = True
        '
        'chkPayroll092
        '
        Me.chkPayroll092.Location = New System.Drawing.Point(197, 386)
        Me.chkPayroll092.Name = "chkPayroll092"
        Me.chkPayroll092.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll092.TabIndex = 95
        Me.chkPayroll092.UseVisualStyleBackColor = True
        '
        'lblPrintedDate092
        '
        Me.lblPrintedDate092.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate092.Location = New System.Drawing.Point(256, 386)
        Me.lblPrintedDate092.Name = "lblPrintedDate092"
        Me.lblPrintedDate092.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate092.TabIndex = 96
        '
        'txtDueDate092
        '
        Me.txtDueDate092.Location = New System.Drawing.Point(348, 386)
        Me.txtDueDate092.Name = "txtDueDate092"
        Me.txtDueDate092.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate092.TabIndex = 97
        '
        'txtPayrollDue092
        '
        Me.txtPayrollDue092.Location = New System.Drawing.Point(428, 386)
        Me.txtPayrollDue092.Name = "txtPayrollDue092"
        Me.txtPayrollDue092.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue092.TabIndex = 98
        '
        'txtPayrollPrint092
        '
        Me.txtPayrollPrint092.Location = New System.Drawing.Point(513, 386)
        Me.txtPayrollPrint092.Name = "txtPayrollPrint092"
        Me.txtPayrollPrint092.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint092.TabIndex = 99
        '
        'txtToPrintDate092
        '
        Me.txtToPrintDate092.Location = New System.Drawing.Point(612, 386)
        Me.txtToPrintDate092.Name = "txtToPrintDate092"
        Me.txtToPrintDate092.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate092.TabIndex = 100
        '
        'chkLetter102
        '
        Me.chkLetter102.Location = New System.Drawing.Point(6, 408)
        Me.chkLetter102.Name = "chkLetter102"
        Me.chkLetter102.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter102.TabIndex = 101
        Me.chkLetter102.Text = "Letter 102"
        Me.chkLetter102.UseVisualStyleBackColor = True
        '
        'chkNeedLetter102
        '
        Me.chkNeedLetter102.Location = New System.Drawing.Point(110, 408)
        Me.chkNeedLetter102.Name = "chkNeedLetter102"
        Me.chkNeedLetter102.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter102.TabIndex = 102
        Me.chkNeedLetter102.UseVisualStyleBackColor = True
        '
        'chkPayroll102
        '
        Me.chkPayroll102.Location = New System.Drawing.Point(197, 408)
        Me.chkPayroll102.Name = "chkPayroll102"
        Me.chkPayroll102.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll102.TabIndex = 103
        Me.chkPayroll102.UseVisualStyleBackColor = True
        '
        'lblPrintedDate102
        '
        Me.lblPrintedDate102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate102.Location = New System.Drawing.Point(256, 408)
        Me.lblPrintedDate102.Name = "lblPrintedDate102"
        Me.lblPrintedDate102.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate102.TabIndex = 104
        '
        'txtDueDate102
        '
        Me.txtDueDate102.Location = New System.Drawing.Point(348, 408)
        Me.txtDueDate102.Name = "txtDueDate102"
        Me.txtDueDate102.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate102.TabIndex = 105
        '
        'txtPayrollDue102
        '
        Me.txtPayrollDue102.Location = New System.Drawing.Point(428, 408)
        Me.txtPayrollDue102.Name = "txtPayrollDue102"
        Me.txtPayrollDue102.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue102.TabIndex = 106
        '
        'txtPayrollPrint102
        '
        Me.txtPayrollPrint102.Location = New System.Drawing.Point(513, 408)
        Me.txtPayrollPrint102.Name = "txtPayrollPrint102"
        Me.txtPayrollPrint102.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint102.TabIndex = 107
        '
        'txtToPrintDate102
        '
        Me.txtToPrintDate102.Location = New System.Drawing.Point(612, 408)
        Me.txtToPrintDate102.Name = "txtToPrintDate102"
        Me.txtToPrintDate102.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate102.TabIndex = 108
        '
        'chkLetter112
        '
        Me.chkLetter112.Location = New System.Drawing.Point(6, 430)
        Me.chkLetter112.Name = "chkLetter112"
        Me.chkLetter112.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter112.TabIndex = 109
        Me.chkLetter112.Text = "Letter 112"
        Me.chkLetter112.UseVisualStyleBackColor = True
        '
        'chkNeedLetter112
        '
        Me.chkNeedLetter112.Location = New System.Drawing.Point(110, 430)
        Me.chkNeedLetter112.Name = "chkNeedLetter112"
        Me.chkNeedLetter112.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter112.TabIndex = 110
        Me.chkNeedLetter112.UseVisualStyleBackColor = True
        '
        'chkPayroll112
        '
        Me.chkPayroll112.Location = New System.Drawing.Point(197, 430)
        Me.chkPayroll112.Name = "chkPayroll112"
        Me.chkPayroll112.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll112.TabIndex = 111
        Me.chkPayroll112.UseVisualStyleBackColor = True
        '
        'lblPrintedDate112
        '
        Me.lblPrintedDate112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate112.Location = New System.Drawing.Point(256, 430)
        Me.lblPrintedDate112.Name = "lblPrintedDate112"
        Me.lblPrintedDate112.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate112.TabIndex = 112
        '
        'txtDueDate112
        '
        Me.txtDueDate112.Location = New System.Drawing.Point(348, 430)
        Me.txtDueDate112.Name = "txtDueDate112"
        Me.txtDueDate112.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate112.TabIndex = 113
        '
        'txtPayrollDue112
        '
        Me.txtPayrollDue112.Location = New System.Drawing.Point(428, 430)
        Me.txtPayrollDue112.Name = "txtPayrollDue112"
        Me.txtPayrollDue112.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue112.TabIndex = 114
        '
        'txtPayrollPrint112
        '
        Me.txtPayrollPrint112.Location = New System.Drawing.Point(513, 430)
        Me.txtPayrollPrint112.Name = "txtPayrollPrint112"
        Me.txtPayrollPrint112.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint112.TabIndex = 115
        '
        'txtToPrintDate112
        '
        Me.txtToPrintDate112.Location = New System.Drawing.Point(612, 430)
        Me.txtToPrintDate112.Name = "txtToPrintDate112"
        Me.txtToPrintDate112.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate112.TabIndex = 116
        '
        'chkLetter122
        '
        Me.chkLetter122.Location = New System.Drawing.Point(6, 452)
        Me.chkLetter122.Name = "chkLetter122"
        Me.chkLetter122.Size = New System.Drawing.Size(100, 20)
        Me.chkLetter122.TabIndex = 117
        Me.chkLetter122.Text = "Letter 122"
        Me.chkLetter122.UseVisualStyleBackColor = True
        '
        'chkNeedLetter122
        '
        Me.chkNeedLetter122.Location = New System.Drawing.Point(110, 452)
        Me.chkNeedLetter122.Name = "chkNeedLetter122"
        Me.chkNeedLetter122.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter122.TabIndex = 118
        Me.chkNeedLetter122.UseVisualStyleBackColor = True
        '
        'chkPayroll122
        '
        Me.chkPayroll122.Location = New System.Drawing.Point(197, 452)
        Me.chkPayroll122.Name = "chkPayroll122"
        Me.chkPayroll122.Size = New System.Drawing.Size(22, 20)
        Me.chkPayroll122.TabIndex = 119
        Me.chkPayroll122.UseVisualStyleBackColor = True
        '
        'lblPrintedDate122
        '
        Me.lblPrintedDate122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate122.Location = New System.Drawing.Point(256, 452)
        Me.lblPrintedDate122.Name = "lblPrintedDate122"
        Me.lblPrintedDate122.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate122.TabIndex = 120
        '
        'txtDueDate122
        '
        Me.txtDueDate122.Location = New System.Drawing.Point(348, 452)
        Me.txtDueDate122.Name = "txtDueDate122"
        Me.txtDueDate122.Size = New System.Drawing.Size(76, 20)
        Me.txtDueDate122.TabIndex = 121
        '
        'txtPayrollDue122
        '
        Me.txtPayrollDue122.Location = New System.Drawing.Point(428, 452)
        Me.txtPayrollDue122.Name = "txtPayrollDue122"
        Me.txtPayrollDue122.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollDue122.TabIndex = 122
        '
        'txtPayrollPrint122
        '
        Me.txtPayrollPrint122.Location = New System.Drawing.Point(513, 452)
        Me.txtPayrollPrint122.Name = "txtPayrollPrint122"
        Me.txtPayrollPrint122.Size = New System.Drawing.Size(76, 20)
        Me.txtPayrollPrint122.TabIndex = 123
        '
        'txtToPrintDate122
        '
        Me.txtToPrintDate122.Location = New System.Drawing.Point(612, 452)
        Me.txtToPrintDate122.Name = "txtToPrintDate122"
        Me.txtToPrintDate122.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate122.TabIndex = 124
        '
        'txtUserDefinedD21
        '
        Me.txtUserDefinedD21.Location = New System.Drawing.Point(601, 820)
        Me.txtUserDefinedD21.Name = "txtUserDefinedD21"
        Me.txtUserDefinedD21.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD21.TabIndex = 105
        '
        'txtUserDefinedD22
        '
        Me.txtUserDefinedD22.Location = New System.Drawing.Point(835, 820)
        Me.txtUserDefinedD22.Name = "txtUserDefinedD22"
        Me.txtUserDefinedD22.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD22.TabIndex = 106
        '
        'txtUserDefinedD23
        '
        Me.txtUserDefinedD23.Location = New System.Drawing.Point(1069, 820)
        Me.txtUserDefinedD23.Name = "txtUserDefinedD23"
        Me.txtUserDefinedD23.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD23.TabIndex = 107
        '
        'lblUserDefinedD21
        '
        Me.lblUserDefinedD21.Location = New System.Drawing.Point(472, 823)
        Me.lblUserDefinedD21.Name = "lblUserDefinedD21"
        Me.lblUserDefinedD21.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD21.TabIndex = 108
        Me.lblUserDefinedD21.Text = "User Defined D 21"
        '
        'lblUserDefinedD22
        '
        Me.lblUserDefinedD22.Location = New System.Drawing.Point(706, 823)
        Me.lblUserDefinedD22.Name = "lblUserDefinedD22"
        Me.lblUserDefinedD22.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD22.TabIndex = 109
        Me.lblUserDefinedD22.Text = "User Defined D 22"
        '
        'lblUserDefinedD23
        '
        Me.lblUserDefinedD23.Location = New System.Drawing.Point(940, 823)
        Me.lblUserDefinedD23.Name = "lblUserDefinedD23"
        Me.lblUserDefinedD23.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD23.TabIndex = 110
        Me.lblUserDefinedD23.Text = "User Defined D 23"
        '
        'txtUserDefinedD24
        '
        Me.txtUserDefinedD24.Location = New System.Drawing.Point(601, 844)
        Me.txtUserDefinedD24.Name = "txtUserDefinedD24"
        Me.txtUserDefinedD24.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD24.TabIndex = 111
        '
        'txtUserDefinedD25
        '
        Me.txtUserDefinedD25.Location = New System.Drawing.Point(835, 844)
        Me.txtUserDefinedD25.Name = "txtUserDefinedD25"
        Me.txtUserDefinedD25.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD25.TabIndex = 112
        '
        'txtUserDefinedD26
        '
        Me.txtUserDefinedD26.Location = New System.Drawing.Point(1069, 844)
        Me.txtUserDefinedD26.Name = "txtUserDefinedD26"
        Me.txtUserDefinedD26.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD26.TabIndex = 113
        '
        'lblUserDefinedD24
        '
        Me.lblUserDefinedD24.Location = New System.Drawing.Point(472, 847)
        Me.lblUserDefinedD24.Name = "lblUserDefinedD24"
        Me.lblUserDefinedD24.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD24.TabIndex = 114
        Me.lblUserDefinedD24.Text = "User Defined D 24"
        '
        'lblUserDefinedD25
        '
        Me.lblUserDefinedD25.Location = New System.Drawing.Point(706, 847)
        Me.lblUserDefinedD25.Name = "lblUserDefinedD25"
        Me.lblUserDefinedD25.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD25.TabIndex = 115
        Me.lblUserDefinedD25.Text = "User Defined D 25"
        '
        'lblUserDefinedD26
        '
        Me.lblUserDefinedD26.Location = New System.Drawing.Point(940, 847)
        Me.lblUserDefinedD26.Name = "lblUserDefinedD26"
        Me.lblUserDefinedD26.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD26.TabIndex = 116
        Me.lblUserDefinedD26.Text = "User Defined D 26"
        '
        'txtUserDefinedD27
        '
        Me.txtUserDefinedD27.Location = New System.Drawing.Point(601, 868)
        Me.txtUserDefinedD27.Name = "txtUserDefinedD27"
        Me.txtUserDefinedD27.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD27.TabIndex = 117
        '
        'txtUserDefinedD28
        '
        Me.txtUserDefinedD28.Location = New System.Drawing.Point(835, 868)
        Me.txtUserDefinedD28.Name = "txtUserDefinedD28"
        Me.txtUserDefinedD28.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD28.TabIndex = 118
        '
        'txtUserDefinedD29
        '
        Me.txtUserDefinedD29.Location = New System.Drawing.Point(1069, 868)
        Me.txtUserDefinedD29.Name = "txtUserDefinedD29"
        Me.txtUserDefinedD29.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD29.TabIndex = 119
        '
        'lblUserDefinedD27
        '
        Me.lblUserDefinedD27.Location = New System.Drawing.Point(472, 871)
        Me.lblUserDefinedD27.Name = "lblUserDefinedD27"
        Me.lblUserDefinedD27.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD27.TabIndex = 120
        Me.lblUserDefinedD27.Text = "User Defined D 27"
        '
        'lblUserDefinedD28
        '
        Me.lblUserDefinedD28.Location = New System.Drawing.Point(706, 871)
        Me.lblUserDefinedD28.Name = "lblUserDefinedD28"
        Me.lblUserDefinedD28.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD28.TabIndex = 121
        Me.lblUserDefinedD28.Text = "User Defined D 28"
        '
        'lblUserDefinedD29
        '
        Me.lblUserDefinedD29.Location = New System.Drawing.Point(940, 871)
        Me.lblUserDefinedD29.Name = "lblUserDefinedD29"
        Me.lblUserDefinedD29.Size = New System.Drawing.Size(127, 18)
        Me.lblUserDefinedD29.TabIndex = 122
        Me.lblUserDefinedD29.Text = "User Defined D 29"
        '
        'txtUserDefinedD210
        '
        Me.txtUserDefinedD210.Location = New System.Drawing.Point(608, 892)
        Me.txtUserDefinedD210.Name = "txtUserDefinedD210"
        Me.txtUserDefinedD210.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefinedD210.TabIndex = 123
        '
        'chkActiveDebtor2
        '
        Me.chkActiveDebtor2.Location = New System.Drawing.Point(713, 892)
        Me.chkActiveDebtor2.Name = "chkActiveDebtor2"
        Me.chkActiveDebtor2.Size = New System.Drawing.Size(135, 20)
        Me.chkActiveDebtor2.TabIndex = 124
        Me.chkActiveDebtor2.Text = "Active Debtor 2"
        Me.chkActiveDebtor2.UseVisualStyleBackColor = True
        '
        'chkActiveExecution2
        '
        Me.chkActiveExecution2.Location = New System.Drawing.Point(858, 892)
        Me.chkActiveExecution2.Name = "chkActiveExecution2"
        Me.chkActiveExecution2.Size = New System.Drawing.Size(156, 20)
        Me.chkActiveExecution2.TabIndex = 125
        Me.chkActiveExecution2.Text = "Active Execution 2"
        Me.chkActiveExecution2.UseVisualStyleBackColor = True
        '
        'chkActivePayment2
        '
        Me.chkActivePayment2.Location = New System.Drawing.Point(1024, 892)
        Me.chkActivePayment2.Name = "chkActivePayment2"
        Me.chkActivePayment2.Size = New System.Drawing.Size(142, 20)
        Me.chkActivePayment2.TabIndex = 126
        Me.chkActivePayment2.Text = "Active Payment 2"
        Me.chkActivePayment2.UseVisualStyleBackColor = True
        '
        'lblUserDefinedD210
        '
        Me.lblUserDefinedD210.Location = New System.Drawing.Point(472, 895)
        Me.lblUserDefinedD210.Name = "lblUserDefinedD210"
        Me.lblUserDefinedD210.Size = New System.Drawing.Size(134, 18)
        Me.lblUserDefinedD210.TabIndex = 127
        Me.lblUserDefinedD210.Text = "User Defined D 210"
        '
        'chkDead_End2
        '
        Me.chkDead_End2.Location = New System.Drawing.Point(472, 916)
        Me.chkDead_End2.Name = "chkDead_End2"
        Me.chkDead_End2.Size = New System.Drawing.Size(100, 20)
        Me.chkDead_End2.TabIndex = 128
        Me.chkDead_End2.Text = "Dead End 2"
        Me.chkDead_End2.UseVisualStyleBackColor = True
        '
        'chkDoNotCall2
        '
        Me.chkDoNotCall2.Location = New System.Drawing.Point(582, 916)
        Me.chkDoNotCall2.Name = "chkDoNotCall2"
        Me.chkDoNotCall2.Size = New System.Drawing.Size(121, 20)
        Me.chkDoNotCall2.TabIndex = 129
        Me.chkDoNotCall2.Text = "Do Not Call 2"
        Me.chkDoNotCall2.UseVisualStyleBackColor = True
        '
        'chkIsCollection2
        '
        Me.chkIsCollection2.Location = New System.Drawing.Point(713, 916)
        Me.chkIsCollection2.Name = "chkIsCollection2"
        Me.chkIsCollection2.Size = New System.Drawing.Size(135, 20)
        Me.chkIsCollection2.TabIndex = 130
        Me.chkIsCollection2.Text = "Is Collection 2"
        Me.chkIsCollection2.UseVisualStyleBackColor = True
        '
        'chkIsJudgment2
        '
        Me.chkIsJudgment2.Location = New System.Drawing.Point(858, 916)
        Me.chkIsJudgment2.Name = "chkIsJudgment2"
        Me.chkIsJudgment2.Size = New System.Drawing.Size(121, 20)
        Me.chkIsJudgment2.TabIndex = 131
        Me.chkIsJudgment2.Text = "Is Judgment 2"
        Me.chkIsJudgment2.UseVisualStyleBackColor = True
        '
        'chkMarkDebtor2
        '
        Me.chkMarkDebtor2.Location = New System.Drawing.Point(989, 916)
        Me.chkMarkDebtor2.Name = "chkMarkDebtor2"
        Me.chkMarkDebtor2.Size = New System.Drawing.Size(121, 20)
        Me.chkMarkDebtor2.TabIndex = 132
        Me.chkMarkDebtor2.Text = "Mark Debtor 2"
        Me.chkMarkDebtor2.UseVisualStyleBackColor = True
        '
        'chkNeither2
        '
        Me.chkNeither2.Location = New System.Drawing.Point(472, 940)
        Me.chkNeither2.Name = "chkNeither2"
        Me.chkNeither2.Size = New System.Drawing.Size(93, 20)
        Me.chkNeither2.TabIndex = 133
        Me.chkNeither2.Text = "Neither 2"
        Me.chkNeither2.UseVisualStyleBackColor = True
        '
        'chkPossExecution2
        '
        Me.chkPossExecution2.Location = New System.Drawing.Point(575, 940)
        Me.chkPossExecution2.Name = "chkPossExecution2"
        Me.chkPossExecution2.Size = New System.Drawing.Size(142, 20)
        Me.chkPossExecution2.TabIndex = 134
        Me.chkPossExecution2.Text = "Poss Execution 2"
        Me.chkPossExecution2.UseVisualStyleBackColor = True
        '
        'chkSSI2
        '
        Me.chkSSI2.Location = New System.Drawing.Point(727, 940)
        Me.chkSSI2.Name = "chkSSI2"
        Me.chkSSI2.Size = New System.Drawing.Size(65, 20)
        Me.chkSSI2.TabIndex = 135
        Me.chkSSI2.Text = "SSI 2"
        Me.chkSSI2.UseVisualStyleBackColor = True
        '
        'chkUpLowD2
        '
        Me.chkUpLowD2.Location = New System.Drawing.Point(802, 940)
        Me.chkUpLowD2.Name = "chkUpLowD2"
        Me.chkUpLowD2.Size = New System.Drawing.Size(100, 20)
        Me.chkUpLowD2.TabIndex = 136
        Me.chkUpLowD2.Text = "Up Low D 2"
        Me.chkUpLowD2.UseVisualStyleBackColor = True
        '
        'chkVerifiedAddress2
        '
        Me.chkVerifiedAddress2.Location = New System.Drawing.Point(912, 940)
        Me.chkVerifiedAddress2.Name = "chkVerifiedAddress2"
        Me.chkVerifiedAddress2.Size = New System.Drawing.Size(156, 20)
        Me.chkVerifiedAddress2.TabIndex = 137
        Me.chkVerifiedAddress2.Text = "Verified Address 2"
        Me.chkVerifiedAddress2.UseVisualStyleBackColor = True
        '
        'cmdNewEmployOrBank2
        '
        Me.cmdNewEmployOrBank2.Location = New System.Drawing.Point(472, 963)
        Me.cmdNewEmployOrBank2.Name = "cmdNewEmployOrBank2"
        Me.cmdNewEmployOrBank2.Size = New System.Drawing.Size(162, 23)
        Me.cmdNewEmployOrBank2.TabIndex = 138
        Me.cmdNewEmployOrBank2.Text = "New Employ Or Bank 2"
        Me.cmdNewEmployOrBank2.UseVisualStyleBackColor = True
        '
        'cmdSpellCheck2
        '
        Me.cmdSpellCheck2.Location = New System.Drawing.Point(644, 963)
        Me.cmdSpellCheck2.Name = "cmdSpellCheck2"
        Me.cmdSpellCheck2.Size = New System.Drawing.Size(113, 23)
        Me.cmdSpellCheck2.TabIndex = 139
        Me.cmdSpellCheck2.Text = "Spell Check 2"
        Me.cmdSpellCheck2.UseVisualStyleBackColor = True
        '
        'lblAge2
        '
        Me.lblAge2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAge2.Location = New System.Drawing.Point(767, 964)
        Me.lblAge2.Name = "lblAge2"
        Me.lblAge2.Size = New System.Drawing.Size(60, 20)
        Me.lblAge2.TabIndex = 140
        '
        'TabCreditor
        '
        Me.TabCreditor.AutoScroll = True
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryLastName1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryFirstName1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryLastName2)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryFirstName2)
        Me.TabCreditor.Controls.Add(Me.Label386)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryCity1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryState1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryZip1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryCity2)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryState2)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryZip2)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimarySSN1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryDOB1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimarySSN2)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryDOB2)
        Me.TabCreditor.Controls.Add(Me.Label395)
        Me.TabCreditor.Controls.Add(Me.Label396)
        Me.TabCreditor.Controls.Add(Me.txtPrincipalPerC1)
        Me.TabCreditor.Controls.Add(Me.txtCostsPerC1)
        Me.TabCreditor.Controls.Add(Me.txtOJCFeesPerC1)
        Me.TabCreditor.Controls.Add(Me.txtPrincipalPerC2)
        Me.TabCreditor.Controls.Add(Me.txtCostsPerC2)
        Me.TabCreditor.Controls.Add(Me.txtOJCFeesPerC2)
        Me.TabCreditor.Controls.Add(Me.txtJudgmentCreditor1ID)
        Me.TabCreditor.Controls.Add(Me.txtJudgmentCreditor2ID)
        Me.TabCreditor.Controls.Add(Me.Label397)
        Me.TabCreditor.Controls.Add(Me.Label398)
        Me.TabCreditor.Controls.Add(Me.cboActiveCreditor1)
        Me.TabCreditor.Controls.Add(Me.cboActiveCreditor2)
        Me.TabCreditor.Controls.Add(Me.cboInActiveCreditor1)
        Me.TabCreditor.Controls.Add(Me.cboInActiveCreditor2)
        Me.TabCreditor.Controls.Add(Me.Label399)
        Me.TabCreditor.Controls.Add(Me.Label400)
        Me.TabCreditor.Controls.Add(Me.txtC_CreditorsIDName1)
        Me.TabCreditor.Controls.Add(Me.txtC_CreditorsIDName2)
        Me.TabCreditor.Controls.Add(Me.Label401)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryAddress11)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryAddress12)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryAddress21)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryAddress22)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryEmail1)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryEmail2)
        Me.TabCreditor.Controls.Add(Me.Label402)
        Me.TabCreditor.Controls.Add(Me.Label403)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryMailname11)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryMailname12)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryMailname21)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryMailname22)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryPhone11)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryPhone12)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryPhone21)
        Me.TabCreditor.Controls.Add(Me.txtC_PrimaryPhone22)
        Me.TabCreditor.Controls.Add(Me.Label404)
        Me.TabCreditor.Controls.Add(Me.Label405)
        Me.TabCreditor.Controls.Add(Me.txtCreditorID1)
        Me.TabCreditor.Controls.Add(Me.txtCreditorID2)
        Me.TabCreditor.Controls.Add(Me.txtCreditorOther1)
        Me.TabCreditor.Controls.Add(Me.txtCreditorOther2)
        Me.TabCreditor.Controls.Add(Me.txtCreditorsIDName1)
        Me.TabCreditor.Controls.Add(Me.txtCreditorsIDName2)
        Me.TabCreditor.Controls.Add(Me.Label406)
        Me.TabCreditor.Controls.Add(Me.Label564)
        Me.TabCreditor.Controls.Add(Me.Label576)
        Me.TabCreditor.Controls.Add(Me.txtMaxPayC1)
        Me.TabCreditor.Controls.Add(Me.txtMaxPayC2)
        Me.TabCreditor.Controls.Add(Me.chkActiveCreditor1)
        Me.TabCreditor.Controls.Add(Me.chkActiveCreditor2)
        Me.TabCreditor.Controls.Add(Me.chkCreditorMarked1)
        Me.TabCreditor.Controls.Add(Me.chkCreditorMarked2)
        Me.TabCreditor.Controls.Add(Me.chkUpLowC1)
        Me.TabCreditor.Controls.Add(Me.chkUpLowC2)
        Me.TabCreditor.Controls.Add(Me.Label577)
        Me.TabCreditor.Controls.Add(Me.cmdAddNewCreditor1)
        Me.TabCreditor.Controls.Add(Me.cmdAddNewCreditor2)
        Me.TabCreditor.Controls.Add(Me.cmdLockUnlockCreditor1)
        Me.TabCreditor.Controls.Add(Me.cmdLockUnlockCreditor2)
        Me.TabCreditor.Controls.Add(Me.cmdRemoveCreditor1)
        Me.TabCreditor.Controls.Add(Me.cmdRemoveCreditor2)
        Me.TabCreditor.Controls.Add(Me.LinkLabel5)
        Me.TabCreditor.Controls.Add(Me.LinkLabel6)
        Me.TabCreditor.Controls.Add(Me.GroupBox3)
        Me.TabCreditor.Controls.Add(Me.GroupBox4)
        Me.TabCreditor.Name = "TabCreditor"
        Me.TabCreditor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCreditor.TabIndex = 3
        Me.TabCreditor.Text = "Creditors"
        Me.TabCreditor.UseVisualStyleBackColor = True
        '
        'txtC_PrimaryLastName1
        '
        Me.txtC_PrimaryLastName1.Location = New System.Drawing.Point(176, 6)
        Me.txtC_PrimaryLastName1.Name = "txtC_PrimaryLastName1"
        Me.txtC_PrimaryLastName1.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryLastName1.TabIndex = 0
        '
        'txtC_PrimaryFirstName1
        '
        Me.txtC_PrimaryFirstName1.Location = New System.Drawing.Point(340, 6)
        Me.txtC_PrimaryFirstName1.Name = "txtC_PrimaryFirstName1"
        Me.txtC_PrimaryFirstName1.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryFirstName1.TabIndex = 1
        '
        'txtC_PrimaryLastName2
        '
        Me.txtC_PrimaryLastName2.Location = New System.Drawing.Point(504, 6)
        Me.txtC_PrimaryLastName2.Name = "txtC_PrimaryLastName2"
        Me.txtC_PrimaryLastName2.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryLastName2.TabIndex = 2
        '
        'txtC_PrimaryFirstName2
        '
        Me.txtC_PrimaryFirstName2.Location = New System.Drawing.Point(668, 6)
        Me.txtC_PrimaryFirstName2.Name = "txtC_PrimaryFirstName2"
        Me.txtC_PrimaryFirstName2.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryFirstName2.TabIndex = 3
        '
        'Label386
        '
        Me.Label386.Location = New System.Drawing.Point(6, 9)
        Me.Label386.Name = "Label386"
        Me.Label386.Size = New System.Drawing.Size(168, 18)
        Me.Label386.TabIndex = 4
        Me.Label386.Text = "Primary name (last, first)"
        '
        'txtC_PrimaryCity1
        '
        Me.txtC_PrimaryCity1.Location = New System.Drawing.Point(128, 30)
        Me.txtC_PrimaryCity1.Name = "txtC_PrimaryCity1"
        Me.txtC_PrimaryCity1.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryCity1.TabIndex = 5
        '
        'txtC_PrimaryState1
        '
        Me.txtC_PrimaryState1.Location = New System.Drawing.Point(227, 30)
        Me.txtC_PrimaryState1.Name = "txtC_PrimaryState1"
        Me.txtC_PrimaryState1.Size = New System.Drawing.Size(76, 20)
        Me.txtC_PrimaryState1.TabIndex = 6
        '
        'txtC_PrimaryZip1
        '
        Me.txtC_PrimaryZip1.Location = New System.Drawing.Point(307, 30)
        Me.txtC_PrimaryZip1.Name = "txtC_PrimaryZip1"
        Me.txtC_PrimaryZip1.Size = New System.Drawing.Size(76, 20)
        Me.txtC_PrimaryZip1.TabIndex = 7
        '
        'txtC_PrimaryCity2
        '
        Me.txtC_PrimaryCity2.Location = New System.Drawing.Point(387, 30)
        Me.txtC_PrimaryCity2.Name = "txtC_PrimaryCity2"
        Me.txtC_PrimaryCity2.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryCity2.TabIndex = 8
        '
        'txtC_PrimaryState2
        '
        Me.txtC_PrimaryState2.Location = New System.Drawing.Point(486, 30)
        Me.txtC_PrimaryState2.Name = "txtC_PrimaryState2"
        Me.txtC_PrimaryState2.Size = New System.Drawing.Size(76, 20)
        Me.txtC_PrimaryState2.TabIndex = 9
        '
        'txtC_PrimaryZip2
        '
        Me.txtC_PrimaryZip2.Location = New System.Drawing.Point(566, 30)
        Me.txtC_PrimaryZip2.Name = "txtC_PrimaryZip2"
        Me.txtC_PrimaryZip2.Size = New System.Drawing.Size(76, 20)
        Me.txtC_PrimaryZip2.TabIndex = 10
        '
        'txtC_PrimarySSN1
        '
        Me.txtC_PrimarySSN1.Location = New System.Drawing.Point(718, 30)
        Me.txtC_PrimarySSN1.Name = "txtC_PrimarySSN1"
        Me.txtC_PrimarySSN1.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimarySSN1.TabIndex = 11
        '
        'txtC_PrimaryDOB1
        '
        Me.txtC_PrimaryDOB1.Location = New System.Drawing.Point(817, 30)
        Me.txtC_PrimaryDOB1.Name = "txtC_PrimaryDOB1"
        Me.txtC_PrimaryDOB1.Size = New System.Drawing.Size(76, 20)
        Me.txtC_PrimaryDOB1.TabIndex = 12
        '
        'txtC_PrimarySSN2
        '
        Me.txtC_PrimarySSN2.Location = New System.Drawing.Point(897, 30)
        Me.txtC_PrimarySSN2.Name = "txtC_PrimarySSN2"
        Me.txtC_PrimarySSN2.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimarySSN2.TabIndex = 13
        '
        'txtC_PrimaryDOB2
        '
        Me.txtC_PrimaryDOB2.Location = New System.Drawing.Point(996, 30)
        Me.txtC_PrimaryDOB2.Name = "txtC_PrimaryDOB2"
        Me.txtC_PrimaryDOB2.Size = New System.Drawing.Size(76, 20)
        Me.txtC_PrimaryDOB2.TabIndex = 14
        '
        'Label395
        '
        Me.Label395.Location = New System.Drawing.Point(6, 33)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(120, 18)
        Me.Label395.TabIndex = 15
        Me.Label395.Text = "City, state, zip"
        '
        'Label396
        '
        Me.Label396.Location = New System.Drawing.Point(652, 33)
        Me.Label396.Name = "Label396"
        Me.Label396.Size = New System.Drawing.Size(64, 18)
        Me.Label396.TabIndex = 16
        Me.Label396.Text = "SSN, DOB"
        '
        'txtPrincipalPerC1
        '
        Me.txtPrincipalPerC1.Location = New System.Drawing.Point(176, 54)
        Me.txtPrincipalPerC1.Name = "txtPrincipalPerC1"
        Me.txtPrincipalPerC1.Size = New System.Drawing.Size(95, 20)
        Me.txtPrincipalPerC1.TabIndex = 17
        '
        'txtCostsPerC1
        '
        Me.txtCostsPerC1.Location = New System.Drawing.Point(275, 54)
        Me.txtCostsPerC1.Name = "txtCostsPerC1"
        Me.txtCostsPerC1.Size = New System.Drawing.Size(95, 20)
        Me.txtCostsPerC1.TabIndex = 18
        '
        'txtOJCFeesPerC1
        '
        Me.txtOJCFeesPerC1.Location = New System.Drawing.Point(374, 54)
        Me.txtOJCFeesPerC1.Name = "txtOJCFeesPerC1"
        Me.txtOJCFeesPerC1.Size = New System.Drawing.Size(95, 20)
        Me.txtOJCFeesPerC1.TabIndex = 19
        '
        'txtPrincipalPerC2
        '
        Me.txtPrincipalPerC2.Location = New System.Drawing.Point(473, 54)
        Me.txtPrincipalPerC2.Name = "txtPrincipalPerC2"
        Me.txtPrincipalPerC2.Size = New System.Drawing.Size(95, 20)
        Me.txtPrincipalPerC2.TabIndex = 20
        '
        'txtCostsPerC2
        '
        Me.txtCostsPerC2.Location = New System.Drawing.Point(572, 54)
        Me.txtCostsPerC2.Name = "txtCostsPerC2"
        Me.txtCostsPerC2.Size = New System.Drawing.Size(95, 20)
        Me.txtCostsPerC2.TabIndex = 21
        '
        'txtOJCFeesPerC2
        '
        Me.txtOJCFeesPerC2.Location = New System.Drawing.Point(671, 54)
        Me.txtOJCFeesPerC2.Name = "txtOJCFeesPerC2"
        Me.txtOJCFeesPerC2.Size = New System.Drawing.Size(95, 20)
        Me.txtOJCFeesPerC2.TabIndex = 22
        '
        'txtJudgmentCreditor1ID
        '
        Me.txtJudgmentCreditor1ID.Location = New System.Drawing.Point(933, 54)
        Me.txtJudgmentCreditor1ID.Name = "txtJudgmentCreditor1ID"
        Me.txtJudgmentCreditor1ID.Size = New System.Drawing.Size(95, 20)
        Me.txtJudgmentCreditor1ID.TabIndex = 23
        '
        'txtJudgmentCreditor2ID
        '
        Me.txtJudgmentCreditor2ID.Location = New System.Drawing.Point(1032, 54)
        Me.txtJudgmentCreditor2ID.Name = "txtJudgmentCreditor2ID"
        Me.txtJudgmentCreditor2ID.Size = New System.Drawing.Size(95, 20)
        Me.txtJudgmentCreditor2ID.TabIndex = 24
        '
        'Label397
        '
        Me.Label397.Location = New System.Drawing.Point(6, 57)
        Me.Label397.Name = "Label397"
        Me.Label397.Size = New System.Drawing.Size(168, 18)
        Me.Label397.TabIndex = 25
        Me.Label397.Text = "Principal, costs, OJC %"
        '
        'Label398
        '
        Me.Label398.Location = New System.Drawing.Point(776, 57)
        Me.Label398.Name = "Label398"
        Me.Label398.Size = New System.Drawing.Size(155, 18)
        Me.Label398.TabIndex = 26
        Me.Label398.Text = "Judgment creditor IDs"
        '
        'cboActiveCreditor1
        '
        Me.cboActiveCreditor1.Enabled = False
        Me.cboActiveCreditor1.Location = New System.Drawing.Point(121, 78)
        Me.cboActiveCreditor1.Name = "cboActiveCreditor1"
        Me.cboActiveCreditor1.Size = New System.Drawing.Size(150, 20)
        Me.cboActiveCreditor1.TabIndex = 27
        '
        'cboActiveCreditor2
        '
        Me.cboActiveCreditor2.Enabled = False
        Me.cboActiveCreditor2.Location = New System.Drawing.Point(275, 78)
        Me.cboActiveCreditor2.Name = "cboActiveCreditor2"
        Me.cboActiveCreditor2.Size = New System.Drawing.Size(150, 20)
        Me.cboActiveCreditor2.TabIndex = 28
        '
        'cboInActiveCreditor1
        '
        Me.cboInActiveCreditor1.Enabled = False
        Me.cboInActiveCreditor1.Location = New System.Drawing.Point(571, 78)
        Me.cboInActiveCreditor1.Name = "cboInActiveCreditor1"
        Me.cboInActiveCreditor1.Size = New System.Drawing.Size(150, 20)
        Me.cboInActiveCreditor1.TabIndex = 29
        '
        'cboInActiveCreditor2
        '
        Me.cboInActiveCreditor2.Enabled = False
        Me.cboInActiveCreditor2.Location = New System.Drawing.Point(725, 78)
        Me.cboInActiveCreditor2.Name = "cboInActiveCreditor2"
        Me.cboInActiveCreditor2.Size = New System.Drawing.Size(150, 20)
        Me.cboInActiveCreditor2.TabIndex = 30
        '
        'Label399
        '
        Me.Label399.Location = New System.Drawing.Point(6, 81)
        Me.Label399.Name = "Label399"
        Me.Label399.Size = New System.Drawing.Size(113, 18)
        Me.Label399.TabIndex = 31
        Me.Label399.Text = "Active Creditor"
        '
        'Label400
        '
        Me.Label400.Location = New System.Drawing.Point(435, 81)
        Me.Label400.Name = "Label400"
        Me.Label400.Size = New System.Drawing.Size(134, 18)
        Me.Label400.TabIndex = 32
        Me.Label400.Text = "In Active Creditor"
        '
        'txtC_CreditorsIDName1
        '
        Me.txtC_CreditorsIDName1.Location = New System.Drawing.Point(135, 102)
        Me.txtC_CreditorsIDName1.Name = "txtC_CreditorsIDName1"
        Me.txtC_CreditorsIDName1.Size = New System.Drawing.Size(160, 20)
        Me.txtC_CreditorsIDName1.TabIndex = 33
        '
        'txtC_CreditorsIDName2
        '
        Me.txtC_CreditorsIDName2.Location = New System.Drawing.Point(299, 102)
        Me.txtC_CreditorsIDName2.Name = "txtC_CreditorsIDName2"
        Me.txtC_CreditorsIDName2.Size = New System.Drawing.Size(160, 20)
        Me.txtC_CreditorsIDName2.TabIndex = 34
        '
        'Label401
        '
        Me.Label401.Location = New System.Drawing.Point(6, 105)
        Me.Label401.Name = "Label401"
        Me.Label401.Size = New System.Drawing.Size(127, 18)
        Me.Label401.TabIndex = 35
        Me.Label401.Text = "Creditors ID Name"
        '
        'txtC_PrimaryAddress11
        '
        Me.txtC_PrimaryAddress11.Location = New System.Drawing.Point(121, 126)
        Me.txtC_PrimaryAddress11.Name = "txtC_PrimaryAddress11"
        Me.txtC_PrimaryAddress11.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryAddress11.TabIndex = 36
        '
        'txtC_PrimaryAddress12
        '
        Me.txtC_PrimaryAddress12.Location = New System.Drawing.Point(285, 126)
        Me.txtC_PrimaryAddress12.Name = "txtC_PrimaryAddress12"
        Me.txtC_PrimaryAddress12.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryAddress12.TabIndex = 37
        '
        'txtC_PrimaryAddress21
        '
        Me.txtC_PrimaryAddress21.Location = New System.Drawing.Point(449, 126)
        Me.txtC_PrimaryAddress21.Name = "txtC_PrimaryAddress21"
        Me.txtC_PrimaryAddress21.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryAddress21.TabIndex = 38
        '
        'txtC_PrimaryAddress22
        '
        Me.txtC_PrimaryAddress22.Location = New System.Drawing.Point(613, 126)
        Me.txtC_PrimaryAddress22.Name = "txtC_PrimaryAddress22"
        Me.txtC_PrimaryAddress22.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryAddress22.TabIndex = 39
        '
        'txtC_PrimaryEmail1
        '
        Me.txtC_PrimaryEmail1.Location = New System.Drawing.Point(884, 126)
        Me.txtC_PrimaryEmail1.Name = "txtC_PrimaryEmail1"
        Me.txtC_PrimaryEmail1.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryEmail1.TabIndex = 40
        '
        'txtC_PrimaryEmail2
        '
        Me.txtC_PrimaryEmail2.Location = New System.Drawing.Point(1048, 126)
        Me.txtC_PrimaryEmail2.Name = "txtC_PrimaryEmail2"
        Me.txtC_PrimaryEmail2.Size = New System.Drawing.Size(160, 20)
        Me.txtC_PrimaryEmail2.TabIndex = 41
        '
        'Label402
        '
        Me.Label402.Location = New System.Drawing.Point(6, 129)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(113, 18)
        Me.Label402.TabIndex = 42
        Me.Label402.Text = "Primary Address"
        '
        'Label403
        '
        Me.Label403.Location = New System.Drawing.Point(783, 129)
        Me.Label403.Name = "Label403"
        Me.Label403.Size = New System.Drawing.Size(99, 18)
        Me.Label403.TabIndex = 43
        Me.Label403.Text = "Primary Email"
        '
        'txtC_PrimaryMailname11
        '
        Me.txtC_PrimaryMailname11.Location = New System.Drawing.Point(128, 150)
        Me.txtC_PrimaryMailname11.Name = "txtC_PrimaryMailname11"
        Me.txtC_PrimaryMailname11.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryMailname11.TabIndex = 44
        '
        'txtC_PrimaryMailname12
        '
        Me.txtC_PrimaryMailname12.Location = New System.Drawing.Point(227, 150)
        Me.txtC_PrimaryMailname12.Name = "txtC_PrimaryMailname12"
        Me.txtC_PrimaryMailname12.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryMailname12.TabIndex = 45
        '
        'txtC_PrimaryMailname21
        '
        Me.txtC_PrimaryMailname21.Location = New System.Drawing.Point(326, 150)
        Me.txtC_PrimaryMailname21.Name = "txtC_PrimaryMailname21"
        Me.txtC_PrimaryMailname21.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryMailname21.TabIndex = 46
        '
        'txtC_PrimaryMailname22
        '
        Me.txtC_PrimaryMailname22.Location = New System.Drawing.Point(425, 150)
        Me.txtC_PrimaryMailname22.Name = "txtC_PrimaryMailname22"
        Me.txtC_PrimaryMailname22.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryMailname22.TabIndex = 47
        '
        'txtC_PrimaryPhone11
        '
        Me.txtC_PrimaryPhone11.Location = New System.Drawing.Point(631, 150)
        Me.txtC_PrimaryPhone11.Name = "txtC_PrimaryPhone11"
        Me.txtC_PrimaryPhone11.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryPhone11.TabIndex = 48
        '
        'txtC_PrimaryPhone12
        '
        Me.txtC_PrimaryPhone12.Location = New System.Drawing.Point(730, 150)
        Me.txtC_PrimaryPhone12.Name = "txtC_PrimaryPhone12"
        Me.txtC_PrimaryPhone12.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryPhone12.TabIndex = 49
        '
        'txtC_PrimaryPhone21
        '
        Me.txtC_PrimaryPhone21.Location = New System.Drawing.Point(829, 150)
        Me.txtC_PrimaryPhone21.Name = "txtC_PrimaryPhone21"
        Me.txtC_PrimaryPhone21.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryPhone21.TabIndex = 50
        '
        'txtC_PrimaryPhone22
        '
        Me.txtC_PrimaryPhone22.Location = New System.Drawing.Point(928, 150)
        Me.txtC_PrimaryPhone22.Name = "txtC_PrimaryPhone22"
        Me.txtC_PrimaryPhone22.Size = New System.Drawing.Size(95, 20)
        Me.txtC_PrimaryPhone22.TabIndex = 51
        '
        'Label404
        '
        Me.Label404.Location = New System.Drawing.Point(6, 153)
        Me.Label404.Name = "Label404"
        Me.Label404.Size = New System.Drawing.Size(120, 18)
        Me.Label404.TabIndex = 52
        Me.Label404.Text = "Primary Mailname"
        '
        'Label405
        '
        Me.Label405.Location = New System.Drawing.Point(530, 153)
        Me.Label405.Name = "Label405"
        Me.Label405.Size = New System.Drawing.Size(99, 18)
        Me.Label405.TabIndex = 53
        Me.Label405.Text = "Primary Phone"
        '
        'txtCreditorID1
        '
        Me.txtCreditorID1.Location = New System.Drawing.Point(93, 174)
        Me.txtCreditorID1.Name = "txtCreditorID1"
        Me.txtCreditorID1.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorID1.TabIndex = 54
        '
        'txtCreditorID2
        '
        Me.txtCreditorID2.Location = New System.Drawing.Point(192, 174)
        Me.txtCreditorID2.Name = "txtCreditorID2"
        Me.txtCreditorID2.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorID2.TabIndex = 55
        '
        'txtCreditorOther1
        '
        Me.txtCreditorOther1.Location = New System.Drawing.Point(405, 174)
        Me.txtCreditorOther1.Name = "txtCreditorOther1"
        Me.txtCreditorOther1.Size = New System.Drawing.Size(160, 20)
        Me.txtCreditorOther1.TabIndex = 56
        '
        'txtCreditorOther2
        '
        Me.txtCreditorOther2.Location = New System.Drawing.Point(569, 174)
        Me.txtCreditorOther2.Name = "txtCreditorOther2"
        Me.txtCreditorOther2.Size = New System.Drawing.Size(160, 20)
        Me.txtCreditorOther2.TabIndex = 57
        '
        'txtCreditorsIDName1
        '
        Me.txtCreditorsIDName1.Location = New System.Drawing.Point(868, 174)
        Me.txtCreditorsIDName1.Name = "txtCreditorsIDName1"
        Me.txtCreditorsIDName1.Size = New System.Drawing.Size(160, 20)
        Me.txtCreditorsIDName1.TabIndex = 58
        '
        'txtCreditorsIDName2
        '
        Me.txtCreditorsIDName2.Location = New System.Drawing.Point(1032, 174)
        Me.txtCreditorsIDName2.Name = "txtCreditorsIDName2"
        Me.txtCreditorsIDName2.Size = New System.Drawing.Size(160, 20)
        Me.txtCreditorsIDName2.TabIndex = 59
        '
        'Label406
        '
        Me.Label406.Location = New System.Drawing.Point(6, 177)
        Me.Label406.Name = "Label406"
        Me.Label406.Size = New System.Drawing.Size(85, 18)
        Me.Label406.TabIndex = 60
        Me.Label406.Text = "Creditor ID"
        '
        'Label564
        '
        Me.Label564.Location = New System.Drawing.Point(297, 177)
        Me.Label564.Name = "Label564"
        Me.Label564.Size = New System.Drawing.Size(106, 18)
        Me.Label564.TabIndex = 61
        Me.Label564.Text = "Creditor Other"
        '
        'Label576
        '
        Me.Label576.Location = New System.Drawing.Point(739, 177)
        Me.Label576.Name = "Label576"
        Me.Label576.Size = New System.Drawing.Size(127, 18)
        Me.Label576.TabIndex = 62
        Me.Label576.Text = "Creditors ID Name"
        '
        'txtMaxPayC1
        '
        Me.txtMaxPayC1.Location = New System.Drawing.Point(79, 198)
        Me.txtMaxPayC1.Name = "txtMaxPayC1"
        Me.txtMaxPayC1.Size = New System.Drawing.Size(95, 20)
        Me.txtMaxPayC1.TabIndex = 63
        '
        'txtMaxPayC2
        '
        Me.txtMaxPayC2.Location = New System.Drawing.Point(178, 198)
        Me.txtMaxPayC2.Name = "txtMaxPayC2"
        Me.txtMaxPayC2.Size = New System.Drawing.Size(95, 20)
        Me.txtMaxPayC2.TabIndex = 64
        '
        'chkActiveCreditor1
        '
        Me.chkActiveCreditor1.Location = New System.Drawing.Point(283, 198)
        Me.chkActiveCreditor1.Name = "chkActiveCreditor1"
        Me.chkActiveCreditor1.Size = New System.Drawing.Size(149, 20)
        Me.chkActiveCreditor1.TabIndex = 65
        Me.chkActiveCreditor1.Text = "Active Creditor 1"
        Me.chkActiveCreditor1.UseVisualStyleBackColor = True
        '
        'chkActiveCreditor2
        '
        Me.chkActiveCreditor2.Location = New System.Drawing.Point(442, 198)
        Me.chkActiveCreditor2.Name = "chkActiveCreditor2"
        Me.chkActiveCreditor2.Size = New System.Drawing.Size(149, 20)
        Me.chkActiveCreditor2.TabIndex = 66
        Me.chkActiveCreditor2.Text = "Active Creditor 2"
        Me.chkActiveCreditor2.UseVisualStyleBackColor = True
        '
        'chkCreditorMarked1
        '
        Me.chkCreditorMarked1.Location = New System.Drawing.Point(601, 198)
        Me.chkCreditorMarked1.Name = "chkCreditorMarked1"
        Me.chkCreditorMarked1.Size = New System.Drawing.Size(149, 20)
        Me.chkCreditorMarked1.TabIndex = 67
        Me.chkCreditorMarked1.Text = "Creditor Marked 1"
        Me.chkCreditorMarked1.UseVisualStyleBackColor = True
        '
        'chkCreditorMarked2
        '
        Me.chkCreditorMarked2.Location = New System.Drawing.Point(760, 198)
        Me.chkCreditorMarked2.Name = "chkCreditorMarked2"
        Me.chkCreditorMarked2.Size = New System.Drawing.Size(149, 20)
        Me.chkCreditorMarked2.TabIndex = 68
        Me.chkCreditorMarked2.Text = "Creditor Marked 2"
        Me.chkCreditorMarked2.UseVisualStyleBackColor = True
        '
        'chkUpLowC1
        '
        Me.chkUpLowC1.Location = New System.Drawing.Point(919, 198)
        Me.chkUpLowC1.Name = "chkUpLowC1"
        Me.chkUpLowC1.Size = New System.Drawing.Size(100, 20)
        Me.chkUpLowC1.TabIndex = 69
        Me.chkUpLowC1.Text = "Up Low C 1"
        Me.chkUpLowC1.UseVisualStyleBackColor = True
        '
        'chkUpLowC2
        '
        Me.chkUpLowC2.Location = New System.Drawing.Point(1029, 198)
        Me.chkUpLowC2.Name = "chkUpLowC2"
        Me.chkUpLowC2.Size = New System.Drawing.Size(100, 20)
        Me.chkUpLowC2.TabIndex = 70
        Me.chkUpLowC2.Text = "Up Low C 2"
        Me.chkUpLowC2.UseVisualStyleBackColor = True
        '
        'Label577
        '
        Me.Label577.Location = New System.Drawing.Point(6, 201)
        Me.Label577.Name = "Label577"
        Me.Label577.Size = New System.Drawing.Size(71, 18)
        Me.Label577.TabIndex = 71
        Me.Label577.Text = "Max Pay C"
        '
        'cmdAddNewCreditor1
        '
        Me.cmdAddNewCreditor1.Enabled = False
        Me.cmdAddNewCreditor1.Location = New System.Drawing.Point(6, 221)
        Me.cmdAddNewCreditor1.Name = "cmdAddNewCreditor1"
        Me.cmdAddNewCreditor1.Size = New System.Drawing.Size(148, 23)
        Me.cmdAddNewCreditor1.TabIndex = 72
        Me.cmdAddNewCreditor1.Text = "Add New Creditor 1"
        Me.cmdAddNewCreditor1.UseVisualStyleBackColor = True
        '
        'cmdAddNewCreditor2
        '
        Me.cmdAddNewCreditor2.Enabled = False
        Me.cmdAddNewCreditor2.Location = New System.Drawing.Point(164, 221)
        Me.cmdAddNewCreditor2.Name = "cmdAddNewCreditor2"
        Me.cmdAddNewCreditor2.Size = New System.Drawing.Size(148, 23)
        Me.cmdAddNewCreditor2.TabIndex = 73
        Me.cmdAddNewCreditor2.Text = "Add New Creditor 2"
        Me.cmdAddNewCreditor2.UseVisualStyleBackColor = True
        '
        'cmdLockUnlockCreditor1
        '
        Me.cmdLockUnlockCreditor1.Location = New System.Drawing.Point(322, 221)
        Me.cmdLockUnlockCreditor1.Name = "cmdLockUnlockCreditor1"
        Me.cmdLockUnlockCreditor1.Size = New System.Drawing.Size(176, 23)
        Me.cmdLockUnlockCreditor1.TabIndex = 74
        Me.cmdLockUnlockCreditor1.Text = "Lock Unlock Creditor 1"
        Me.cmdLockUnlockCreditor1.UseVisualStyleBackColor = True
        '
        'cmdLockUnlockCreditor2
        '
        Me.cmdLockUnlockCreditor2.Location = New System.Drawing.Point(508, 221)
        Me.cmdLockUnlockCreditor2.Name = "cmdLockUnlockCreditor2"
        Me.cmdLockUnlockCreditor2.Size = New System.Drawing.Size(176, 23)
        Me.cmdLockUnlockCreditor2.TabIndex = 75
        Me.cmdLockUnlockCreditor2.Text = "Lock Unlock Creditor 2"
        Me.cmdLockUnlockCreditor2.UseVisualStyleBackColor = True
        '
        'cmdRemoveCreditor1
        '
        Me.cmdRemoveCreditor1.Enabled = False
        Me.cmdRemoveCreditor1.Location = New System.Drawing.Point(694, 221)
        Me.cmdRemoveCreditor1.Name = "cmdRemoveCreditor1"
        Me.cmdRemoveCreditor1.Size = New System.Drawing.Size(141, 23)
        Me.cmdRemoveCreditor1.TabIndex = 76
        Me.cmdRemoveCreditor1.Text = "Remove Creditor 1"
        Me.cmdRemoveCreditor1.UseVisualStyleBackColor = True
        '
        'cmdRemoveCreditor2
        '
        Me.cmdRemoveCreditor2.Enabled = False
        Me.cmdRemoveCreditor2.Location = New System.Drawing.Point(845, 221)
        Me.cmdRemoveCreditor2.Name = "cmdRemoveCreditor2"
        Me.cmdRemoveCreditor2.Size = New System.Drawing.Size(141, 23)
        Me.cmdRemoveCreditor2.TabIndex = 77
        Me.cmdRemoveCreditor2.Text = "Remove Creditor 2"
        Me.cmdRemoveCreditor2.UseVisualStyleBackColor = True
        '
        'LinkLabel5
        '
        Me.LinkLabel5.Location = New System.Drawing.Point(996, 222)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(94, 20)
        Me.LinkLabel5.TabIndex = 78
        Me.LinkLabel5.Text = "Link Label 5"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.Location = New System.Drawing.Point(1100, 222)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(94, 20)
        Me.LinkLabel6.TabIndex = 79
        Me.LinkLabel6.Text = "Link Label 6"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoAnnualUpdates1)
        Me.GroupBox3.Controls.Add(Me.rdoBiAnnualUpdates1)
        Me.GroupBox3.Controls.Add(Me.rdoMonthlyUpdates1)
        Me.GroupBox3.Controls.Add(Me.rdoNoUpdates1)
        Me.GroupBox3.Controls.Add(Me.rdoQuarterlyUpdates1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 250)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(498, 78)
        Me.GroupBox3.TabIndex = 80
        Me.GroupBox3.Text = "Creditor 1 Report Updates"
        '
        'rdoAnnualUpdates1
        '
        Me.rdoAnnualUpdates1.Location = New System.Drawing.Point(6, 20)
        Me.rdoAnnualUpdates1.Name = "rdoAnnualUpdates1"
        Me.rdoAnnualUpdates1.Size = New System.Drawing.Size(142, 20)
        Me.rdoAnnualUpdates1.TabIndex = 0
        Me.rdoAnnualUpdates1.Text = "Annual Updates 1"
        Me.rdoAnnualUpdates1.UseVisualStyleBackColor = True
        '
        'rdoBiAnnualUpdates1
        '
        Me.rdoBiAnnualUpdates1.Location = New System.Drawing.Point(158, 20)
        Me.rdoBiAnnualUpdates1.Name = "rdoBiAnnualUpdates1"
        Me.rdoBiAnnualUpdates1.Size = New System.Drawing.Size(163, 20)
        Me.rdoBiAnnualUpdates1.TabIndex = 1
        Me.rdoBiAnnualUpdates1.Text = "Bi Annual Updates 1"
        Me.rdoBiAnnualUpdates1.UseVisualStyleBackColor = True
        '
        'rdoMonthlyUpdates1
        '
        Me.rdoMonthlyUpdates1.Location = New System.Drawing.Point(331, 20)
        Me.rdoMonthlyUpdates1.Name = "rdoMonthlyUpdates1"
        Me.rdoMonthlyUpdates1.Size = New System.Drawing.Size(149, 20)
        Me.rdoMonthlyUpdates1.TabIndex = 2
        Me.rdoMonthlyUpdates1.Text = "Monthly Updates 1"
        Me.rdoMonthlyUpdates1.UseVisualStyleBackColor = True
        '
        'rdoNoUpdates1
        '
        Me.rdoNoUpdates1.Location = New System.Drawing.Point(6, 44)
        Me.rdoNoUpdates1.Name = "rdoNoUpdates1"
        Me.rdoNoUpdates1.Size = New System.Drawing.Size(114, 20)
        Me.rdoNoUpdates1.TabIndex = 3
        Me.rdoNoUpdates1.Text = "No Updates 1"
        Me.rdoNoUpdates1.UseVisualStyleBackColor = True
        '
        'rdoQuarterlyUpdates1
        '
        Me.rdoQuarterlyUpdates1.Location = New System.Drawing.Point(130, 44)
        Me.rdoQuarterlyUpdates1.Name = "rdoQuarterlyUpdates1"
        Me.rdoQuarterlyUpdates1.Size = New System.Drawing.Size(163, 20)
        Me.rdoQuarterlyUpdates1.TabIndex = 4
        Me.rdoQuarterlyUpdates1.Text = "Quarterly Updates 1"
        Me.rdoQuarterlyUpdates1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdoAnnualUpdates2)
        Me.GroupBox4.Controls.Add(Me.rdoBiAnnualUpdates2)
        Me.GroupBox4.Controls.Add(Me.rdoMonthlyUpdates2)
        Me.GroupBox4.Controls.Add(Me.rdoNoUpdates2)
        Me.GroupBox4.Controls.Add(Me.rdoQuarterlyUpdates2)
        Me.GroupBox4.Location = New System.Drawing.Point(516, 250)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(498, 78)
        Me.GroupBox4.TabIndex = 81
        Me.GroupBox4.Text = "Creditor 2 Report Updates"
        '
        'rdoAnnualUpdates2
        '
        Me.rdoAnnualUpdates2.Location = New System.Drawing.Point(6, 20)
        Me.rdoAnnualUpdates2.Name = "rdoAnnualUpdates2"
        Me.rdoAnnualUpdates2.Size = New System.Drawing.Size(142, 20)
        Me.rdoAnnualUpdates2.TabIndex = 0
        Me.rdoAnnualUpdates2.Text = "Annual Updates 2"
        Me.rdoAnnualUpdates2.UseVisualStyleBackColor = True
        '
        'rdoBiAnnualUpdates2
        '
        Me.rdoBiAnnualUpdates2.Location = New System.Drawing.Point(158, 20)
        Me.rdoBiAnnualUpdates2.Name = "rdoBiAnnualUpdates2"
        Me.rdoBiAnnualUpdates2.Size = New System.Drawing.Size(163, 20)
        Me.rdoBiAnnualUpdates2.TabIndex = 1
        Me.rdoBiAnnualUpdates2.Text = "Bi Annual Updates 2"
        Me.rdoBiAnnualUpdates2.UseVisualStyleBackColor = True
        '
        'rdoMonthlyUpdates2
        '
        Me.rdoMonthlyUpdates2.Location = New System.Drawing.Point(331, 20)
        Me.rdoMonthlyUpdates2.Name = "rdoMonthlyUpdates2"
        Me.rdoMonthlyUpdates2.Size = New System.Drawing.Size(149, 20)
        Me.rdoMonthlyUpdates2.TabIndex = 2
        Me.rdoMonthlyUpdates2.Text = "Monthly Updates 2"
        Me.rdoMonthlyUpdates2.UseVisualStyleBackColor = True
        '
        'rdoNoUpdates2
        '
        Me.rdoNoUpdates2.Location = New System.Drawing.Point(6, 44)
        Me.rdoNoUpdates2.Name = "rdoNoUpdates2"
        Me.rdoNoUpdates2.Size = New System.Drawing.Size(114, 20)
        Me.rdoNoUpdates2.TabIndex = 3
        Me.rdoNoUpdates2.Text = "No Updates 2"
        Me.rdoNoUpdates2.UseVisualStyleBackColor = True
        '
        'rdoQuarterlyUpdates2
        '
        Me.rdoQuarterlyUpdates2.Location = New System.Drawing.Point(130, 44)
        Me.rdoQuarterlyUpdates2.Name = "rdoQuarterlyUpdates2"
        Me.rdoQuarterlyUpdates2.Size = New System.Drawing.Size(163, 20)
        Me.rdoQuarterlyUpdates2.TabIndex = 4
        Me.rdoQuarterlyUpdates2.Text = "Quarterly Updates 2"
        Me.rdoQuarterlyUpdates2.UseVisualStyleBackColor = True
        '
        'TabDebtorList
        '
        Me.TabDebtorList.AutoScroll = True
        Me.TabDebtorList.Controls.Add(Me.cboActiveDebtor)
        Me.TabDebtorList.Controls.Add(Me.cboInActiveDebtor)
        Me.TabDebtorList.Controls.Add(Me.lstDebtorList)
        Me.TabDebtorList.Controls.Add(Me.Line4)
        Me.TabDebtorList.Controls.Add(Me.Line6)
        Me.TabDebtorList.Controls.Add(Me.Label590)
        Me.TabDebtorList.Controls.Add(Me.Label592)
        Me.TabDebtorList.Controls.Add(Me.Label594)
        Me.TabDebtorList.Controls.Add(Me.Panel1)
        Me.TabDebtorList.Controls.Add(Me.tbcControl3)
        Me.TabDebtorList.Controls.Add(Me.tbcControl4)
        Me.TabDebtorList.Name = "TabDebtorList"
        Me.TabDebtorList.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDebtorList.TabIndex = 4
        Me.TabDebtorList.Text = "Debtor List"
        Me.TabDebtorList.UseVisualStyleBackColor = True
        '
        'cboActiveDebtor
        '
        Me.cboActiveDebtor.Enabled = False
        Me.cboActiveDebtor.Location = New System.Drawing.Point(107, 6)
        Me.cboActiveDebtor.Name = "cboActiveDebtor"
        Me.cboActiveDebtor.Size = New System.Drawing.Size(150, 20)
        Me.cboActiveDebtor.TabIndex = 0
        '
        'cboInActiveDebtor
        '
        Me.cboInActiveDebtor.Enabled = False
        Me.cboInActiveDebtor.Location = New System.Drawing.Point(389, 6)
        Me.cboInActiveDebtor.Name = "cboInActiveDebtor"
        Me.cboInActiveDebtor.Size = New System.Drawing.Size(150, 20)
        Me.cboInActiveDebtor.TabIndex = 1
        '
        'lstDebtorList
        '
        Me.lstDebtorList.Location = New System.Drawing.Point(636, 6)
        Me.lstDebtorList.Name = "lstDebtorList"
        Me.lstDebtorList.Size = New System.Drawing.Size(260, 160)
        Me.lstDebtorList.TabIndex = 2
        '
        'Line4
        '
        Me.Line4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line4.Location = New System.Drawing.Point(906, 6)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(200, 2)
        Me.Line4.TabIndex = 3
        '
        'Line6
        '
        Me.Line6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Line6.Location = New System.Drawing.Point(976, 6)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(200, 2)
        Me.Line6.TabIndex = 4
        '
        'Label590
        '
        Me.Label590.Location = New System.Drawing.Point(6, 9)
        Me.Label590.Name = "Label590"
        Me.Label590.Size = New System.Drawing.Size(99, 18)
        Me.Label590.TabIndex = 5
        Me.Label590.Text = "Active Debtor"
        '
        'Label592
        '
        Me.Label592.Location = New System.Drawing.Point(267, 9)
        Me.Label592.Name = "Label592"
        Me.Label592.Size = New System.Drawing.Size(120, 18)
        Me.Label592.TabIndex = 6
        Me.Label592.Text = "In Active Debtor"
        '
        'Label594
        '
        Me.Label594.Location = New System.Drawing.Point(549, 9)
        Me.Label594.Name = "Label594"
        Me.Label594.Size = New System.Drawing.Size(85, 18)
        Me.Label594.TabIndex = 7
        Me.Label594.Text = "Debtor List"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label596)
        Me.Panel1.Controls.Add(Me.cmdAddNew)
        Me.Panel1.Controls.Add(Me.cmdLockUnlockDebtor)
        Me.Panel1.Controls.Add(Me.cmdRemove)
        Me.Panel1.Location = New System.Drawing.Point(6, 174)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(262, 80)
        Me.Panel1.TabIndex = 8
        '
        'Label596
        '
        Me.Label596.Location = New System.Drawing.Point(6, 4)
        Me.Label596.Name = "Label596"
        Me.Label596.Size = New System.Drawing.Size(69, 18)
        Me.Label596.TabIndex = 0
        Me.Label596.Text = "Debtors"
        '
        'cmdAddNew
        '
        Me.cmdAddNew.Enabled = False
        Me.cmdAddNew.Location = New System.Drawing.Point(6, 23)
        Me.cmdAddNew.Name = "cmdAddNew"
        Me.cmdAddNew.Size = New System.Drawing.Size(80, 23)
        Me.cmdAddNew.TabIndex = 1
        Me.cmdAddNew.Text = "Add New"
        Me.cmdAddNew.UseVisualStyleBackColor = True
        '
        'cmdLockUnlockDebtor
        '
        Me.cmdLockUnlockDebtor.Location = New System.Drawing.Point(96, 23)
        Me.cmdLockUnlockDebtor.Name = "cmdLockUnlockDebtor"
        Me.cmdLockUnlockDebtor.Size = New System.Drawing.Size(148, 23)
        Me.cmdLockUnlockDebtor.TabIndex = 2
        Me.cmdLockUnlockDebtor.Text = "Lock Unlock Debtor"
        Me.cmdLockUnlockDebtor.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(6, 47)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(80, 23)
        Me.cmdRemove.TabIndex = 3
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'tbcControl3
        '
        Me.tbcControl3.Controls.Add(Me.TabStyle)
        Me.tbcControl3.Controls.Add(Me.TabDebtorExams)
        Me.tbcControl3.Controls.Add(Me.TabSolicitationLetters)
        Me.tbcControl3.Location = New System.Drawing.Point(6, 262)
        Me.tbcControl3.Name = "tbcControl3"
        Me.tbcControl3.Size = New System.Drawing.Size(1139, 342)
        Me.tbcControl3.TabIndex = 9
        '
        'TabStyle
        '
        Me.TabStyle.AutoScroll = True
        Me.TabStyle.Controls.Add(Me.cmdJDStatementOfAccount)
        Me.TabStyle.Controls.Add(Me.cmdMonthlyStatement)
        Me.TabStyle.Controls.Add(Me.cmdMonthlyStatement1)
        Me.TabStyle.Controls.Add(Me.lstLetters)
        Me.TabStyle.Controls.Add(Me.txtCopies)
        Me.TabStyle.Controls.Add(Me.chkMarkedPrint)
        Me.TabStyle.Controls.Add(Me.Label606)
        Me.TabStyle.Controls.Add(Me.Label607)
        Me.TabStyle.Controls.Add(Me.cmdOpenLetter3)
        Me.TabStyle.Controls.Add(Me.cmdPayAsYouGo)
        Me.TabStyle.Controls.Add(Me.cmdPayAsYouGo1)
        Me.TabStyle.Controls.Add(Me.cmdPrint)
        Me.TabStyle.Controls.Add(Me.cmdStatementOfAccount)
        Me.TabStyle.Controls.Add(Me.cmdStatementOfAccount1)
        Me.TabStyle.Controls.Add(Me.lblLetterPath1)
        Me.TabStyle.Controls.Add(Me.lblPathName)
        Me.TabStyle.Controls.Add(Me.Panel3)
        Me.TabStyle.Name = "TabStyle"
        Me.TabStyle.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStyle.TabIndex = 0
        Me.TabStyle.Text = "Print Manual Forms"
        Me.TabStyle.UseVisualStyleBackColor = True
        '
        'cmdJDStatementOfAccount
        '
        Me.cmdJDStatementOfAccount.Location = New System.Drawing.Point(616, 5)
        Me.cmdJDStatementOfAccount.Name = "cmdJDStatementOfAccount"
        Me.cmdJDStatementOfAccount.Size = New System.Drawing.Size(183, 23)
        Me.cmdJDStatementOfAccount.TabIndex = 0
        Me.cmdJDStatementOfAccount.Text = "JD Statement Of Account"
        Me.cmdJDStatementOfAccount.UseVisualStyleBackColor = True
        '
        'cmdMonthlyStatement
        '
        Me.cmdMonthlyStatement.Location = New System.Drawing.Point(809, 5)
        Me.cmdMonthlyStatement.Name = "cmdMonthlyStatement"
        Me.cmdMonthlyStatement.Size = New System.Drawing.Size(141, 23)
        Me.cmdMonthlyStatement.TabIndex = 1
        Me.cmdMonthlyStatement.Text = "Monthly Statement"
        Me.cmdMonthlyStatement.UseVisualStyleBackColor = True
        '
        'cmdMonthlyStatement1
        '
        Me.cmdMonthlyStatement1.Location = New System.Drawing.Point(960, 5)
        Me.cmdMonthlyStatement1.Name = "cmdMonthlyStatement1"
        Me.cmdMonthlyStatement1.Size = New System.Drawing.Size(155, 23)
        Me.cmdMonthlyStatement1.TabIndex = 2
        Me.cmdMonthlyStatement1.Text = "Monthly Statement 1"
        Me.cmdMonthlyStatement1.UseVisualStyleBackColor = True
        '
        'lstLetters
        '
        Me.lstLetters.Location = New System.Drawing.Point(65, 6)
        Me.lstLetters.Name = "lstLetters"
        Me.lstLetters.Size = New System.Drawing.Size(260, 160)
        Me.lstLetters.TabIndex = 3
        '
        'txtCopies
        '
        Me.txtCopies.Location = New System.Drawing.Point(387, 6)
        Me.txtCopies.Name = "txtCopies"
        Me.txtCopies.Size = New System.Drawing.Size(95, 20)
        Me.txtCopies.TabIndex = 4
        '
        'chkMarkedPrint
        '
        Me.chkMarkedPrint.Location = New System.Drawing.Point(492, 6)
        Me.chkMarkedPrint.Name = "chkMarkedPrint"
        Me.chkMarkedPrint.Size = New System.Drawing.Size(114, 20)
        Me.chkMarkedPrint.TabIndex = 5
        Me.chkMarkedPrint.Text = "Marked Print"
        Me.chkMarkedPrint.UseVisualStyleBackColor = True
        '
        'Label606
        '
        Me.Label606.Location = New System.Drawing.Point(6, 9)
        Me.Label606.Name = "Label606"
        Me.Label606.Size = New System.Drawing.Size(57, 18)
        Me.Label606.TabIndex = 6
        Me.Label606.Text = "Letters"
        '
        'Label607
        '
        Me.Label607.Location = New System.Drawing.Point(335, 9)
        Me.Label607.Name = "Label607"
        Me.Label607.Size = New System.Drawing.Size(50, 18)
        Me.Label607.TabIndex = 7
        Me.Label607.Text = "Copies"
        '
        'cmdOpenLetter3
        '
        Me.cmdOpenLetter3.Location = New System.Drawing.Point(6, 169)
        Me.cmdOpenLetter3.Name = "cmdOpenLetter3"
        Me.cmdOpenLetter3.Size = New System.Drawing.Size(113, 23)
        Me.cmdOpenLetter3.TabIndex = 8
        Me.cmdOpenLetter3.Text = "Open Letter 3"
        Me.cmdOpenLetter3.UseVisualStyleBackColor = True
        '
        'cmdPayAsYouGo
        '
        Me.cmdPayAsYouGo.Location = New System.Drawing.Point(129, 169)
        Me.cmdPayAsYouGo.Name = "cmdPayAsYouGo"
        Me.cmdPayAsYouGo.Size = New System.Drawing.Size(113, 23)
        Me.cmdPayAsYouGo.TabIndex = 9
        Me.cmdPayAsYouGo.Text = "Pay As You Go"
        Me.cmdPayAsYouGo.UseVisualStyleBackColor = True
        '
        'cmdPayAsYouGo1
        '
        Me.cmdPayAsYouGo1.Location = New System.Drawing.Point(252, 169)
        Me.cmdPayAsYouGo1.Name = "cmdPayAsYouGo1"
        Me.cmdPayAsYouGo1.Size = New System.Drawing.Size(127, 23)
        Me.cmdPayAsYouGo1.TabIndex = 10
        Me.cmdPayAsYouGo1.Text = "Pay As You Go 1"
        Me.cmdPayAsYouGo1.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(389, 169)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(80, 23)
        Me.cmdPrint.TabIndex = 11
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdStatementOfAccount
        '
        Me.cmdStatementOfAccount.Location = New System.Drawing.Point(479, 169)
        Me.cmdStatementOfAccount.Name = "cmdStatementOfAccount"
        Me.cmdStatementOfAccount.Size = New System.Drawing.Size(162, 23)
        Me.cmdStatementOfAccount.TabIndex = 12
        Me.cmdStatementOfAccount.Text = "Statement Of Account"
        Me.cmdStatementOfAccount.UseVisualStyleBackColor = True
        '
        'cmdStatementOfAccount1
        '
        Me.cmdStatementOfAccount1.Location = New System.Drawing.Point(651, 169)
        Me.cmdStatementOfAccount1.Name = "cmdStatementOfAccount1"
        Me.cmdStatementOfAccount1.Size = New System.Drawing.Size(176, 23)
        Me.cmdStatementOfAccount1.TabIndex = 13
        Me.cmdStatementOfAccount1.Text = "Statement Of Account 1"
        Me.cmdStatementOfAccount1.UseVisualStyleBackColor = True
        '
        'lblLetterPath1
        '
        Me.lblLetterPath1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLetterPath1.Location = New System.Drawing.Point(837, 170)
        Me.lblLetterPath1.Name = "lblLetterPath1"
        Me.lblLetterPath1.Size = New System.Drawing.Size(101, 20)
        Me.lblLetterPath1.TabIndex = 14
        '
        'lblPathName
        '
        Me.lblPathName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPathName.Location = New System.Drawing.Point(948, 170)
        Me.lblPathName.Name = "lblPathName"
        Me.lblPathName.Size = New System.Drawing.Size(73, 20)
        Me.lblPathName.TabIndex = 15
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label610)
        Me.Panel3.Controls.Add(Me.rdoDebtor1)
        Me.Panel3.Controls.Add(Me.rdoDebtor2)
        Me.Panel3.Location = New System.Drawing.Point(6, 198)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(206, 56)
        Me.Panel3.TabIndex = 16
        '
        'Label610
        '
        Me.Label610.Location = New System.Drawing.Point(6, 4)
        Me.Label610.Name = "Label610"
        Me.Label610.Size = New System.Drawing.Size(83, 18)
        Me.Label610.TabIndex = 0
        Me.Label610.Text = "Print for"
        '
        'rdoDebtor1
        '
        Me.rdoDebtor1.Location = New System.Drawing.Point(6, 24)
        Me.rdoDebtor1.Name = "rdoDebtor1"
        Me.rdoDebtor1.Size = New System.Drawing.Size(86, 20)
        Me.rdoDebtor1.TabIndex = 1
        Me.rdoDebtor1.Text = "Debtor 1"
        Me.rdoDebtor1.UseVisualStyleBackColor = True
        '
        'rdoDebtor2
        '
        Me.rdoDebtor2.Location = New System.Drawing.Point(102, 24)
        Me.rdoDebtor2.Name = "rdoDebtor2"
        Me.rdoDebtor2.Size = New System.Drawing.Size(86, 20)
        Me.rdoDebtor2.TabIndex = 2
        Me.rdoDebtor2.Text = "Debtor 2"
        Me.rdoDebtor2.UseVisualStyleBackColor = True
        '
        'TabDebtorExams
        '
        Me.TabDebtorExams.AutoScroll = True
        Me.TabDebtorExams.Controls.Add(Me.cmdSubmit1)
        Me.TabDebtorExams.Controls.Add(Me.cmdSubmit2)
        Me.TabDebtorExams.Controls.Add(Me.txtFileDate)
        Me.TabDebtorExams.Controls.Add(Me.txtServedDate)
        Me.TabDebtorExams.Controls.Add(Me.txtExamDate)
        Me.TabDebtorExams.Controls.Add(Me.txtExamTime)
        Me.TabDebtorExams.Controls.Add(Me.chkActiveDebtorExam)
        Me.TabDebtorExams.Controls.Add(Me.chkExamDone)
        Me.TabDebtorExams.Controls.Add(Me.chkPossDebtorExam)
        Me.TabDebtorExams.Controls.Add(Me.Label612)
        Me.TabDebtorExams.Name = "TabDebtorExams"
        Me.TabDebtorExams.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDebtorExams.TabIndex = 1
        Me.TabDebtorExams.Text = "Debtor Exams"
        Me.TabDebtorExams.UseVisualStyleBackColor = True
        '
        'cmdSubmit1
        '
        Me.cmdSubmit1.Location = New System.Drawing.Point(942, 5)
        Me.cmdSubmit1.Name = "cmdSubmit1"
        Me.cmdSubmit1.Size = New System.Drawing.Size(80, 23)
        Me.cmdSubmit1.TabIndex = 0
        Me.cmdSubmit1.Text = "Submit 1"
        Me.cmdSubmit1.UseVisualStyleBackColor = True
        '
        'cmdSubmit2
        '
        Me.cmdSubmit2.Location = New System.Drawing.Point(1032, 5)
        Me.cmdSubmit2.Name = "cmdSubmit2"
        Me.cmdSubmit2.Size = New System.Drawing.Size(80, 23)
        Me.cmdSubmit2.TabIndex = 1
        Me.cmdSubmit2.Text = "Submit 2"
        Me.cmdSubmit2.UseVisualStyleBackColor = True
        '
        'txtFileDate
        '
        Me.txtFileDate.Location = New System.Drawing.Point(176, 6)
        Me.txtFileDate.Name = "txtFileDate"
        Me.txtFileDate.Size = New System.Drawing.Size(76, 20)
        Me.txtFileDate.TabIndex = 2
        '
        'txtServedDate
        '
        Me.txtServedDate.Location = New System.Drawing.Point(256, 6)
        Me.txtServedDate.Name = "txtServedDate"
        Me.txtServedDate.Size = New System.Drawing.Size(76, 20)
        Me.txtServedDate.TabIndex = 3
        '
        'txtExamDate
        '
        Me.txtExamDate.Location = New System.Drawing.Point(336, 6)
        Me.txtExamDate.Name = "txtExamDate"
        Me.txtExamDate.Size = New System.Drawing.Size(76, 20)
        Me.txtExamDate.TabIndex = 4
        '
        'txtExamTime
        '
        Me.txtExamTime.Location = New System.Drawing.Point(416, 6)
        Me.txtExamTime.Name = "txtExamTime"
        Me.txtExamTime.Size = New System.Drawing.Size(95, 20)
        Me.txtExamTime.TabIndex = 5
        '
        'chkActiveDebtorExam
        '
        Me.chkActiveDebtorExam.Location = New System.Drawing.Point(521, 6)
        Me.chkActiveDebtorExam.Name = "chkActiveDebtorExam"
        Me.chkActiveDebtorExam.Size = New System.Drawing.Size(156, 20)
        Me.chkActiveDebtorExam.TabIndex = 6
        Me.chkActiveDebtorExam.Text = "Active Debtor Exam"
        Me.chkActiveDebtorExam.UseVisualStyleBackColor = True
        '
        'chkExamDone
        '
        Me.chkExamDone.Location = New System.Drawing.Point(687, 6)
        Me.chkExamDone.Name = "chkExamDone"
        Me.chkExamDone.Size = New System.Drawing.Size(93, 20)
        Me.chkExamDone.TabIndex = 7
        Me.chkExamDone.Text = "Exam Done"
        Me.chkExamDone.UseVisualStyleBackColor = True
        '
        'chkPossDebtorExam
        '
        Me.chkPossDebtorExam.Location = New System.Drawing.Point(790, 6)
        Me.chkPossDebtorExam.Name = "chkPossDebtorExam"
        Me.chkPossDebtorExam.Size = New System.Drawing.Size(142, 20)
        Me.chkPossDebtorExam.TabIndex = 8
        Me.chkPossDebtorExam.Text = "Poss Debtor Exam"
        Me.chkPossDebtorExam.UseVisualStyleBackColor = True
        '
        'Label612
        '
        Me.Label612.Location = New System.Drawing.Point(6, 9)
        Me.Label612.Name = "Label612"
        Me.Label612.Size = New System.Drawing.Size(168, 18)
        Me.Label612.TabIndex = 9
        Me.Label612.Text = "Exam filed, served, date, time"
        '
        'TabSolicitationLetters
        '
        Me.TabSolicitationLetters.AutoScroll = True
        Me.TabSolicitationLetters.Controls.Add(Me.cmdResetDates)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPaymentStartDate)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNumberofDays)
        Me.TabSolicitationLetters.Controls.Add(Me.PickerLettersS)
        Me.TabSolicitationLetters.Controls.Add(Me.txtIDNumberSolicit)
        Me.TabSolicitationLetters.Controls.Add(Me.chkDeleteSReview)
        Me.TabSolicitationLetters.Controls.Add(Me.Label613)
        Me.TabSolicitationLetters.Controls.Add(Me.Label614)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel12)
        Me.TabSolicitationLetters.Controls.Add(Me.Label616)
        Me.TabSolicitationLetters.Controls.Add(Me.Label617)
        Me.TabSolicitationLetters.Controls.Add(Me.Label618)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker1)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter02)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter02)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker2)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate02)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate02)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter03)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter03)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker3)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate03)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate03)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter04)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter04)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker4)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate04)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate04)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter05)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter05)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker5)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate05)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate05)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter06)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter06)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker6)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate06)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate06)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter07)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter07)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker7)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate07)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate07)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter08)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter08)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker8)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate08)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate08)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter09)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter09)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker9)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate09)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate09)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter10)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter10)
        Me.TabSolicitationLetters.Controls.Add(Me.DateTimePicker10)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate10)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate10)
        Me.TabSolicitationLetters.Controls.Add(Me.chkLetter11)
        Me.TabSolicitationLetters.Controls.Add(Me.chkNeedLetter11)
        Me.TabSolicitationLetters.Controls.Add(Me.lblPrintedDate11)
        Me.TabSolicitationLetters.Controls.Add(Me.txtToPrintDate11)
        Me.TabSolicitationLetters.Name = "TabSolicitationLetters"
        Me.TabSolicitationLetters.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSolicitationLetters.TabIndex = 2
        Me.TabSolicitationLetters.Text = "Solicitation Letters"
        Me.TabSolicitationLetters.UseVisualStyleBackColor = True
        '
        'cmdResetDates
        '
        Me.cmdResetDates.Location = New System.Drawing.Point(777, 5)
        Me.cmdResetDates.Name = "cmdResetDates"
        Me.cmdResetDates.Size = New System.Drawing.Size(99, 23)
        Me.cmdResetDates.TabIndex = 0
        Me.cmdResetDates.Text = "Reset Dates"
        Me.cmdResetDates.UseVisualStyleBackColor = True
        '
        'txtPaymentStartDate
        '
        Me.txtPaymentStartDate.Location = New System.Drawing.Point(128, 6)
        Me.txtPaymentStartDate.Name = "txtPaymentStartDate"
        Me.txtPaymentStartDate.Size = New System.Drawing.Size(76, 20)
        Me.txtPaymentStartDate.TabIndex = 1
        '
        'txtNumberofDays
        '
        Me.txtNumberofDays.Location = New System.Drawing.Point(208, 6)
        Me.txtNumberofDays.Name = "txtNumberofDays"
        Me.txtNumberofDays.Size = New System.Drawing.Size(76, 20)
        Me.txtNumberofDays.TabIndex = 2
        '
        'PickerLettersS
        '
        Me.PickerLettersS.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickerLettersS.Location = New System.Drawing.Point(288, 6)
        Me.PickerLettersS.Name = "PickerLettersS"
        Me.PickerLettersS.Size = New System.Drawing.Size(100, 20)
        Me.PickerLettersS.TabIndex = 3
        '
        'txtIDNumberSolicit
        '
        Me.txtIDNumberSolicit.Location = New System.Drawing.Point(527, 6)
        Me.txtIDNumberSolicit.Name = "txtIDNumberSolicit"
        Me.txtIDNumberSolicit.Size = New System.Drawing.Size(95, 20)
        Me.txtIDNumberSolicit.TabIndex = 4
        '
        'chkDeleteSReview
        '
        Me.chkDeleteSReview.Location = New System.Drawing.Point(632, 6)
        Me.chkDeleteSReview.Name = "chkDeleteSReview"
        Me.chkDeleteSReview.Size = New System.Drawing.Size(135, 20)
        Me.chkDeleteSReview.TabIndex = 5
        Me.chkDeleteSReview.Text = "Delete S Review"
        Me.chkDeleteSReview.UseVisualStyleBackColor = True
        '
        'Label613
        '
        Me.Label613.Location = New System.Drawing.Point(6, 9)
        Me.Label613.Name = "Label613"
        Me.Label613.Size = New System.Drawing.Size(120, 18)
        Me.Label613.TabIndex = 6
        Me.Label613.Text = "Start date, days"
        '
        'Label614
        '
        Me.Label614.Location = New System.Drawing.Point(398, 9)
        Me.Label614.Name = "Label614"
        Me.Label614.Size = New System.Drawing.Size(127, 18)
        Me.Label614.TabIndex = 7
        Me.Label614.Text = "ID Number Solicit"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label615)
        Me.Panel12.Controls.Add(Me.rdoDays)
        Me.Panel12.Controls.Add(Me.rdoMonthly)
        Me.Panel12.Location = New System.Drawing.Point(6, 34)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(171, 56)
        Me.Panel12.TabIndex = 8
        '
        'Label615
        '
        Me.Label615.Location = New System.Drawing.Point(6, 4)
        Me.Label615.Name = "Label615"
        Me.Label615.Size = New System.Drawing.Size(76, 18)
        Me.Label615.TabIndex = 0
        Me.Label615.Text = "Schedule"
        '
        'rdoDays
        '
        Me.rdoDays.Location = New System.Drawing.Point(6, 24)
        Me.rdoDays.Name = "rdoDays"
        Me.rdoDays.Size = New System.Drawing.Size(58, 20)
        Me.rdoDays.TabIndex = 1
        Me.rdoDays.Text = "Days"
        Me.rdoDays.UseVisualStyleBackColor = True
        '
        'rdoMonthly
        '
        Me.rdoMonthly.Location = New System.Drawing.Point(74, 24)
        Me.rdoMonthly.Name = "rdoMonthly"
        Me.rdoMonthly.Size = New System.Drawing.Size(79, 20)
        Me.rdoMonthly.TabIndex = 2
        Me.rdoMonthly.Text = "Monthly"
        Me.rdoMonthly.UseVisualStyleBackColor = True
        '
        'Label616
        '
        Me.Label616.Location = New System.Drawing.Point(286, 38)
        Me.Label616.Name = "Label616"
        Me.Label616.Size = New System.Drawing.Size(83, 18)
        Me.Label616.TabIndex = 9
        Me.Label616.Text = "Need Letter"
        '
        'Label617
        '
        Me.Label617.Location = New System.Drawing.Point(493, 38)
        Me.Label617.Name = "Label617"
        Me.Label617.Size = New System.Drawing.Size(88, 18)
        Me.Label617.TabIndex = 10
        Me.Label617.Text = "Printed Date"
        '
        'Label618
        '
        Me.Label618.Location = New System.Drawing.Point(585, 38)
        Me.Label618.Name = "Label618"
        Me.Label618.Size = New System.Drawing.Size(95, 18)
        Me.Label618.TabIndex = 11
        Me.Label618.Text = "To Print Date"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker1.Location = New System.Drawing.Point(373, 56)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker1.TabIndex = 12
        '
        'chkLetter02
        '
        Me.chkLetter02.Location = New System.Drawing.Point(189, 78)
        Me.chkLetter02.Name = "chkLetter02"
        Me.chkLetter02.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter02.TabIndex = 13
        Me.chkLetter02.Text = "Letter 02"
        Me.chkLetter02.UseVisualStyleBackColor = True
        '
        'chkNeedLetter02
        '
        Me.chkNeedLetter02.Location = New System.Drawing.Point(286, 78)
        Me.chkNeedLetter02.Name = "chkNeedLetter02"
        Me.chkNeedLetter02.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter02.TabIndex = 14
        Me.chkNeedLetter02.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker2.Location = New System.Drawing.Point(373, 78)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker2.TabIndex = 15
        '
        'lblPrintedDate02
        '
        Me.lblPrintedDate02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate02.Location = New System.Drawing.Point(493, 78)
        Me.lblPrintedDate02.Name = "lblPrintedDate02"
        Me.lblPrintedDate02.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate02.TabIndex = 16
        '
        'txtToPrintDate02
        '
        Me.txtToPrintDate02.Location = New System.Drawing.Point(585, 78)
        Me.txtToPrintDate02.Name = "txtToPrintDate02"
        Me.txtToPrintDate02.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate02.TabIndex = 17
        '
        'chkLetter03
        '
        Me.chkLetter03.Location = New System.Drawing.Point(189, 100)
        Me.chkLetter03.Name = "chkLetter03"
        Me.chkLetter03.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter03.TabIndex = 18
        Me.chkLetter03.Text = "Letter 03"
        Me.chkLetter03.UseVisualStyleBackColor = True
        '
        'chkNeedLetter03
        '
        Me.chkNeedLetter03.Location = New System.Drawing.Point(286, 100)
        Me.chkNeedLetter03.Name = "chkNeedLetter03"
        Me.chkNeedLetter03.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter03.TabIndex = 19
        Me.chkNeedLetter03.UseVisualStyleBackColor = True
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker3.Location = New System.Drawing.Point(373, 100)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker3.TabIndex = 20
        '
        'lblPrintedDate03
        '
        Me.lblPrintedDate03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate03.Location = New System.Drawing.Point(493, 100)
        Me.lblPrintedDate03.Name = "lblPrintedDate03"
        Me.lblPrintedDate03.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate03.TabIndex = 21
        '
        'txtToPrintDate03
        '
        Me.txtToPrintDate03.Location = New System.Drawing.Point(585, 100)
        Me.txtToPrintDate03.Name = "txtToPrintDate03"
        Me.txtToPrintDate03.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate03.TabIndex = 22
        '
        'chkLetter04
        '
        Me.chkLetter04.Location = New System.Drawing.Point(189, 122)
        Me.chkLetter04.Name = "chkLetter04"
        Me.chkLetter04.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter04.TabIndex = 23
        Me.chkLetter04.Text = "Letter 04"
        Me.chkLetter04.UseVisualStyleBackColor = True
        '
        'chkNeedLetter04
        '
        Me.chkNeedLetter04.Location = New System.Drawing.Point(286, 122)
        Me.chkNeedLetter04.Name = "chkNeedLetter04"
        Me.chkNeedLetter04.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter04.TabIndex = 24
        Me.chkNeedLetter04.UseVisualStyleBackColor = True
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker4.Location = New System.Drawing.Point(373, 122)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker4.TabIndex = 25
        '
        'lblPrintedDate04
        '
        Me.lblPrintedDate04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate04.Location = New System.Drawing.Point(493, 122)
        Me.lblPrintedDate04.Name = "lblPrintedDate04"
        Me.lblPrintedDate04.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate04.TabIndex = 26
        '
        'txtToPrintDate04
        '
        Me.txtToPrintDate04.Location = New System.Drawing.Point(585, 122)
        Me.txtToPrintDate04.Name = "txtToPrintDate04"
        Me.txtToPrintDate04.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate04.TabIndex = 27
        '
        'chkLetter05
        '
        Me.chkLetter05.Location = New System.Drawing.Point(189, 144)
        Me.chkLetter05.Name = "chkLetter05"
        Me.chkLetter05.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter05.TabIndex = 28
        Me.chkLetter05.Text = "Letter 05"
        Me.chkLetter05.UseVisualStyleBackColor = True
        '
        'chkNeedLetter05
        '
        Me.chkNeedLetter05.Location = New System.Drawing.Point(286, 144)
        Me.chkNeedLetter05.Name = "chkNeedLetter05"
        Me.chkNeedLetter05.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter05.TabIndex = 29
        Me.chkNeedLetter05.UseVisualStyleBackColor = True
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker5.Location = New System.Drawing.Point(373, 144)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker5.TabIndex = 30
        '
        'lblPrintedDate05
        '
        Me.lblPrintedDate05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate05.Location = New System.Drawing.Point(493, 144)
        Me.lblPrintedDate05.Name = "lblPrintedDate05"
        Me.lblPrintedDate05.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate05.TabIndex = 31
        '
        'txtToPrintDate05
        '
        Me.txtToPrintDate05.Location = New System.Drawing.Point(585, 144)
        Me.txtToPrintDate05.Name = "txtToPrintDate05"
        Me.txtToPrintDate05.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate05.TabIndex = 32
        '
        'chkLetter06
        '
        Me.chkLetter06.Location = New System.Drawing.Point(189, 166)
        Me.chkLetter06.Name = "chkLetter06"
        Me.chkLetter06.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter06.TabIndex = 33
        Me.chkLetter06.Text = "Letter 06"
        Me.chkLetter06.UseVisualStyleBackColor = True
        '
        'chkNeedLetter06
        '
        Me.chkNeedLetter06.Location = New System.Drawing.Point(286, 166)
        Me.chkNeedLetter06.Name = "chkNeedLetter06"
        Me.chkNeedLetter06.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter06.TabIndex = 34
        Me.chkNeedLetter06.UseVisualStyleBackColor = True
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker6.Location = New System.Drawing.Point(373, 166)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker6.TabIndex = 35
        '
        'lblPrintedDate06
        '
        Me.lblPrintedDate06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate06.Location = New System.Drawing.Point(493, 166)
        Me.lblPrintedDate06.Name = "lblPrintedDate06"
        Me.lblPrintedDate06.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate06.TabIndex = 36
        '
        'txtToPrintDate06
        '
        Me.txtToPrintDate06.Location = New System.Drawing.Point(585, 166)
        Me.txtToPrintDate06.Name = "txtToPrintDate06"
        Me.txtToPrintDate06.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate06.TabIndex = 37
        '
        'chkLetter07
        '
        Me.chkLetter07.Location = New System.Drawing.Point(189, 188)
        Me.chkLetter07.Name = "chkLetter07"
        Me.chkLetter07.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter07.TabIndex = 38
        Me.chkLetter07.Text = "Letter 07"
        Me.chkLetter07.UseVisualStyleBackColor = True
        '
        'chkNeedLetter07
        '
        Me.chkNeedLetter07.Location = New System.Drawing.Point(286, 188)
        Me.chkNeedLetter07.Name = "chkNeedLetter07"
        Me.chkNeedLetter07.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter07.TabIndex = 39
        Me.chkNeedLetter07.UseVisualStyleBackColor = True
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker7.Location = New System.Drawing.Point(373, 188)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker7.TabIndex = 40
        '
        'lblPrintedDate07
        '
        Me.lblPrintedDate07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate07.Location = New System.Drawing.Point(493, 188)
        Me.lblPrintedDate07.Name = "lblPrintedDate07"
        Me.lblPrintedDate07.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate07.TabIndex = 41
        '
        'txtToPrintDate07
        '
        Me.txtToPrintDate07.Location = New System.Drawing.Point(585, 188)
        Me.txtToPrintDate07.Name = "txtToPrintDate07"
        Me.txtToPrintDate07.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate07.TabIndex = 42
        '
        'chkLetter08
        '
        Me.chkLetter08.Location = New System.Drawing.Point(189, 210)
        Me.chkLetter08.Name = "chkLetter08"
        Me.chkLetter08.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter08.TabIndex = 43
        Me.chkLetter08.Text = "Letter 08"
        Me.chkLetter08.UseVisualStyleBackColor = True
        '
        'chkNeedLetter08
        '
        Me.chkNeedLetter08.Location = New System.Drawing.Point(286, 210)
        Me.chkNeedLetter08.Name = "chkNeedLetter08"
        Me.chkNeedLetter08.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter08.TabIndex = 44
        Me.chkNeedLetter08.UseVisualStyleBackColor = True
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker8.Location = New System.Drawing.Point(373, 210)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker8.TabIndex = 45
        '
        'lblPrintedDate08
        '
        Me.lblPrintedDate08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate08.Location = New System.Drawing.Point(493, 210)
        Me.lblPrintedDate08.Name = "lblPrintedDate08"
        Me.lblPrintedDate08.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate08.TabIndex = 46
        '
        'txtToPrintDate08
        '
        Me.txtToPrintDate08.Location = New System.Drawing.Point(585, 210)
        Me.txtToPrintDate08.Name = "txtToPrintDate08"
        Me.txtToPrintDate08.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate08.TabIndex = 47
        '
        'chkLetter09
        '
        Me.chkLetter09.Location = New System.Drawing.Point(189, 232)
        Me.chkLetter09.Name = "chkLetter09"
        Me.chkLetter09.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter09.TabIndex = 48
        Me.chkLetter09.Text = "Letter 09"
        Me.chkLetter09.UseVisualStyleBackColor = True
        '
        'chkNeedLetter09
        '
        Me.chkNeedLetter09.Location = New System.Drawing.Point(286, 232)
        Me.chkNeedLetter09.Name = "chkNeedLetter09"
        Me.chkNeedLetter09.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter09.TabIndex = 49
        Me.chkNeedLetter09.UseVisualStyleBackColor = True
        '
        'DateTimePicker9
        '
        Me.DateTimePicker9.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker9.Location = New System.Drawing.Point(373, 232)
        Me.DateTimePicker9.Name = "DateTimePicker9"
        Me.DateTimePicker9.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker9.TabIndex = 50
        '
        'lblPrintedDate09
        '
        Me.lblPrintedDate09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate09.Location = New System.Drawing.Point(493, 232)
        Me.lblPrintedDate09.Name = "lblPrintedDate09"
        Me.lblPrintedDate09.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate09.TabIndex = 51
        '
        'txtToPrintDate09
        '
        Me.txtToPrintDate09.Location = New System.Drawing.Point(585, 232)
        Me.txtToPrintDate09.Name = "txtToPrintDate09"
        Me.txtToPrintDate09.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate09.TabIndex = 52
        '
        'chkLetter10
        '
        Me.chkLetter10.Location = New System.Drawing.Point(189, 254)
        Me.chkLetter10.Name = "chkLetter10"
        Me.chkLetter10.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter10.TabIndex = 53
        Me.chkLetter10.Text = "Letter 10"
        Me.chkLetter10.UseVisualStyleBackColor = True
        '
        'chkNeedLetter10
        '
        Me.chkNeedLetter10.Location = New System.Drawing.Point(286, 254)
        Me.chkNeedLetter10.Name = "chkNeedLetter10"
        Me.chkNeedLetter10.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter10.TabIndex = 54
        Me.chkNeedLetter10.UseVisualStyleBackColor = True
        '
        'DateTimePicker10
        '
        Me.DateTimePicker10.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker10.Location = New System.Drawing.Point(373, 254)
        Me.DateTimePicker10.Name = "DateTimePicker10"
        Me.DateTimePicker10.Size = New System.Drawing.Size(100, 20)
        Me.DateTimePicker10.TabIndex = 55
        '
        'lblPrintedDate10
        '
        Me.lblPrintedDate10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate10.Location = New System.Drawing.Point(493, 254)
        Me.lblPrintedDate10.Name = "lblPrintedDate10"
        Me.lblPrintedDate10.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate10.TabIndex = 56
        '
        'txtToPrintDate10
        '
        Me.txtToPrintDate10.Location = New System.Drawing.Point(585, 254)
        Me.txtToPrintDate10.Name = "txtToPrintDate10"
        Me.txtToPrintDate10.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate10.TabIndex = 57
        '
        'chkLetter11
        '
        Me.chkLetter11.Location = New System.Drawing.Point(189, 276)
        Me.chkLetter11.Name = "chkLetter11"
        Me.chkLetter11.Size = New System.Drawing.Size(93, 20)
        Me.chkLetter11.TabIndex = 58
        Me.chkLetter11.Text = "Letter 11"
        Me.chkLetter11.UseVisualStyleBackColor = True
        '
        'chkNeedLetter11
        '
        Me.chkNeedLetter11.Location = New System.Drawing.Point(286, 276)
        Me.chkNeedLetter11.Name = "chkNeedLetter11"
        Me.chkNeedLetter11.Size = New System.Drawing.Size(22, 20)
        Me.chkNeedLetter11.TabIndex = 59
        Me.chkNeedLetter11.UseVisualStyleBackColor = True
        '
        'lblPrintedDate11
        '
        Me.lblPrintedDate11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintedDate11.Location = New System.Drawing.Point(493, 276)
        Me.lblPrintedDate11.Name = "lblPrintedDate11"
        Me.lblPrintedDate11.Size = New System.Drawing.Size(80, 20)
        Me.lblPrintedDate11.TabIndex = 60
        '
        'txtToPrintDate11
        '
        Me.txtToPrintDate11.Location = New System.Drawing.Point(585, 276)
        Me.txtToPrintDate11.Name = "txtToPrintDate11"
        Me.txtToPrintDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtToPrintDate11.TabIndex = 61
        '
        'tbcControl4
        '
        Me.tbcControl4.Controls.Add(Me.TabCurrentGarnishments)
        Me.tbcControl4.Location = New System.Drawing.Point(6, 612)
        Me.tbcControl4.Name = "tbcControl4"
        Me.tbcControl4.Size = New System.Drawing.Size(1218, 576)
        Me.tbcControl4.TabIndex = 10
        '
        'TabCurrentGarnishments
        '
        Me.TabCurrentGarnishments.AutoScroll = True
        Me.TabCurrentGarnishments.Controls.Add(Me.txtStartDate)
        Me.TabCurrentGarnishments.Controls.Add(Me.PickStartDate)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtEndDate)
        Me.TabCurrentGarnishments.Controls.Add(Me.PickEndDate)
        Me.TabCurrentGarnishments.Controls.Add(Me.cboDebtorName1)
        Me.TabCurrentGarnishments.Controls.Add(Me.cboDebtorName2)
        Me.TabCurrentGarnishments.Controls.Add(Me.cboDebtorName3)
        Me.TabCurrentGarnishments.Controls.Add(Me.cboDebtorName4)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label619)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label621)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorAddress1)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorAddress2)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorAddress3)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorAddress4)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label622)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorSSN1)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorSSN2)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorSSN3)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtDebtorSSN4)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnishDays)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnishmentCounty)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label624)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label629)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label630)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnishmentDescription)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnishmentNote)
        Me.TabCurrentGarnishments.Controls.Add(Me.chkActiveGarnishment)
        Me.TabCurrentGarnishments.Controls.Add(Me.chkGarnishmentMarked)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label631)
        Me.TabCurrentGarnishments.Controls.Add(Me.Label632)
        Me.TabCurrentGarnishments.Controls.Add(Me.Panel13)
        Me.TabCurrentGarnishments.Controls.Add(Me.Panel9)
        Me.TabCurrentGarnishments.Controls.Add(Me.lbl74)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther1)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther2)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther3)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther4)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther5)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther6)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther7)
        Me.TabCurrentGarnishments.Controls.Add(Me.txtGarnOther8)
        Me.TabCurrentGarnishments.Name = "TabCurrentGarnishments"
        Me.TabCurrentGarnishments.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCurrentGarnishments.TabIndex = 0
        Me.TabCurrentGarnishments.Text = "Current Garnishments"
        Me.TabCurrentGarnishments.UseVisualStyleBackColor = True
        '
        'txtStartDate
        '
        Me.txtStartDate.Location = New System.Drawing.Point(121, 6)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(76, 20)
        Me.txtStartDate.TabIndex = 0
        '
        'PickStartDate
        '
        Me.PickStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickStartDate.Location = New System.Drawing.Point(201, 6)
        Me.PickStartDate.Name = "PickStartDate"
        Me.PickStartDate.Size = New System.Drawing.Size(100, 20)
        Me.PickStartDate.TabIndex = 1
        '
        'txtEndDate
        '
        Me.txtEndDate.Location = New System.Drawing.Point(305, 6)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Size = New System.Drawing.Size(76, 20)
        Me.txtEndDate.TabIndex = 2
        '
        'PickEndDate
        '
        Me.PickEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickEndDate.Location = New System.Drawing.Point(385, 6)
        Me.PickEndDate.Name = "PickEndDate"
        Me.PickEndDate.Size = New System.Drawing.Size(100, 20)
        Me.PickEndDate.TabIndex = 3
        '
        'cboDebtorName1
        '
        Me.cboDebtorName1.Location = New System.Drawing.Point(582, 6)
        Me.cboDebtorName1.Name = "cboDebtorName1"
        Me.cboDebtorName1.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorName1.TabIndex = 4
        '
        'cboDebtorName2
        '
        Me.cboDebtorName2.Location = New System.Drawing.Point(736, 6)
        Me.cboDebtorName2.Name = "cboDebtorName2"
        Me.cboDebtorName2.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorName2.TabIndex = 5
        '
        'cboDebtorName3
        '
        Me.cboDebtorName3.Location = New System.Drawing.Point(890, 6)
        Me.cboDebtorName3.Name = "cboDebtorName3"
        Me.cboDebtorName3.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorName3.TabIndex = 6
        '
        'cboDebtorName4
        '
        Me.cboDebtorName4.Location = New System.Drawing.Point(1044, 6)
        Me.cboDebtorName4.Name = "cboDebtorName4"
        Me.cboDebtorName4.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorName4.TabIndex = 7
        '
        'Label619
        '
        Me.Label619.Location = New System.Drawing.Point(6, 9)
        Me.Label619.Name = "Label619"
        Me.Label619.Size = New System.Drawing.Size(113, 18)
        Me.Label619.TabIndex = 8
        Me.Label619.Text = "Start, end date"
        '
        'Label621
        '
        Me.Label621.Location = New System.Drawing.Point(495, 9)
        Me.Label621.Name = "Label621"
        Me.Label621.Size = New System.Drawing.Size(85, 18)
        Me.Label621.TabIndex = 9
        Me.Label621.Text = "Debtor Name"
        '
        'txtDebtorAddress1
        '
        Me.txtDebtorAddress1.Location = New System.Drawing.Point(114, 30)
        Me.txtDebtorAddress1.Name = "txtDebtorAddress1"
        Me.txtDebtorAddress1.Size = New System.Drawing.Size(160, 20)
        Me.txtDebtorAddress1.TabIndex = 10
        '
        'txtDebtorAddress2
        '
        Me.txtDebtorAddress2.Location = New System.Drawing.Point(278, 30)
        Me.txtDebtorAddress2.Name = "txtDebtorAddress2"
        Me.txtDebtorAddress2.Size = New System.Drawing.Size(160, 20)
        Me.txtDebtorAddress2.TabIndex = 11
        '
        'txtDebtorAddress3
        '
        Me.txtDebtorAddress3.Location = New System.Drawing.Point(442, 30)
        Me.txtDebtorAddress3.Name = "txtDebtorAddress3"
        Me.txtDebtorAddress3.Size = New System.Drawing.Size(160, 20)
        Me.txtDebtorAddress3.TabIndex = 12
        '
        'txtDebtorAddress4
        '
        Me.txtDebtorAddress4.Location = New System.Drawing.Point(606, 30)
        Me.txtDebtorAddress4.Name = "txtDebtorAddress4"
        Me.txtDebtorAddress4.Size = New System.Drawing.Size(160, 20)
        Me.txtDebtorAddress4.TabIndex = 13
        '
        'Label622
        '
        Me.Label622.Location = New System.Drawing.Point(6, 33)
        Me.Label622.Name = "Label622"
        Me.Label622.Size = New System.Drawing.Size(106, 18)
        Me.Label622.TabIndex = 14
        Me.Label622.Text = "Debtor Address"
        '
        'txtDebtorSSN1
        '
        Me.txtDebtorSSN1.Location = New System.Drawing.Point(86, 54)
        Me.txtDebtorSSN1.Name = "txtDebtorSSN1"
        Me.txtDebtorSSN1.Size = New System.Drawing.Size(95, 20)
        Me.txtDebtorSSN1.TabIndex = 15
        '
        'txtDebtorSSN2
        '
        Me.txtDebtorSSN2.Location = New System.Drawing.Point(185, 54)
        Me.txtDebtorSSN2.Name = "txtDebtorSSN2"
        Me.txtDebtorSSN2.Size = New System.Drawing.Size(95, 20)
        Me.txtDebtorSSN2.TabIndex = 16
        '
        'txtDebtorSSN3
        '
        Me.txtDebtorSSN3.Location = New System.Drawing.Point(284, 54)
        Me.txtDebtorSSN3.Name = "txtDebtorSSN3"
        Me.txtDebtorSSN3.Size = New System.Drawing.Size(95, 20)
        Me.txtDebtorSSN3.TabIndex = 17
        '
        'txtDebtorSSN4
        '
        Me.txtDebtorSSN4.Location = New System.Drawing.Point(383, 54)
        Me.txtDebtorSSN4.Name = "txtDebtorSSN4"
        Me.txtDebtorSSN4.Size = New System.Drawing.Size(95, 20)
        Me.txtDebtorSSN4.TabIndex = 18
        '
        'txtGarnishDays
        '
        Me.txtGarnishDays.Location = New System.Drawing.Point(582, 54)
        Me.txtGarnishDays.Name = "txtGarnishDays"
        Me.txtGarnishDays.Size = New System.Drawing.Size(76, 20)
        Me.txtGarnishDays.TabIndex = 19
        '
        'txtGarnishmentCounty
        '
        Me.txtGarnishmentCounty.Location = New System.Drawing.Point(804, 54)
        Me.txtGarnishmentCounty.Name = "txtGarnishmentCounty"
        Me.txtGarnishmentCounty.Size = New System.Drawing.Size(95, 20)
        Me.txtGarnishmentCounty.TabIndex = 20
        '
        'Label624
        '
        Me.Label624.Location = New System.Drawing.Point(6, 57)
        Me.Label624.Name = "Label624"
        Me.Label624.Size = New System.Drawing.Size(78, 18)
        Me.Label624.TabIndex = 21
        Me.Label624.Text = "Debtor SSN"
        '
        'Label629
        '
        Me.Label629.Location = New System.Drawing.Point(488, 57)
        Me.Label629.Name = "Label629"
        Me.Label629.Size = New System.Drawing.Size(92, 18)
        Me.Label629.TabIndex = 22
        Me.Label629.Text = "Garnish Days"
        '
        'Label630
        '
        Me.Label630.Location = New System.Drawing.Point(668, 57)
        Me.Label630.Name = "Label630"
        Me.Label630.Size = New System.Drawing.Size(134, 18)
        Me.Label630.TabIndex = 23
        Me.Label630.Text = "Garnishment County"
        '
        'txtGarnishmentDescription
        '
        Me.txtGarnishmentDescription.Location = New System.Drawing.Point(176, 78)
        Me.txtGarnishmentDescription.Name = "txtGarnishmentDescription"
        Me.txtGarnishmentDescription.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnishmentDescription.TabIndex = 24
        '
        'txtGarnishmentNote
        '
        Me.txtGarnishmentNote.Location = New System.Drawing.Point(468, 78)
        Me.txtGarnishmentNote.Name = "txtGarnishmentNote"
        Me.txtGarnishmentNote.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnishmentNote.TabIndex = 25
        '
        'chkActiveGarnishment
        '
        Me.chkActiveGarnishment.Location = New System.Drawing.Point(638, 78)
        Me.chkActiveGarnishment.Name = "chkActiveGarnishment"
        Me.chkActiveGarnishment.Size = New System.Drawing.Size(156, 20)
        Me.chkActiveGarnishment.TabIndex = 26
        Me.chkActiveGarnishment.Text = "Active Garnishment"
        Me.chkActiveGarnishment.UseVisualStyleBackColor = True
        '
        'chkGarnishmentMarked
        '
        Me.chkGarnishmentMarked.Location = New System.Drawing.Point(804, 78)
        Me.chkGarnishmentMarked.Name = "chkGarnishmentMarked"
        Me.chkGarnishmentMarked.Size = New System.Drawing.Size(156, 20)
        Me.chkGarnishmentMarked.TabIndex = 27
        Me.chkGarnishmentMarked.Text = "Garnishment Marked"
        Me.chkGarnishmentMarked.UseVisualStyleBackColor = True
        '
        'Label631
        '
        Me.Label631.Location = New System.Drawing.Point(6, 81)
        Me.Label631.Name = "Label631"
        Me.Label631.Size = New System.Drawing.Size(168, 18)
        Me.Label631.TabIndex = 28
        Me.Label631.Text = "Garnishment Description"
        '
        'Label632
        '
        Me.Label632.Location = New System.Drawing.Point(346, 81)
        Me.Label632.Name = "Label632"
        Me.Label632.Size = New System.Drawing.Size(120, 18)
        Me.Label632.TabIndex = 29
        Me.Label632.Text = "Garnishment Note"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Label633)
        Me.Panel13.Controls.Add(Me.lstGarnishmentList)
        Me.Panel13.Controls.Add(Me.Label634)
        Me.Panel13.Controls.Add(Me.cmdAddGarnishment)
        Me.Panel13.Controls.Add(Me.cmdDeleteGarn)
        Me.Panel13.Controls.Add(Me.txtGarnishmentID)
        Me.Panel13.Controls.Add(Me.Label635)
        Me.Panel13.Location = New System.Drawing.Point(6, 106)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(473, 220)
        Me.Panel13.TabIndex = 30
        '
        'Label633
        '
        Me.Label633.Location = New System.Drawing.Point(6, 4)
        Me.Label633.Name = "Label633"
        Me.Label633.Size = New System.Drawing.Size(104, 18)
        Me.Label633.TabIndex = 0
        Me.Label633.Text = "Garnishments"
        '
        'lstGarnishmentList
        '
        Me.lstGarnishmentList.Location = New System.Drawing.Point(128, 24)
        Me.lstGarnishmentList.Name = "lstGarnishmentList"
        Me.lstGarnishmentList.Size = New System.Drawing.Size(260, 160)
        Me.lstGarnishmentList.TabIndex = 1
        '
        'Label634
        '
        Me.Label634.Location = New System.Drawing.Point(6, 27)
        Me.Label634.Name = "Label634"
        Me.Label634.Size = New System.Drawing.Size(120, 18)
        Me.Label634.TabIndex = 2
        Me.Label634.Text = "Garnishment List"
        '
        'cmdAddGarnishment
        '
        Me.cmdAddGarnishment.Location = New System.Drawing.Point(219, 187)
        Me.cmdAddGarnishment.Name = "cmdAddGarnishment"
        Me.cmdAddGarnishment.Size = New System.Drawing.Size(127, 23)
        Me.cmdAddGarnishment.TabIndex = 3
        Me.cmdAddGarnishment.Text = "Add Garnishment"
        Me.cmdAddGarnishment.UseVisualStyleBackColor = True
        '
        'cmdDeleteGarn
        '
        Me.cmdDeleteGarn.Location = New System.Drawing.Point(356, 187)
        Me.cmdDeleteGarn.Name = "cmdDeleteGarn"
        Me.cmdDeleteGarn.Size = New System.Drawing.Size(99, 23)
        Me.cmdDeleteGarn.TabIndex = 4
        Me.cmdDeleteGarn.Text = "Delete Garn"
        Me.cmdDeleteGarn.UseVisualStyleBackColor = True
        '
        'txtGarnishmentID
        '
        Me.txtGarnishmentID.Location = New System.Drawing.Point(114, 188)
        Me.txtGarnishmentID.Name = "txtGarnishmentID"
        Me.txtGarnishmentID.Size = New System.Drawing.Size(95, 20)
        Me.txtGarnishmentID.TabIndex = 5
        '
        'Label635
        '
        Me.Label635.Location = New System.Drawing.Point(6, 191)
        Me.Label635.Name = "Label635"
        Me.Label635.Size = New System.Drawing.Size(106, 18)
        Me.Label635.TabIndex = 6
        Me.Label635.Text = "Garnishment ID"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.txtGarnisheeName)
        Me.Panel9.Controls.Add(Me.txtGarnisheeContact)
        Me.Panel9.Controls.Add(Me.txtGarnisheePhone)
        Me.Panel9.Controls.Add(Me.Label636)
        Me.Panel9.Controls.Add(Me.txtGarnisheeAddress1)
        Me.Panel9.Controls.Add(Me.txtGarnisheeAddress2)
        Me.Panel9.Controls.Add(Me.Label637)
        Me.Panel9.Controls.Add(Me.txtGarnishee)
        Me.Panel9.Controls.Add(Me.txtGarnisheeID)
        Me.Panel9.Controls.Add(Me.cboGarnishees)
        Me.Panel9.Controls.Add(Me.lbl17)
        Me.Panel9.Controls.Add(Me.lbl73)
        Me.Panel9.Controls.Add(Me.cmdNewGarnishees)
        Me.Panel9.Location = New System.Drawing.Point(491, 106)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(617, 110)
        Me.Panel9.TabIndex = 31
        '
        'txtGarnisheeName
        '
        Me.txtGarnisheeName.Location = New System.Drawing.Point(176, 6)
        Me.txtGarnisheeName.Name = "txtGarnisheeName"
        Me.txtGarnisheeName.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnisheeName.TabIndex = 0
        '
        'txtGarnisheeContact
        '
        Me.txtGarnisheeContact.Location = New System.Drawing.Point(340, 6)
        Me.txtGarnisheeContact.Name = "txtGarnisheeContact"
        Me.txtGarnisheeContact.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnisheeContact.TabIndex = 1
        '
        'txtGarnisheePhone
        '
        Me.txtGarnisheePhone.Location = New System.Drawing.Point(504, 6)
        Me.txtGarnisheePhone.Name = "txtGarnisheePhone"
        Me.txtGarnisheePhone.Size = New System.Drawing.Size(95, 20)
        Me.txtGarnisheePhone.TabIndex = 2
        '
        'Label636
        '
        Me.Label636.Location = New System.Drawing.Point(6, 9)
        Me.Label636.Name = "Label636"
        Me.Label636.Size = New System.Drawing.Size(168, 18)
        Me.Label636.TabIndex = 3
        Me.Label636.Text = "Garnishee name, contact"
        '
        'txtGarnisheeAddress1
        '
        Me.txtGarnisheeAddress1.Location = New System.Drawing.Point(135, 30)
        Me.txtGarnisheeAddress1.Name = "txtGarnisheeAddress1"
        Me.txtGarnisheeAddress1.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnisheeAddress1.TabIndex = 4
        '
        'txtGarnisheeAddress2
        '
        Me.txtGarnisheeAddress2.Location = New System.Drawing.Point(299, 30)
        Me.txtGarnisheeAddress2.Name = "txtGarnisheeAddress2"
        Me.txtGarnisheeAddress2.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnisheeAddress2.TabIndex = 5
        '
        'Label637
        '
        Me.Label637.Location = New System.Drawing.Point(6, 33)
        Me.Label637.Name = "Label637"
        Me.Label637.Size = New System.Drawing.Size(127, 18)
        Me.Label637.TabIndex = 6
        Me.Label637.Text = "Garnishee address"
        '
        'txtGarnishee
        '
        Me.txtGarnishee.Location = New System.Drawing.Point(107, 54)
        Me.txtGarnishee.Name = "txtGarnishee"
        Me.txtGarnishee.Size = New System.Drawing.Size(95, 20)
        Me.txtGarnishee.TabIndex = 7
        '
        'txtGarnisheeID
        '
        Me.txtGarnisheeID.Location = New System.Drawing.Point(206, 54)
        Me.txtGarnisheeID.Name = "txtGarnisheeID"
        Me.txtGarnisheeID.Size = New System.Drawing.Size(95, 20)
        Me.txtGarnisheeID.TabIndex = 8
        '
        'cboGarnishees
        '
        Me.cboGarnishees.Location = New System.Drawing.Point(391, 54)
        Me.cboGarnishees.Name = "cboGarnishees"
        Me.cboGarnishees.Size = New System.Drawing.Size(150, 20)
        Me.cboGarnishees.TabIndex = 9
        '
        'lbl17
        '
        Me.lbl17.Location = New System.Drawing.Point(6, 57)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(99, 18)
        Me.lbl17.TabIndex = 10
        Me.lbl17.Text = "Garnishee, ID"
        '
        'lbl73
        '
        Me.lbl73.Location = New System.Drawing.Point(311, 57)
        Me.lbl73.Name = "lbl73"
        Me.lbl73.Size = New System.Drawing.Size(78, 18)
        Me.lbl73.TabIndex = 11
        Me.lbl73.Text = "Garnishees"
        '
        'cmdNewGarnishees
        '
        Me.cmdNewGarnishees.Location = New System.Drawing.Point(6, 77)
        Me.cmdNewGarnishees.Name = "cmdNewGarnishees"
        Me.cmdNewGarnishees.Size = New System.Drawing.Size(120, 23)
        Me.cmdNewGarnishees.TabIndex = 12
        Me.cmdNewGarnishees.Text = "New Garnishees"
        Me.cmdNewGarnishees.UseVisualStyleBackColor = True
        '
        'lbl74
        '
        Me.lbl74.Location = New System.Drawing.Point(6, 338)
        Me.lbl74.Name = "lbl74"
        Me.lbl74.Size = New System.Drawing.Size(160, 18)
        Me.lbl74.TabIndex = 32
        Me.lbl74.Text = "Garn Other"
        '
        'txtGarnOther1
        '
        Me.txtGarnOther1.Location = New System.Drawing.Point(6, 356)
        Me.txtGarnOther1.Name = "txtGarnOther1"
        Me.txtGarnOther1.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther1.TabIndex = 33
        '
        'txtGarnOther2
        '
        Me.txtGarnOther2.Location = New System.Drawing.Point(6, 378)
        Me.txtGarnOther2.Name = "txtGarnOther2"
        Me.txtGarnOther2.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther2.TabIndex = 34
        '
        'txtGarnOther3
        '
        Me.txtGarnOther3.Location = New System.Drawing.Point(6, 400)
        Me.txtGarnOther3.Name = "txtGarnOther3"
        Me.txtGarnOther3.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther3.TabIndex = 35
        '
        'txtGarnOther4
        '
        Me.txtGarnOther4.Location = New System.Drawing.Point(6, 422)
        Me.txtGarnOther4.Name = "txtGarnOther4"
        Me.txtGarnOther4.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther4.TabIndex = 36
        '
        'txtGarnOther5
        '
        Me.txtGarnOther5.Location = New System.Drawing.Point(6, 444)
        Me.txtGarnOther5.Name = "txtGarnOther5"
        Me.txtGarnOther5.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther5.TabIndex = 37
        '
        'txtGarnOther6
        '
        Me.txtGarnOther6.Location = New System.Drawing.Point(6, 466)
        Me.txtGarnOther6.Name = "txtGarnOther6"
        Me.txtGarnOther6.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther6.TabIndex = 38
        '
        'txtGarnOther7
        '
        Me.txtGarnOther7.Location = New System.Drawing.Point(6, 488)
        Me.txtGarnOther7.Name = "txtGarnOther7"
        Me.txtGarnOther7.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther7.TabIndex = 39
        '
        'txtGarnOther8
        '
        Me.txtGarnOther8.Location = New System.Drawing.Point(6, 510)
        Me.txtGarnOther8.Name = "txtGarnOther8"
        Me.txtGarnOther8.Size = New System.Drawing.Size(160, 20)
        Me.txtGarnOther8.TabIndex = 40
        '
        'TabPayments
        '
        Me.TabPayments.AutoScroll = True
        Me.TabPayments.Controls.Add(Me.txtSavedPayments)
        Me.TabPayments.Controls.Add(Me.txtSavedRebates)
        Me.TabPayments.Controls.Add(Me.txtSavedRecoveryFees)
        Me.TabPayments.Controls.Add(Me.txtSavedCreditorFees)
        Me.TabPayments.Controls.Add(Me.txtSavedCourtCosts)
        Me.TabPayments.Controls.Add(Me.txtSavedInterest)
        Me.TabPayments.Controls.Add(Me.Label2)
        Me.TabPayments.Controls.Add(Me.Label3)
        Me.TabPayments.Controls.Add(Me.lblCostsExpenses)
        Me.TabPayments.Controls.Add(Me.lblCostsFeesExpenses)
        Me.TabPayments.Controls.Add(Me.lblPaidCostsExpenses)
        Me.TabPayments.Controls.Add(Me.lblPaidCostsFeesExpenses)
        Me.TabPayments.Controls.Add(Me.lblOwedCostsExpenses)
        Me.TabPayments.Controls.Add(Me.lblOwedCostsFeesExpenses)
        Me.TabPayments.Controls.Add(Me.Label6)
        Me.TabPayments.Controls.Add(Me.Label7)
        Me.TabPayments.Controls.Add(Me.Label8)
        Me.TabPayments.Controls.Add(Me.lblAdjCostsExpenses)
        Me.TabPayments.Controls.Add(Me.lblAdjCostsFeesExpenses)
        Me.TabPayments.Controls.Add(Me.lblAdjPaidCostsExpenses)
        Me.TabPayments.Controls.Add(Me.lblAdjPaidCostsFeesExpenses)
        Me.TabPayments.Controls.Add(Me.lblAdjOwedCostsExpenses)
        Me.TabPayments.Controls.Add(Me.lblAdjOwedCostsFeesExpenses)
        Me.TabPayments.Controls.Add(Me.Label9)
        Me.TabPayments.Controls.Add(Me.Label10)
        Me.TabPayments.Controls.Add(Me.Label11)
        Me.TabPayments.Controls.Add(Me.lblAmountJ)
        Me.TabPayments.Controls.Add(Me.lblDateJ)
        Me.TabPayments.Controls.Add(Me.lblAmountC)
        Me.TabPayments.Controls.Add(Me.lblDateC)
        Me.TabPayments.Controls.Add(Me.lblPercentPrincipal)
        Me.TabPayments.Controls.Add(Me.lblPercentCreditorFees)
        Me.TabPayments.Controls.Add(Me.lblPercentCourtCosts)
        Me.TabPayments.Controls.Add(Me.Label12)
        Me.TabPayments.Controls.Add(Me.Label13)
        Me.TabPayments.Controls.Add(Me.Label14)
        Me.TabPayments.Controls.Add(Me.lblTotalAppPrincipal)
        Me.TabPayments.Controls.Add(Me.lblTotalAppCreditorFees)
        Me.TabPayments.Controls.Add(Me.lblTotalAppCourtCosts)
        Me.TabPayments.Controls.Add(Me.lblInterestOwed)
        Me.TabPayments.Controls.Add(Me.lblInterestPaid2Date)
        Me.TabPayments.Controls.Add(Me.lblInterestPaidThrough)
        Me.TabPayments.Controls.Add(Me.Label15)
        Me.TabPayments.Controls.Add(Me.Label16)
        Me.TabPayments.Controls.Add(Me.lblTotalPayments)
        Me.TabPayments.Controls.Add(Me.lblTotalRebates)
        Me.TabPayments.Controls.Add(Me.lblTotalPrior)
        Me.TabPayments.Controls.Add(Me.cboPaidID)
        Me.TabPayments.Controls.Add(Me.lblAdjustedOwed)
        Me.TabPayments.Controls.Add(Me.lblBalance)
        Me.TabPayments.Controls.Add(Me.Label17)
        Me.TabPayments.Controls.Add(Me.Label18)
        Me.TabPayments.Controls.Add(Me.Label21)
        Me.TabPayments.Controls.Add(Me.Label22)
        Me.TabPayments.Controls.Add(Me.lblCreditorTotals1)
        Me.TabPayments.Controls.Add(Me.lblCreditorTotals2)
        Me.TabPayments.Controls.Add(Me.lblCreditorTotals3)
        Me.TabPayments.Controls.Add(Me.lblCreditorTotals4)
        Me.TabPayments.Controls.Add(Me.lblMaxPayment)
        Me.TabPayments.Controls.Add(Me.lblOwedCourtCosts1)
        Me.TabPayments.Controls.Add(Me.lblOwedCourtCosts2)
        Me.TabPayments.Controls.Add(Me.Label23)
        Me.TabPayments.Controls.Add(Me.Label24)
        Me.TabPayments.Controls.Add(Me.Label25)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditorFees1)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditorFees2)
        Me.TabPayments.Controls.Add(Me.lblOwedRecoveryFees1)
        Me.TabPayments.Controls.Add(Me.lblOwedRecoveryFees2)
        Me.TabPayments.Controls.Add(Me.lblPerDiem)
        Me.TabPayments.Controls.Add(Me.lblPrincipalOwed)
        Me.TabPayments.Controls.Add(Me.Label26)
        Me.TabPayments.Controls.Add(Me.Label27)
        Me.TabPayments.Controls.Add(Me.Label28)
        Me.TabPayments.Controls.Add(Me.Label29)
        Me.TabPayments.Controls.Add(Me.lblStillOwedRecoveryFees)
        Me.TabPayments.Controls.Add(Me.lblTotalCourtCosts)
        Me.TabPayments.Controls.Add(Me.lblTotalInterest)
        Me.TabPayments.Controls.Add(Me.lblTotalIntPrin1)
        Me.TabPayments.Controls.Add(Me.lblTotalIntPrin2)
        Me.TabPayments.Controls.Add(Me.lblTotalIntPrin3)
        Me.TabPayments.Controls.Add(Me.lblTotalIntPrin4)
        Me.TabPayments.Controls.Add(Me.Label30)
        Me.TabPayments.Controls.Add(Me.Label31)
        Me.TabPayments.Controls.Add(Me.Label32)
        Me.TabPayments.Controls.Add(Me.Label33)
        Me.TabPayments.Controls.Add(Me.cmdMoveJC1)
        Me.TabPayments.Controls.Add(Me.lblTotalJCFees)
        Me.TabPayments.Controls.Add(Me.lblTotalPaidOJC)
        Me.TabPayments.Controls.Add(Me.lblTotalPrinInt)
        Me.TabPayments.Controls.Add(Me.lblTotalRecoveryFees)
        Me.TabPayments.Controls.Add(Me.txtCollected)
        Me.TabPayments.Controls.Add(Me.Label34)
        Me.TabPayments.Controls.Add(Me.Label35)
        Me.TabPayments.Controls.Add(Me.Label36)
        Me.TabPayments.Controls.Add(Me.Label37)
        Me.TabPayments.Controls.Add(Me.Label38)
        Me.TabPayments.Controls.Add(Me.cmdRecordPayment)
        Me.TabPayments.Controls.Add(Me.cmdViewAllPayments)
        Me.TabPayments.Controls.Add(Me.GroupBox2)
        Me.TabPayments.Controls.Add(Me.Label43)
        Me.TabPayments.Controls.Add(Me.Label44)
        Me.TabPayments.Controls.Add(Me.Label45)
        Me.TabPayments.Controls.Add(Me.Label51)
        Me.TabPayments.Controls.Add(Me.Label60)
        Me.TabPayments.Controls.Add(Me.Label63)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts1)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees1)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal1)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts2)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees2)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal2)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo2)
        Me.TabPayments.Controls.Add(Me.txtAppDescription2)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate2)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts3)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees3)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal3)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo3)
        Me.TabPayments.Controls.Add(Me.txtAppDescription3)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate3)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts4)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees4)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal4)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo4)
        Me.TabPayments.Controls.Add(Me.txtAppDescription4)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate4)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts5)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees5)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal5)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo5)
        Me.TabPayments.Controls.Add(Me.txtAppDescription5)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate5)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts6)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees6)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal6)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo6)
        Me.TabPayments.Controls.Add(Me.txtAppDescription6)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate6)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts7)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees7)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal7)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo7)
        Me.TabPayments.Controls.Add(Me.txtAppDescription7)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate7)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts8)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees8)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal8)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo8)
        Me.TabPayments.Controls.Add(Me.txtAppDescription8)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate8)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts9)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees9)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal9)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo9)
        Me.TabPayments.Controls.Add(Me.txtAppDescription9)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate9)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts10)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees10)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal10)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo10)
        Me.TabPayments.Controls.Add(Me.txtAppDescription10)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate10)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts11)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees11)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal11)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo11)
        Me.TabPayments.Controls.Add(Me.txtAppDescription11)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate11)
        Me.TabPayments.Controls.Add(Me.txtAppCourtCosts12)
        Me.TabPayments.Controls.Add(Me.txtAppCreditorFees12)
        Me.TabPayments.Controls.Add(Me.txtAppPrincipal12)
        Me.TabPayments.Controls.Add(Me.cboCPaidTo12)
        Me.TabPayments.Controls.Add(Me.txtAppDescription12)
        Me.TabPayments.Controls.Add(Me.txtCreditorDate12)
        Me.TabPayments.Controls.Add(Me.Label64)
        Me.TabPayments.Controls.Add(Me.Label65)
        Me.TabPayments.Controls.Add(Me.Label66)
        Me.TabPayments.Controls.Add(Me.Label72)
        Me.TabPayments.Controls.Add(Me.Label73)
        Me.TabPayments.Controls.Add(Me.Label74)
        Me.TabPayments.Controls.Add(Me.Label75)
        Me.TabPayments.Controls.Add(Me.Label76)
        Me.TabPayments.Controls.Add(Me.Label77)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor11)
        Me.TabPayments.Controls.Add(Me.cboDebtorPay1)
        Me.TabPayments.Controls.Add(Me.txtCourtCosts1)
        Me.TabPayments.Controls.Add(Me.txtCreditorFees1)
        Me.TabPayments.Controls.Add(Me.txtDate1)
        Me.TabPayments.Controls.Add(Me.txtPaidBy1)
        Me.TabPayments.Controls.Add(Me.txtPayment1)
        Me.TabPayments.Controls.Add(Me.txtRebate1)
        Me.TabPayments.Controls.Add(Me.txtRecoveryFees1)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor12)
        Me.TabPayments.Controls.Add(Me.cboDebtorPay2)
        Me.TabPayments.Controls.Add(Me.txtCourtCosts2)
        Me.TabPayments.Controls.Add(Me.txtCreditorFees2)
        Me.TabPayments.Controls.Add(Me.txtDate2)
        Me.TabPayments.Controls.Add(Me.txtPaidBy2)
        Me.TabPayments.Controls.Add(Me.txtPayment2)
        Me.TabPayments.Controls.Add(Me.txtRebate2)
        Me.TabPayments.Controls.Add(Me.txtRecoveryFees2)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor13)
        Me.TabPayments.Controls.Add(Me.cboDebtorPay3)
        Me.TabPayments.Controls.Add(Me.txtCourtCosts3)
        Me.TabPayments.Controls.Add(Me.txtCreditorFees3)
        Me.TabPayments.Controls.Add(Me.txtDate3)
        Me.TabPayments.Controls.Add(Me.txtPaidBy3)
        Me.TabPayments.Controls.Add(Me.txtPayment3)
        Me.TabPayments.Controls.Add(Me.txtRebate3)
        Me.TabPayments.Controls.Add(Me.txtRecoveryFees3)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor14)
        Me.TabPayments.Controls.Add(Me.cboDebtorPay4)
        Me.TabPayments.Controls.Add(Me.txtCourtCosts4)
        Me.TabPayments.Controls.Add(Me.txtCreditorFees4)
        Me.TabPayments.Controls.Add(Me.txtDate4)
        Me.TabPayments.Controls.Add(Me.txtPaidBy4)
        Me.TabPayments.Controls.Add(Me.txtPayment4)
        Me.TabPayments.Controls.Add(Me.txtRebate4)
        Me.TabPayments.Controls.Add(Me.txtRecoveryFees4)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor21)
        Me.TabPayments.Controls.Add(Me.cboDebtorPay5)
        Me.TabPayments.Controls.Add(Me.txtCourtCosts5)
        Me.TabPayments.Controls.Add(Me.txtCreditorFees5)
        Me.TabPayments.Controls.Add(Me.txtDate5)
        Me.TabPayments.Controls.Add(Me.txtPaidBy5)
        Me.TabPayments.Controls.Add(Me.txtPayment5)
        Me.TabPayments.Controls.Add(Me.txtRebate5)
        Me.TabPayments.Controls.Add(Me.txtRecoveryFees5)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor22)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor23)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor24)
        Me.TabPayments.Controls.Add(Me.lblOwedCreditor25)
        Me.TabPayments.Name = "TabPayments"
        Me.TabPayments.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPayments.TabIndex = 5
        Me.TabPayments.Text = "Payments"
        Me.TabPayments.UseVisualStyleBackColor = True
        '
        'txtSavedPayments
        '
        Me.txtSavedPayments.Location = New System.Drawing.Point(176, 6)
        Me.txtSavedPayments.Name = "txtSavedPayments"
        Me.txtSavedPayments.Size = New System.Drawing.Size(95, 20)
        Me.txtSavedPayments.TabIndex = 0
        '
        'txtSavedRebates
        '
        Me.txtSavedRebates.Location = New System.Drawing.Point(275, 6)
        Me.txtSavedRebates.Name = "txtSavedRebates"
        Me.txtSavedRebates.Size = New System.Drawing.Size(95, 20)
        Me.txtSavedRebates.TabIndex = 1
        '
        'txtSavedRecoveryFees
        '
        Me.txtSavedRecoveryFees.Location = New System.Drawing.Point(374, 6)
        Me.txtSavedRecoveryFees.Name = "txtSavedRecoveryFees"
        Me.txtSavedRecoveryFees.Size = New System.Drawing.Size(95, 20)
        Me.txtSavedRecoveryFees.TabIndex = 2
        '
        'txtSavedCreditorFees
        '
        Me.txtSavedCreditorFees.Location = New System.Drawing.Point(649, 6)
        Me.txtSavedCreditorFees.Name = "txtSavedCreditorFees"
        Me.txtSavedCreditorFees.Size = New System.Drawing.Size(95, 20)
        Me.txtSavedCreditorFees.TabIndex = 3
        '
        'txtSavedCourtCosts
        '
        Me.txtSavedCourtCosts.Location = New System.Drawing.Point(748, 6)
        Me.txtSavedCourtCosts.Name = "txtSavedCourtCosts"
        Me.txtSavedCourtCosts.Size = New System.Drawing.Size(95, 20)
        Me.txtSavedCourtCosts.TabIndex = 4
        '
        'txtSavedInterest
        '
        Me.txtSavedInterest.Location = New System.Drawing.Point(847, 6)
        Me.txtSavedInterest.Name = "txtSavedInterest"
        Me.txtSavedInterest.Size = New System.Drawing.Size(95, 20)
        Me.txtSavedInterest.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Saved payments, rebates, recovery fees"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(479, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Saved creditor fees, court costs, interest"
        '
        'lblCostsExpenses
        '
        Me.lblCostsExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCostsExpenses.Location = New System.Drawing.Point(176, 30)
        Me.lblCostsExpenses.Name = "lblCostsExpenses"
        Me.lblCostsExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblCostsExpenses.TabIndex = 8
        '
        'lblCostsFeesExpenses
        '
        Me.lblCostsFeesExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCostsFeesExpenses.Location = New System.Drawing.Point(270, 30)
        Me.lblCostsFeesExpenses.Name = "lblCostsFeesExpenses"
        Me.lblCostsFeesExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblCostsFeesExpenses.TabIndex = 9
        '
        'lblPaidCostsExpenses
        '
        Me.lblPaidCostsExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPaidCostsExpenses.Location = New System.Drawing.Point(540, 30)
        Me.lblPaidCostsExpenses.Name = "lblPaidCostsExpenses"
        Me.lblPaidCostsExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblPaidCostsExpenses.TabIndex = 10
        '
        'lblPaidCostsFeesExpenses
        '
        Me.lblPaidCostsFeesExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPaidCostsFeesExpenses.Location = New System.Drawing.Point(634, 30)
        Me.lblPaidCostsFeesExpenses.Name = "lblPaidCostsFeesExpenses"
        Me.lblPaidCostsFeesExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblPaidCostsFeesExpenses.TabIndex = 11
        '
        'lblOwedCostsExpenses
        '
        Me.lblOwedCostsExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCostsExpenses.Location = New System.Drawing.Point(904, 30)
        Me.lblOwedCostsExpenses.Name = "lblOwedCostsExpenses"
        Me.lblOwedCostsExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCostsExpenses.TabIndex = 12
        '
        'lblOwedCostsFeesExpenses
        '
        Me.lblOwedCostsFeesExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCostsFeesExpenses.Location = New System.Drawing.Point(998, 30)
        Me.lblOwedCostsFeesExpenses.Name = "lblOwedCostsFeesExpenses"
        Me.lblOwedCostsFeesExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCostsFeesExpenses.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 18)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Costs expenses, with fees"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(370, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 18)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Paid costs expenses, with fees"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(734, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 18)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Owed costs expenses, with fees"
        '
        'lblAdjCostsExpenses
        '
        Me.lblAdjCostsExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjCostsExpenses.Location = New System.Drawing.Point(176, 54)
        Me.lblAdjCostsExpenses.Name = "lblAdjCostsExpenses"
        Me.lblAdjCostsExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjCostsExpenses.TabIndex = 17
        '
        'lblAdjCostsFeesExpenses
        '
        Me.lblAdjCostsFeesExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjCostsFeesExpenses.Location = New System.Drawing.Point(270, 54)
        Me.lblAdjCostsFeesExpenses.Name = "lblAdjCostsFeesExpenses"
        Me.lblAdjCostsFeesExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjCostsFeesExpenses.TabIndex = 18
        '
        'lblAdjPaidCostsExpenses
        '
        Me.lblAdjPaidCostsExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjPaidCostsExpenses.Location = New System.Drawing.Point(540, 54)
        Me.lblAdjPaidCostsExpenses.Name = "lblAdjPaidCostsExpenses"
        Me.lblAdjPaidCostsExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjPaidCostsExpenses.TabIndex = 19
        '
        'lblAdjPaidCostsFeesExpenses
        '
        Me.lblAdjPaidCostsFeesExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjPaidCostsFeesExpenses.Location = New System.Drawing.Point(634, 54)
        Me.lblAdjPaidCostsFeesExpenses.Name = "lblAdjPaidCostsFeesExpenses"
        Me.lblAdjPaidCostsFeesExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjPaidCostsFeesExpenses.TabIndex = 20
        '
        'lblAdjOwedCostsExpenses
        '
        Me.lblAdjOwedCostsExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjOwedCostsExpenses.Location = New System.Drawing.Point(904, 54)
        Me.lblAdjOwedCostsExpenses.Name = "lblAdjOwedCostsExpenses"
        Me.lblAdjOwedCostsExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjOwedCostsExpenses.TabIndex = 21
        '
        'lblAdjOwedCostsFeesExpenses
        '
        Me.lblAdjOwedCostsFeesExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjOwedCostsFeesExpenses.Location = New System.Drawing.Point(998, 54)
        Me.lblAdjOwedCostsFeesExpenses.Name = "lblAdjOwedCostsFeesExpenses"
        Me.lblAdjOwedCostsFeesExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjOwedCostsFeesExpenses.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 18)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Adj. costs expenses, with fees"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(370, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 18)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Adj. paid costs expenses, with fees"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(734, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(168, 18)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Adj. owed costs expenses, with fees"
        '
        'lblAmountJ
        '
        Me.lblAmountJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmountJ.Location = New System.Drawing.Point(163, 78)
        Me.lblAmountJ.Name = "lblAmountJ"
        Me.lblAmountJ.Size = New System.Drawing.Size(90, 20)
        Me.lblAmountJ.TabIndex = 26
        '
        'lblDateJ
        '
        Me.lblDateJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateJ.Location = New System.Drawing.Point(257, 78)
        Me.lblDateJ.Name = "lblDateJ"
        Me.lblDateJ.Size = New System.Drawing.Size(90, 20)
        Me.lblDateJ.TabIndex = 27
        '
        'lblAmountC
        '
        Me.lblAmountC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAmountC.Location = New System.Drawing.Point(514, 78)
        Me.lblAmountC.Name = "lblAmountC"
        Me.lblAmountC.Size = New System.Drawing.Size(90, 20)
        Me.lblAmountC.TabIndex = 28
        '
        'lblDateC
        '
        Me.lblDateC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateC.Location = New System.Drawing.Point(608, 78)
        Me.lblDateC.Name = "lblDateC"
        Me.lblDateC.Size = New System.Drawing.Size(90, 20)
        Me.lblDateC.TabIndex = 29
        '
        'lblPercentPrincipal
        '
        Me.lblPercentPrincipal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPercentPrincipal.Location = New System.Drawing.Point(878, 78)
        Me.lblPercentPrincipal.Name = "lblPercentPrincipal"
        Me.lblPercentPrincipal.Size = New System.Drawing.Size(90, 20)
        Me.lblPercentPrincipal.TabIndex = 30
        '
        'lblPercentCreditorFees
        '
        Me.lblPercentCreditorFees.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPercentCreditorFees.Location = New System.Drawing.Point(972, 78)
        Me.lblPercentCreditorFees.Name = "lblPercentCreditorFees"
        Me.lblPercentCreditorFees.Size = New System.Drawing.Size(90, 20)
        Me.lblPercentCreditorFees.TabIndex = 31
        '
        'lblPercentCourtCosts
        '
        Me.lblPercentCourtCosts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPercentCourtCosts.Location = New System.Drawing.Point(1066, 78)
        Me.lblPercentCourtCosts.Name = "lblPercentCourtCosts"
        Me.lblPercentCourtCosts.Size = New System.Drawing.Size(90, 20)
        Me.lblPercentCourtCosts.TabIndex = 32
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 81)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(155, 18)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Judgment amount, date"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(357, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(155, 18)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Creditor amount, date"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(708, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(168, 18)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Percent principal, creditor fees, court costs"
        '
        'lblTotalAppPrincipal
        '
        Me.lblTotalAppPrincipal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalAppPrincipal.Location = New System.Drawing.Point(176, 102)
        Me.lblTotalAppPrincipal.Name = "lblTotalAppPrincipal"
        Me.lblTotalAppPrincipal.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalAppPrincipal.TabIndex = 36
        '
        'lblTotalAppCreditorFees
        '
        Me.lblTotalAppCreditorFees.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalAppCreditorFees.Location = New System.Drawing.Point(270, 102)
        Me.lblTotalAppCreditorFees.Name = "lblTotalAppCreditorFees"
        Me.lblTotalAppCreditorFees.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalAppCreditorFees.TabIndex = 37
        '
        'lblTotalAppCourtCosts
        '
        Me.lblTotalAppCourtCosts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalAppCourtCosts.Location = New System.Drawing.Point(364, 102)
        Me.lblTotalAppCourtCosts.Name = "lblTotalAppCourtCosts"
        Me.lblTotalAppCourtCosts.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalAppCourtCosts.TabIndex = 38
        '
        'lblInterestOwed
        '
        Me.lblInterestOwed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestOwed.Location = New System.Drawing.Point(634, 102)
        Me.lblInterestOwed.Name = "lblInterestOwed"
        Me.lblInterestOwed.Size = New System.Drawing.Size(90, 20)
        Me.lblInterestOwed.TabIndex = 39
        '
        'lblInterestPaid2Date
        '
        Me.lblInterestPaid2Date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestPaid2Date.Location = New System.Drawing.Point(728, 102)
        Me.lblInterestPaid2Date.Name = "lblInterestPaid2Date"
        Me.lblInterestPaid2Date.Size = New System.Drawing.Size(90, 20)
        Me.lblInterestPaid2Date.TabIndex = 40
        '
        'lblInterestPaidThrough
        '
        Me.lblInterestPaidThrough.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestPaidThrough.Location = New System.Drawing.Point(822, 102)
        Me.lblInterestPaidThrough.Name = "lblInterestPaidThrough"
        Me.lblInterestPaidThrough.Size = New System.Drawing.Size(90, 20)
        Me.lblInterestPaidThrough.TabIndex = 41
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 105)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(168, 18)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Total app. principal, creditor fees, court costs"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(464, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(168, 18)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Interest owed, paid to date, paid through"
        '
        'lblTotalPayments
        '
        Me.lblTotalPayments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalPayments.Location = New System.Drawing.Point(176, 126)
        Me.lblTotalPayments.Name = "lblTotalPayments"
        Me.lblTotalPayments.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalPayments.TabIndex = 44
        '
        'lblTotalRebates
        '
        Me.lblTotalRebates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalRebates.Location = New System.Drawing.Point(270, 126)
        Me.lblTotalRebates.Name = "lblTotalRebates"
        Me.lblTotalRebates.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalRebates.TabIndex = 45
        '
        'lblTotalPrior
        '
        Me.lblTotalPrior.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalPrior.Location = New System.Drawing.Point(364, 126)
        Me.lblTotalPrior.Name = "lblTotalPrior"
        Me.lblTotalPrior.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalPrior.TabIndex = 46
        '
        'cboPaidID
        '
        Me.cboPaidID.Location = New System.Drawing.Point(523, 126)
        Me.cboPaidID.Name = "cboPaidID"
        Me.cboPaidID.Size = New System.Drawing.Size(150, 20)
        Me.cboPaidID.TabIndex = 47
        '
        'lblAdjustedOwed
        '
        Me.lblAdjustedOwed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjustedOwed.Location = New System.Drawing.Point(784, 126)
        Me.lblAdjustedOwed.Name = "lblAdjustedOwed"
        Me.lblAdjustedOwed.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjustedOwed.TabIndex = 48
        '
        'lblBalance
        '
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.Location = New System.Drawing.Point(943, 126)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(90, 20)
        Me.lblBalance.TabIndex = 49
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 18)
        Me.Label17.TabIndex = 50
        Me.Label17.Text = "Total payments, rebates, prior"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(464, 129)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 18)
        Me.Label18.TabIndex = 51
        Me.Label18.Text = "Paid ID"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(683, 129)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 18)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Adjusted Owed"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(884, 129)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 18)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "Balance"
        '
        'lblCreditorTotals1
        '
        Me.lblCreditorTotals1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditorTotals1.Location = New System.Drawing.Point(121, 150)
        Me.lblCreditorTotals1.Name = "lblCreditorTotals1"
        Me.lblCreditorTotals1.Size = New System.Drawing.Size(90, 20)
        Me.lblCreditorTotals1.TabIndex = 54
        '
        'lblCreditorTotals2
        '
        Me.lblCreditorTotals2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditorTotals2.Location = New System.Drawing.Point(215, 150)
        Me.lblCreditorTotals2.Name = "lblCreditorTotals2"
        Me.lblCreditorTotals2.Size = New System.Drawing.Size(90, 20)
        Me.lblCreditorTotals2.TabIndex = 55
        '
        'lblCreditorTotals3
        '
        Me.lblCreditorTotals3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditorTotals3.Location = New System.Drawing.Point(309, 150)
        Me.lblCreditorTotals3.Name = "lblCreditorTotals3"
        Me.lblCreditorTotals3.Size = New System.Drawing.Size(90, 20)
        Me.lblCreditorTotals3.TabIndex = 56
        '
        'lblCreditorTotals4
        '
        Me.lblCreditorTotals4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditorTotals4.Location = New System.Drawing.Point(403, 150)
        Me.lblCreditorTotals4.Name = "lblCreditorTotals4"
        Me.lblCreditorTotals4.Size = New System.Drawing.Size(90, 20)
        Me.lblCreditorTotals4.TabIndex = 57
        '
        'lblMaxPayment
        '
        Me.lblMaxPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMaxPayment.Location = New System.Drawing.Point(590, 150)
        Me.lblMaxPayment.Name = "lblMaxPayment"
        Me.lblMaxPayment.Size = New System.Drawing.Size(90, 20)
        Me.lblMaxPayment.TabIndex = 58
        '
        'lblOwedCourtCosts1
        '
        Me.lblOwedCourtCosts1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCourtCosts1.Location = New System.Drawing.Point(812, 150)
        Me.lblOwedCourtCosts1.Name = "lblOwedCourtCosts1"
        Me.lblOwedCourtCosts1.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCourtCosts1.TabIndex = 59
        '
        'lblOwedCourtCosts2
        '
        Me.lblOwedCourtCosts2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCourtCosts2.Location = New System.Drawing.Point(906, 150)
        Me.lblOwedCourtCosts2.Name = "lblOwedCourtCosts2"
        Me.lblOwedCourtCosts2.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCourtCosts2.TabIndex = 60
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 153)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(113, 18)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "Creditor Totals"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(503, 153)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 18)
        Me.Label24.TabIndex = 62
        Me.Label24.Text = "Max Payment"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(690, 153)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 18)
        Me.Label25.TabIndex = 63
        Me.Label25.Text = "Owed Court Costs"
        '
        'lblOwedCreditorFees1
        '
        Me.lblOwedCreditorFees1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditorFees1.Location = New System.Drawing.Point(142, 174)
        Me.lblOwedCreditorFees1.Name = "lblOwedCreditorFees1"
        Me.lblOwedCreditorFees1.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditorFees1.TabIndex = 64
        '
        'lblOwedCreditorFees2
        '
        Me.lblOwedCreditorFees2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditorFees2.Location = New System.Drawing.Point(236, 174)
        Me.lblOwedCreditorFees2.Name = "lblOwedCreditorFees2"
        Me.lblOwedCreditorFees2.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditorFees2.TabIndex = 65
        '
        'lblOwedRecoveryFees1
        '
        Me.lblOwedRecoveryFees1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedRecoveryFees1.Location = New System.Drawing.Point(472, 174)
        Me.lblOwedRecoveryFees1.Name = "lblOwedRecoveryFees1"
        Me.lblOwedRecoveryFees1.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedRecoveryFees1.TabIndex = 66
        '
        'lblOwedRecoveryFees2
        '
        Me.lblOwedRecoveryFees2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedRecoveryFees2.Location = New System.Drawing.Point(566, 174)
        Me.lblOwedRecoveryFees2.Name = "lblOwedRecoveryFees2"
        Me.lblOwedRecoveryFees2.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedRecoveryFees2.TabIndex = 67
        '
        'lblPerDiem
        '
        Me.lblPerDiem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPerDiem.Location = New System.Drawing.Point(732, 174)
        Me.lblPerDiem.Name = "lblPerDiem"
        Me.lblPerDiem.Size = New System.Drawing.Size(90, 20)
        Me.lblPerDiem.TabIndex = 68
        '
        'lblPrincipalOwed
        '
        Me.lblPrincipalOwed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrincipalOwed.Location = New System.Drawing.Point(940, 174)
        Me.lblPrincipalOwed.Name = "lblPrincipalOwed"
        Me.lblPrincipalOwed.Size = New System.Drawing.Size(90, 20)
        Me.lblPrincipalOwed.TabIndex = 69
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 177)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(134, 18)
        Me.Label26.TabIndex = 70
        Me.Label26.Text = "Owed Creditor Fees"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(336, 177)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(134, 18)
        Me.Label27.TabIndex = 71
        Me.Label27.Text = "Owed Recovery Fees"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(666, 177)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 18)
        Me.Label28.TabIndex = 72
        Me.Label28.Text = "Per Diem"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(832, 177)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(106, 18)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = "Principal Owed"
        '
        'lblStillOwedRecoveryFees
        '
        Me.lblStillOwedRecoveryFees.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStillOwedRecoveryFees.Location = New System.Drawing.Point(176, 198)
        Me.lblStillOwedRecoveryFees.Name = "lblStillOwedRecoveryFees"
        Me.lblStillOwedRecoveryFees.Size = New System.Drawing.Size(90, 20)
        Me.lblStillOwedRecoveryFees.TabIndex = 74
        '
        'lblTotalCourtCosts
        '
        Me.lblTotalCourtCosts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalCourtCosts.Location = New System.Drawing.Point(405, 198)
        Me.lblTotalCourtCosts.Name = "lblTotalCourtCosts"
        Me.lblTotalCourtCosts.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalCourtCosts.TabIndex = 75
        '
        'lblTotalInterest
        '
        Me.lblTotalInterest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalInterest.Location = New System.Drawing.Point(613, 198)
        Me.lblTotalInterest.Name = "lblTotalInterest"
        Me.lblTotalInterest.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalInterest.TabIndex = 76
        '
        'lblTotalIntPrin1
        '
        Me.lblTotalIntPrin1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalIntPrin1.Location = New System.Drawing.Point(821, 198)
        Me.lblTotalIntPrin1.Name = "lblTotalIntPrin1"
        Me.lblTotalIntPrin1.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalIntPrin1.TabIndex = 77
        '
        'lblTotalIntPrin2
        '
        Me.lblTotalIntPrin2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalIntPrin2.Location = New System.Drawing.Point(915, 198)
        Me.lblTotalIntPrin2.Name = "lblTotalIntPrin2"
        Me.lblTotalIntPrin2.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalIntPrin2.TabIndex = 78
        '
        'lblTotalIntPrin3
        '
        Me.lblTotalIntPrin3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalIntPrin3.Location = New System.Drawing.Point(1009, 198)
        Me.lblTotalIntPrin3.Name = "lblTotalIntPrin3"
        Me.lblTotalIntPrin3.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalIntPrin3.TabIndex = 79
        '
        'lblTotalIntPrin4
        '
        Me.lblTotalIntPrin4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalIntPrin4.Location = New System.Drawing.Point(1103, 198)
        Me.lblTotalIntPrin4.Name = "lblTotalIntPrin4"
        Me.lblTotalIntPrin4.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalIntPrin4.TabIndex = 80
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 201)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(168, 18)
        Me.Label30.TabIndex = 81
        Me.Label30.Text = "Still Owed Recovery Fees"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(276, 201)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(127, 18)
        Me.Label31.TabIndex = 82
        Me.Label31.Text = "Total Court Costs"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(505, 201)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(106, 18)
        Me.Label32.TabIndex = 83
        Me.Label32.Text = "Total Interest"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(713, 201)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(106, 18)
        Me.Label33.TabIndex = 84
        Me.Label33.Text = "Total Int Prin"
        '
        'cmdMoveJC1
        '
        Me.cmdMoveJC1.Location = New System.Drawing.Point(1044, 221)
        Me.cmdMoveJC1.Name = "cmdMoveJC1"
        Me.cmdMoveJC1.Size = New System.Drawing.Size(85, 23)
        Me.cmdMoveJC1.TabIndex = 85
        Me.cmdMoveJC1.Text = "Move JC 1"
        Me.cmdMoveJC1.UseVisualStyleBackColor = True
        Me.cmdMoveJC1.Visible = False
        '
        'lblTotalJCFees
        '
        Me.lblTotalJCFees.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalJCFees.Location = New System.Drawing.Point(107, 222)
        Me.lblTotalJCFees.Name = "lblTotalJCFees"
        Me.lblTotalJCFees.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalJCFees.TabIndex = 86
        '
        'lblTotalPaidOJC
        '
        Me.lblTotalPaidOJC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalPaidOJC.Location = New System.Drawing.Point(315, 222)
        Me.lblTotalPaidOJC.Name = "lblTotalPaidOJC"
        Me.lblTotalPaidOJC.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalPaidOJC.TabIndex = 87
        '
        'lblTotalPrinInt
        '
        Me.lblTotalPrinInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalPrinInt.Location = New System.Drawing.Point(523, 222)
        Me.lblTotalPrinInt.Name = "lblTotalPrinInt"
        Me.lblTotalPrinInt.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalPrinInt.TabIndex = 88
        '
        'lblTotalRecoveryFees
        '
        Me.lblTotalRecoveryFees.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalRecoveryFees.Location = New System.Drawing.Point(766, 222)
        Me.lblTotalRecoveryFees.Name = "lblTotalRecoveryFees"
        Me.lblTotalRecoveryFees.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalRecoveryFees.TabIndex = 89
        '
        'txtCollected
        '
        Me.txtCollected.Location = New System.Drawing.Point(939, 222)
        Me.txtCollected.Name = "txtCollected"
        Me.txtCollected.Size = New System.Drawing.Size(95, 20)
        Me.txtCollected.TabIndex = 90
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 225)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(99, 18)
        Me.Label34.TabIndex = 91
        Me.Label34.Text = "Total JC Fees"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(207, 225)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(106, 18)
        Me.Label35.TabIndex = 92
        Me.Label35.Text = "Total Paid OJC"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(415, 225)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(106, 18)
        Me.Label36.TabIndex = 93
        Me.Label36.Text = "Total Prin Int"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(623, 225)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(141, 18)
        Me.Label37.TabIndex = 94
        Me.Label37.Text = "Total Recovery Fees"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(866, 225)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(71, 18)
        Me.Label38.TabIndex = 95
        Me.Label38.Text = "Collected"
        '
        'cmdRecordPayment
        '
        Me.cmdRecordPayment.Location = New System.Drawing.Point(6, 245)
        Me.cmdRecordPayment.Name = "cmdRecordPayment"
        Me.cmdRecordPayment.Size = New System.Drawing.Size(120, 23)
        Me.cmdRecordPayment.TabIndex = 96
        Me.cmdRecordPayment.Text = "Record Payment"
        Me.cmdRecordPayment.UseVisualStyleBackColor = True
        '
        'cmdViewAllPayments
        '
        Me.cmdViewAllPayments.Location = New System.Drawing.Point(136, 245)
        Me.cmdViewAllPayments.Name = "cmdViewAllPayments"
        Me.cmdViewAllPayments.Size = New System.Drawing.Size(141, 23)
        Me.cmdViewAllPayments.TabIndex = 97
        Me.cmdViewAllPayments.Text = "View All Payments"
        Me.cmdViewAllPayments.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.chkChangeRate1)
        Me.GroupBox2.Controls.Add(Me.lblInterestSince1)
        Me.GroupBox2.Controls.Add(Me.txtAPR1)
        Me.GroupBox2.Controls.Add(Me.txtTempDate1)
        Me.GroupBox2.Controls.Add(Me.chkChangeRate2)
        Me.GroupBox2.Controls.Add(Me.lblInterestSince2)
        Me.GroupBox2.Controls.Add(Me.txtAPR2)
        Me.GroupBox2.Controls.Add(Me.txtTempDate2)
        Me.GroupBox2.Controls.Add(Me.chkChangeRate3)
        Me.GroupBox2.Controls.Add(Me.lblInterestSince3)
        Me.GroupBox2.Controls.Add(Me.txtAPR3)
        Me.GroupBox2.Controls.Add(Me.txtTempDate3)
        Me.GroupBox2.Controls.Add(Me.chkChangeRate4)
        Me.GroupBox2.Controls.Add(Me.lblInterestSince4)
        Me.GroupBox2.Controls.Add(Me.txtAPR4)
        Me.GroupBox2.Controls.Add(Me.txtTempDate4)
        Me.GroupBox2.Controls.Add(Me.chkChangeRate5)
        Me.GroupBox2.Controls.Add(Me.lblInterestSince5)
        Me.GroupBox2.Controls.Add(Me.txtAPR5)
        Me.GroupBox2.Controls.Add(Me.txtTempDate5)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 274)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(445, 170)
        Me.GroupBox2.TabIndex = 98
        Me.GroupBox2.Text = "Interest Rates"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(131, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(122, 18)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Interest Since"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(257, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(76, 18)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "APR"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(337, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(76, 18)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Temp Date"
        '
        'chkChangeRate1
        '
        Me.chkChangeRate1.Location = New System.Drawing.Point(6, 42)
        Me.chkChangeRate1.Name = "chkChangeRate1"
        Me.chkChangeRate1.Size = New System.Drawing.Size(121, 20)
        Me.chkChangeRate1.TabIndex = 3
        Me.chkChangeRate1.Text = "Change Rate 1"
        Me.chkChangeRate1.UseVisualStyleBackColor = True
        '
        'lblInterestSince1
        '
        Me.lblInterestSince1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestSince1.Location = New System.Drawing.Point(131, 42)
        Me.lblInterestSince1.Name = "lblInterestSince1"
        Me.lblInterestSince1.Size = New System.Drawing.Size(122, 20)
        Me.lblInterestSince1.TabIndex = 4
        '
        'txtAPR1
        '
        Me.txtAPR1.Location = New System.Drawing.Point(257, 42)
        Me.txtAPR1.Name = "txtAPR1"
        Me.txtAPR1.Size = New System.Drawing.Size(76, 20)
        Me.txtAPR1.TabIndex = 5
        '
        'txtTempDate1
        '
        Me.txtTempDate1.Location = New System.Drawing.Point(337, 42)
        Me.txtTempDate1.Name = "txtTempDate1"
        Me.txtTempDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtTempDate1.TabIndex = 6
        '
        'chkChangeRate2
        '
        Me.chkChangeRate2.Location = New System.Drawing.Point(6, 64)
        Me.chkChangeRate2.Name = "chkChangeRate2"
        Me.chkChangeRate2.Size = New System.Drawing.Size(121, 20)
        Me.chkChangeRate2.TabIndex = 7
        Me.chkChangeRate2.Text = "Change Rate 2"
        Me.chkChangeRate2.UseVisualStyleBackColor = True
        '
        'lblInterestSince2
        '
        Me.lblInterestSince2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestSince2.Location = New System.Drawing.Point(131, 64)
        Me.lblInterestSince2.Name = "lblInterestSince2"
        Me.lblInterestSince2.Size = New System.Drawing.Size(122, 20)
        Me.lblInterestSince2.TabIndex = 8
        '
        'txtAPR2
        '
        Me.txtAPR2.Location = New System.Drawing.Point(257, 64)
        Me.txtAPR2.Name = "txtAPR2"
        Me.txtAPR2.Size = New System.Drawing.Size(76, 20)
        Me.txtAPR2.TabIndex = 9
        '
        'txtTempDate2
        '
        Me.txtTempDate2.Location = New System.Drawing.Point(337, 64)
        Me.txtTempDate2.Name = "txtTempDate2"
        Me.txtTempDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtTempDate2.TabIndex = 10
        '
        'chkChangeRate3
        '
        Me.chkChangeRate3.Location = New System.Drawing.Point(6, 86)
        Me.chkChangeRate3.Name = "chkChangeRate3"
        Me.chkChangeRate3.Size = New System.Drawing.Size(121, 20)
        Me.chkChangeRate3.TabIndex = 11
        Me.chkChangeRate3.Text = "Change Rate 3"
        Me.chkChangeRate3.UseVisualStyleBackColor = True
        '
        'lblInterestSince3
        '
        Me.lblInterestSince3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestSince3.Location = New System.Drawing.Point(131, 86)
        Me.lblInterestSince3.Name = "lblInterestSince3"
        Me.lblInterestSince3.Size = New System.Drawing.Size(122, 20)
        Me.lblInterestSince3.TabIndex = 12
        '
        'txtAPR3
        '
        Me.txtAPR3.Location = New System.Drawing.Point(257, 86)
        Me.txtAPR3.Name = "txtAPR3"
        Me.txtAPR3.Size = New System.Drawing.Size(76, 20)
        Me.txtAPR3.TabIndex = 13
        '
        'txtTempDate3
        '
        Me.txtTempDate3.Location = New System.Drawing.Point(337, 86)
        Me.txtTempDate3.Name = "txtTempDate3"
        Me.txtTempDate3.Size = New System.Drawing.Size(76, 20)
        Me.txtTempDate3.TabIndex = 14
        '
        'chkChangeRate4
        '
        Me.chkChangeRate4.Location = New System.Drawing.Point(6, 108)
        Me.chkChangeRate4.Name = "chkChangeRate4"
        Me.chkChangeRate4.Size = New System.Drawing.Size(121, 20)
        Me.chkChangeRate4.TabIndex = 15
        Me.chkChangeRate4.Text = "Change Rate 4"
        Me.chkChangeRate4.UseVisualStyleBackColor = True
        '
        'lblInterestSince4
        '
        Me.lblInterestSince4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestSince4.Location = New System.Drawing.Point(131, 108)
        Me.lblInterestSince4.Name = "lblInterestSince4"
        Me.lblInterestSince4.Size = New System.Drawing.Size(122, 20)
        Me.lblInterestSince4.TabIndex = 16
        '
        'txtAPR4
        '
        Me.txtAPR4.Location = New System.Drawing.Point(257, 108)
        Me.txtAPR4.Name = "txtAPR4"
        Me.txtAPR4.Size = New System.Drawing.Size(76, 20)
        Me.txtAPR4.TabIndex = 17
        '
        'txtTempDate4
        '
        Me.txtTempDate4.Location = New System.Drawing.Point(337, 108)
        Me.txtTempDate4.Name = "txtTempDate4"
        Me.txtTempDate4.Size = New System.Drawing.Size(76, 20)
        Me.txtTempDate4.TabIndex = 18
        '
        'chkChangeRate5
        '
        Me.chkChangeRate5.Location = New System.Drawing.Point(6, 130)
        Me.chkChangeRate5.Name = "chkChangeRate5"
        Me.chkChangeRate5.Size = New System.Drawing.Size(121, 20)
        Me.chkChangeRate5.TabIndex = 19
        Me.chkChangeRate5.Text = "Change Rate 5"
        Me.chkChangeRate5.UseVisualStyleBackColor = True
        '
        'lblInterestSince5
        '
        Me.lblInterestSince5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInterestSince5.Location = New System.Drawing.Point(131, 130)
        Me.lblInterestSince5.Name = "lblInterestSince5"
        Me.lblInterestSince5.Size = New System.Drawing.Size(122, 20)
        Me.lblInterestSince5.TabIndex = 20
        '
        'txtAPR5
        '
        Me.txtAPR5.Location = New System.Drawing.Point(257, 130)
        Me.txtAPR5.Name = "txtAPR5"
        Me.txtAPR5.Size = New System.Drawing.Size(76, 20)
        Me.txtAPR5.TabIndex = 21
        '
        'txtTempDate5
        '
        Me.txtTempDate5.Location = New System.Drawing.Point(337, 130)
        Me.txtTempDate5.Name = "txtTempDate5"
        Me.txtTempDate5.Size = New System.Drawing.Size(76, 20)
        Me.txtTempDate5.TabIndex = 22
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(463, 278)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(109, 18)
        Me.Label43.TabIndex = 99
        Me.Label43.Text = "App Court Costs"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(576, 278)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(117, 18)
        Me.Label44.TabIndex = 100
        Me.Label44.Text = "App Creditor Fees"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(697, 278)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(95, 18)
        Me.Label45.TabIndex = 101
        Me.Label45.Text = "App Principal"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(796, 278)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(150, 18)
        Me.Label51.TabIndex = 102
        Me.Label51.Text = "C Paid To"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(950, 278)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(160, 18)
        Me.Label60.TabIndex = 103
        Me.Label60.Text = "App Description"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(1114, 278)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(95, 18)
        Me.Label63.TabIndex = 104
        Me.Label63.Text = "Creditor Date"
        '
        'txtAppCourtCosts1
        '
        Me.txtAppCourtCosts1.Location = New System.Drawing.Point(463, 296)
        Me.txtAppCourtCosts1.Name = "txtAppCourtCosts1"
        Me.txtAppCourtCosts1.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts1.TabIndex = 105
        '
        'txtAppCreditorFees1
        '
        Me.txtAppCreditorFees1.Location = New System.Drawing.Point(576, 296)
        Me.txtAppCreditorFees1.Name = "txtAppCreditorFees1"
        Me.txtAppCreditorFees1.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees1.TabIndex = 106
        '
        'txtAppPrincipal1
        '
        Me.txtAppPrincipal1.Location = New System.Drawing.Point(697, 296)
        Me.txtAppPrincipal1.Name = "txtAppPrincipal1"
        Me.txtAppPrincipal1.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal1.TabIndex = 107
        '
        'txtAppCourtCosts2
        '
        Me.txtAppCourtCosts2.Location = New System.Drawing.Point(463, 318)
        Me.txtAppCourtCosts2.Name = "txtAppCourtCosts2"
        Me.txtAppCourtCosts2.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts2.TabIndex = 108
        '
        'txtAppCreditorFees2
        '
        Me.txtAppCreditorFees2.Location = New System.Drawing.Point(576, 318)
        Me.txtAppCreditorFees2.Name = "txtAppCreditorFees2"
        Me.txtAppCreditorFees2.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees2.TabIndex = 109
        '
        'txtAppPrincipal2
        '
        Me.txtAppPrincipal2.Location = New System.Drawing.Point(697, 318)
        Me.txtAppPrincipal2.Name = "txtAppPrincipal2"
        Me.txtAppPrincipal2.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal2.TabIndex = 110
        '
        'cboCPaidTo2
        '
        Me.cboCPaidTo2.Location = New System.Drawing.Point(796, 318)
        Me.cboCPaidTo2.Name = "cboCPaidTo2"
        Me.cboCPaidTo2.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo2.TabIndex = 111
        '
        'txtAppDescription2
        '
        Me.txtAppDescription2.Location = New System.Drawing.Point(950, 318)
        Me.txtAppDescription2.Name = "txtAppDescription2"
        Me.txtAppDescription2.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription2.TabIndex = 112
        '
        'txtCreditorDate2
        '
        Me.txtCreditorDate2.Location = New System.Drawing.Point(1114, 318)
        Me.txtCreditorDate2.Name = "txtCreditorDate2"
        Me.txtCreditorDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate2.TabIndex = 113
        '
        'txtAppCourtCosts3
        '
        Me.txtAppCourtCosts3.Location = New System.Drawing.Point(463, 340)
        Me.txtAppCourtCosts3.Name = "txtAppCourtCosts3"
        Me.txtAppCourtCosts3.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts3.TabIndex = 114
        '
        'txtAppCreditorFees3
        '
        Me.txtAppCreditorFees3.Location = New System.Drawing.Point(576, 340)
        Me.txtAppCreditorFees3.Name = "txtAppCreditorFees3"
        Me.txtAppCreditorFees3.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees3.TabIndex = 115
        '
        'txtAppPrincipal3
        '
        Me.txtAppPrincipal3.Location = New System.Drawing.Point(697, 340)
        Me.txtAppPrincipal3.Name = "txtAppPrincipal3"
        Me.txtAppPrincipal3.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal3.TabIndex = 116
        '
        'cboCPaidTo3
        '
        Me.cboCPaidTo3.Location = New System.Drawing.Point(796, 340)
        Me.cboCPaidTo3.Name = "cboCPaidTo3"
        Me.cboCPaidTo3.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo3.TabIndex = 117
        '
        'txtAppDescription3
        '
        Me.txtAppDescription3.Location = New System.Drawing.Point(950, 340)
        Me.txtAppDescription3.Name = "txtAppDescription3"
        Me.txtAppDescription3.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription3.TabIndex = 118
        '
        'txtCreditorDate3
        '
        Me.txtCreditorDate3.Location = New System.Drawing.Point(1114, 340)
        Me.txtCreditorDate3.Name = "txtCreditorDate3"
        Me.txtCreditorDate3.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate3.TabIndex = 119
        '
        'txtAppCourtCosts4
        '
        Me.txtAppCourtCosts4.Location = New System.Drawing.Point(463, 362)
        Me.txtAppCourtCosts4.Name = "txtAppCourtCosts4"
        Me.txtAppCourtCosts4.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts4.TabIndex = 120
        '
        'txtAppCreditorFees4
        '
        Me.txtAppCreditorFees4.Location = New System.Drawing.Point(576, 362)
        Me.txtAppCreditorFees4.Name = "txtAppCreditorFees4"
        Me.txtAppCreditorFees4.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees4.TabIndex = 121
        '
        'txtAppPrincipal4
        '
        Me.txtAppPrincipal4.Location = New System.Drawing.Point(697, 362)
        Me.txtAppPrincipal4.Name = "txtAppPrincipal4"
        Me.txtAppPrincipal4.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal4.TabIndex = 122
        '
        'cboCPaidTo4
        '
        Me.cboCPaidTo4.Location = New System.Drawing.Point(796, 362)
        Me.cboCPaidTo4.Name = "cboCPaidTo4"
        Me.cboCPaidTo4.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo4.TabIndex = 123
        '
        'txtAppDescription4
        '
        Me.txtAppDescription4.Location = New System.Drawing.Point(950, 362)
        Me.txtAppDescription4.Name = "txtAppDescription4"
        Me.txtAppDescription4.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription4.TabIndex = 124
        '
        'txtCreditorDate4
        '
        Me.txtCreditorDate4.Location = New System.Drawing.Point(1114, 362)
        Me.txtCreditorDate4.Name = "txtCreditorDate4"
        Me.txtCreditorDate4.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate4.TabIndex = 125
        '
        'txtAppCourtCosts5
        '
        Me.txtAppCourtCosts5.Location = New System.Drawing.Point(463, 384)
        Me.txtAppCourtCosts5.Name = "txtAppCourtCosts5"
        Me.txtAppCourtCosts5.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts5.TabIndex = 126
        '
        'txtAppCreditorFees5
        '
        Me.txtAppCreditorFees5.Location = New System.Drawing.Point(576, 384)
        Me.txtAppCreditorFees5.Name = "txtAppCreditorFees5"
        Me.txtAppCreditorFees5.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees5.TabIndex = 127
        '
        'txtAppPrincipal5
        '
        Me.txtAppPrincipal5.Location = New System.Drawing.Point(697, 384)
        Me.txtAppPrincipal5.Name = "txtAppPrincipal5"
        Me.txtAppPrincipal5.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal5.TabIndex = 128
        '
        'cboCPaidTo5
        '
        Me.cboCPaidTo5.Location = New System.Drawing.Point(796, 384)
        Me.cboCPaidTo5.Name = "cboCPaidTo5"
        Me.cboCPaidTo5.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo5.TabIndex = 129
        '
        'txtAppDescription5
        '
        Me.txtAppDescription5.Location = New System.Drawing.Point(950, 384)
        Me.txtAppDescription5.Name = "txtAppDescription5"
        Me.txtAppDescription5.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription5.TabIndex = 130
        '
        'txtCreditorDate5
        '
        Me.txtCreditorDate5.Location = New System.Drawing.Point(1114, 384)
        Me.txtCreditorDate5.Name = "txtCreditorDate5"
        Me.txtCreditorDate5.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate5.TabIndex = 131
        '
        'txtAppCourtCosts6
        '
        Me.txtAppCourtCosts6.Location = New System.Drawing.Point(463, 406)
        Me.txtAppCourtCosts6.Name = "txtAppCourtCosts6"
        Me.txtAppCourtCosts6.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts6.TabIndex = 132
        '
        'txtAppCreditorFees6
        '
        Me.txtAppCreditorFees6.Location = New System.Drawing.Point(576, 406)
        Me.txtAppCreditorFees6.Name = "txtAppCreditorFees6"
        Me.txtAppCreditorFees6.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees6.TabIndex = 133
        '
        'txtAppPrincipal6
        '
        Me.txtAppPrincipal6.Location = New System.Drawing.Point(697, 406)
        Me.txtAppPrincipal6.Name = "txtAppPrincipal6"
        Me.txtAppPrincipal6.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal6.TabIndex = 134
        '
        'cboCPaidTo6
        '
        Me.cboCPaidTo6.Location = New System.Drawing.Point(796, 406)
        Me.cboCPaidTo6.Name = "cboCPaidTo6"
        Me.cboCPaidTo6.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo6.TabIndex = 135
        '
        'txtAppDescription6
        '
        Me.txtAppDescription6.Location = New System.Drawing.Point(950, 406)
        Me.txtAppDescription6.Name = "txtAppDescription6"
        Me.txtAppDescription6.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription6.TabIndex = 136
        '
        'txtCreditorDate6
        '
        Me.txtCreditorDate6.Location = New System.Drawing.Point(1114, 406)
        Me.txtCreditorDate6.Name = "txtCreditorDate6"
        Me.txtCreditorDate6.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate6.TabIndex = 137
        '
        'txtAppCourtCosts7
        '
        Me.txtAppCourtCosts7.Location = New System.Drawing.Point(463, 428)
        Me.txtAppCourtCosts7.Name = "txtAppCourtCosts7"
        Me.txtAppCourtCosts7.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts7.TabIndex = 138
        '
        'txtAppCreditorFees7
        '
        Me.txtAppCreditorFees7.Location = New System.Drawing.Point(576, 428)
        Me.txtAppCreditorFees7.Name = "txtAppCreditorFees7"
        Me.txtAppCreditorFees7.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees7.TabIndex = 139
        '
        'txtAppPrincipal7
        '
        Me.txtAppPrincipal7.Location = New System.Drawing.Point(697, 428)
        Me.txtAppPrincipal7.Name = "txtAppPrincipal7"
        Me.txtAppPrincipal7.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal7.TabIndex = 140
        '
        'cboCPaidTo7
        '
        Me.cboCPaidTo7.Location = New System.Drawing.Point(796, 428)
        Me.cboCPaidTo7.Name = "cboCPaidTo7"
        Me.cboCPaidTo7.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo7.TabIndex = 141
        '
        'txtAppDescription7
        '
        Me.txtAppDescription7.Location = New System.Drawing.Point(950, 428)
        Me.txtAppDescription7.Name = "txtAppDescription7"
        Me.txtAppDescription7.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription7.TabIndex = 142
        '
        'txtCreditorDate7
        '
        Me.txtCreditorDate7.Location = New System.Drawing.Point(1114, 428)
        Me.txtCreditorDate7.Name = "txtCreditorDate7"
        Me.txtCreditorDate7.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate7.TabIndex = 143
        '
        'txtAppCourtCosts8
        '
        Me.txtAppCourtCosts8.Location = New System.Drawing.Point(463, 450)
        Me.txtAppCourtCosts8.Name = "txtAppCourtCosts8"
        Me.txtAppCourtCosts8.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts8.TabIndex = 144
        '
        'txtAppCreditorFees8
        '
        Me.txtAppCreditorFees8.Location = New System.Drawing.Point(576, 450)
        Me.txtAppCreditorFees8.Name = "txtAppCreditorFees8"
        Me.txtAppCreditorFees8.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees8.TabIndex = 145
        '
        'txtAppPrincipal8
        '
        Me.txtAppPrincipal8.Location = New System.Drawing.Point(697, 450)
        Me.txtAppPrincipal8.Name = "txtAppPrincipal8"
        Me.txtAppPrincipal8.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal8.TabIndex = 146
        '
        'cboCPaidTo8
        '
        Me.cboCPaidTo8.Location = New System.Drawing.Point(796, 450)
        Me.cboCPaidTo8.Name = "cboCPaidTo8"
        Me.cboCPaidTo8.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo8.TabIndex = 147
        '
        'txtAppDescription8
        '
        Me.txtAppDescription8.Location = New System.Drawing.Point(950, 450)
        Me.txtAppDescription8.Name = "txtAppDescription8"
        Me.txtAppDescription8.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription8.TabIndex = 148
        '
        'txtCreditorDate8
        '
        Me.txtCreditorDate8.Location = New System.Drawing.Point(1114, 450)
        Me.txtCreditorDate8.Name = "txtCreditorDate8"
        Me.txtCreditorDate8.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate8.TabIndex = 149
        '
        'txtAppCourtCosts9
        '
        Me.txtAppCourtCosts9.Location = New System.Drawing.Point(463, 472)
        Me.txtAppCourtCosts9.Name = "txtAppCourtCosts9"
        Me.txtAppCourtCosts9.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts9.TabIndex = 150
        '
        'txtAppCreditorFees9
        '
        Me.txtAppCreditorFees9.Location = New System.Drawing.Point(576, 472)
        Me.txtAppCreditorFees9.Name = "txtAppCreditorFees9"
        Me.txtAppCreditorFees9.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees9.TabIndex = 151
        '
        'txtAppPrincipal9
        '
        Me.txtAppPrincipal9.Location = New System.Drawing.Point(697, 472)
        Me.txtAppPrincipal9.Name = "txtAppPrincipal9"
        Me.txtAppPrincipal9.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal9.TabIndex = 152
        '
        'cboCPaidTo9
        '
        Me.cboCPaidTo9.Location = New System.Drawing.Point(796, 472)
        Me.cboCPaidTo9.Name = "cboCPaidTo9"
        Me.cboCPaidTo9.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo9.TabIndex = 153
        '
        'txtAppDescription9
        '
        Me.txtAppDescription9.Location = New System.Drawing.Point(950, 472)
        Me.txtAppDescription9.Name = "txtAppDescription9"
        Me.txtAppDescription9.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription9.TabIndex = 154
        '
        'txtCreditorDate9
        '
        Me.txtCreditorDate9.Location = New System.Drawing.Point(1114, 472)
        Me.txtCreditorDate9.Name = "txtCreditorDate9"
        Me.txtCreditorDate9.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate9.TabIndex = 155
        '
        'txtAppCourtCosts10
        '
        Me.txtAppCourtCosts10.Location = New System.Drawing.Point(463, 494)
        Me.txtAppCourtCosts10.Name = "txtAppCourtCosts10"
        Me.txtAppCourtCosts10.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts10.TabIndex = 156
        '
        'txtAppCreditorFees10
        '
        Me.txtAppCreditorFees10.Location = New System.Drawing.Point(576, 494)
        Me.txtAppCreditorFees10.Name = "txtAppCreditorFees10"
        Me.txtAppCreditorFees10.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees10.TabIndex = 157
        '
        'txtAppPrincipal10
        '
        Me.txtAppPrincipal10.Location = New System.Drawing.Point(697, 494)
        Me.txtAppPrincipal10.Name = "txtAppPrincipal10"
        Me.txtAppPrincipal10.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal10.TabIndex = 158
        '
        'cboCPaidTo10
        '
        Me.cboCPaidTo10.Location = New System.Drawing.Point(796, 494)
        Me.cboCPaidTo10.Name = "cboCPaidTo10"
        Me.cboCPaidTo10.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo10.TabIndex = 159
        '
        'txtAppDescription10
        '
        Me.txtAppDescription10.Location = New System.Drawing.Point(950, 494)
        Me.txtAppDescription10.Name = "txtAppDescription10"
        Me.txtAppDescription10.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription10.TabIndex = 160
        '
        'txtCreditorDate10
        '
        Me.txtCreditorDate10.Location = New System.Drawing.Point(1114, 494)
        Me.txtCreditorDate10.Name = "txtCreditorDate10"
        Me.txtCreditorDate10.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate10.TabIndex = 161
        '
        'txtAppCourtCosts11
        '
        Me.txtAppCourtCosts11.Location = New System.Drawing.Point(463, 516)
        Me.txtAppCourtCosts11.Name = "txtAppCourtCosts11"
        Me.txtAppCourtCosts11.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts11.TabIndex = 162
        '
        'txtAppCreditorFees11
        '
        Me.txtAppCreditorFees11.Location = New System.Drawing.Point(576, 516)
        Me.txtAppCreditorFees11.Name = "txtAppCreditorFees11"
        Me.txtAppCreditorFees11.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees11.TabIndex = 163
        '
        'txtAppPrincipal11
        '
        Me.txtAppPrincipal11.Location = New System.Drawing.Point(697, 516)
        Me.txtAppPrincipal11.Name = "txtAppPrincipal11"
        Me.txtAppPrincipal11.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal11.TabIndex = 164
        '
        'cboCPaidTo11
        '
        Me.cboCPaidTo11.Location = New System.Drawing.Point(796, 516)
        Me.cboCPaidTo11.Name = "cboCPaidTo11"
        Me.cboCPaidTo11.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo11.TabIndex = 165
        '
        'txtAppDescription11
        '
        Me.txtAppDescription11.Location = New System.Drawing.Point(950, 516)
        Me.txtAppDescription11.Name = "txtAppDescription11"
        Me.txtAppDescription11.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription11.TabIndex = 166
        '
        'txtCreditorDate11
        '
        Me.txtCreditorDate11.Location = New System.Drawing.Point(1114, 516)
        Me.txtCreditorDate11.Name = "txtCreditorDate11"
        Me.txtCreditorDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate11.TabIndex = 167
        '
        'txtAppCourtCosts12
        '
        Me.txtAppCourtCosts12.Location = New System.Drawing.Point(463, 538)
        Me.txtAppCourtCosts12.Name = "txtAppCourtCosts12"
        Me.txtAppCourtCosts12.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCourtCosts12.TabIndex = 168
        '
        'txtAppCreditorFees12
        '
        Me.txtAppCreditorFees12.Location = New System.Drawing.Point(576, 538)
        Me.txtAppCreditorFees12.Name = "txtAppCreditorFees12"
        Me.txtAppCreditorFees12.Size = New System.Drawing.Size(95, 20)
        Me.txtAppCreditorFees12.TabIndex = 169
        '
        'txtAppPrincipal12
        '
        Me.txtAppPrincipal12.Location = New System.Drawing.Point(697, 538)
        Me.txtAppPrincipal12.Name = "txtAppPrincipal12"
        Me.txtAppPrincipal12.Size = New System.Drawing.Size(95, 20)
        Me.txtAppPrincipal12.TabIndex = 170
        '
        'cboCPaidTo12
        '
        Me.cboCPaidTo12.Location = New System.Drawing.Point(796, 538)
        Me.cboCPaidTo12.Name = "cboCPaidTo12"
        Me.cboCPaidTo12.Size = New System.Drawing.Size(150, 20)
        Me.cboCPaidTo12.TabIndex = 171
        '
        'txtAppDescription12
        '
        Me.txtAppDescription12.Location = New System.Drawing.Point(950, 538)
        Me.txtAppDescription12.Name = "txtAppDescription12"
        Me.txtAppDescription12.Size = New System.Drawing.Size(160, 20)
        Me.txtAppDescription12.TabIndex = 172
        '
        'txtCreditorDate12
        '
        Me.txtCreditorDate12.Location = New System.Drawing.Point(1114, 538)
        Me.txtCreditorDate12.Name = "txtCreditorDate12"
        Me.txtCreditorDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtCreditorDate12.TabIndex = 173
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(6, 578)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(95, 18)
        Me.Label64.TabIndex = 174
        Me.Label64.Text = "Owed Creditor"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(125, 578)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(150, 18)
        Me.Label65.TabIndex = 175
        Me.Label65.Text = "Debtor Pay"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(279, 578)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(95, 18)
        Me.Label66.TabIndex = 176
        Me.Label66.Text = "Court Costs"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(378, 578)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(95, 18)
        Me.Label72.TabIndex = 177
        Me.Label72.Text = "Creditor Fees"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(477, 578)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(76, 18)
        Me.Label73.TabIndex = 178
        Me.Label73.Text = "Date"
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(557, 578)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(95, 18)
        Me.Label74.TabIndex = 179
        Me.Label74.Text = "Paid By"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(656, 578)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(95, 18)
        Me.Label75.TabIndex = 180
        Me.Label75.Text = "Payment"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(755, 578)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(95, 18)
        Me.Label76.TabIndex = 181
        Me.Label76.Text = "Rebate"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(854, 578)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(95, 18)
        Me.Label77.TabIndex = 182
        Me.Label77.Text = "Recovery Fees"
        '
        'lblOwedCreditor11
        '
        Me.lblOwedCreditor11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor11.Location = New System.Drawing.Point(6, 596)
        Me.lblOwedCreditor11.Name = "lblOwedCreditor11"
        Me.lblOwedCreditor11.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor11.TabIndex = 183
        '
        'cboDebtorPay1
        '
        Me.cboDebtorPay1.Location = New System.Drawing.Point(125, 596)
        Me.cboDebtorPay1.Name = "cboDebtorPay1"
        Me.cboDebtorPay1.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorPay1.TabIndex = 184
        '
        'txtCourtCosts1
        '
        Me.txtCourtCosts1.Location = New System.Drawing.Point(279, 596)
        Me.txtCourtCosts1.Name = "txtCourtCosts1"
        Me.txtCourtCosts1.Size = New System.Drawing.Size(95, 20)
        Me.txtCourtCosts1.TabIndex = 185
        '
        'txtCreditorFees1
        '
        Me.txtCreditorFees1.Location = New System.Drawing.Point(378, 596)
        Me.txtCreditorFees1.Name = "txtCreditorFees1"
        Me.txtCreditorFees1.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorFees1.TabIndex = 186
        '
        'txtDate1
        '
        Me.txtDate1.Location = New System.Drawing.Point(477, 596)
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtDate1.TabIndex = 187
        '
        'txtPaidBy1
        '
        Me.txtPaidBy1.Location = New System.Drawing.Point(557, 596)
        Me.txtPaidBy1.Name = "txtPaidBy1"
        Me.txtPaidBy1.Size = New System.Drawing.Size(95, 20)
        Me.txtPaidBy1.TabIndex = 188
        '
        'txtPayment1
        '
        Me.txtPayment1.Location = New System.Drawing.Point(656, 596)
        Me.txtPayment1.Name = "txtPayment1"
        Me.txtPayment1.Size = New System.Drawing.Size(95, 20)
        Me.txtPayment1.TabIndex = 189
        '
        'txtRebate1
        '
        Me.txtRebate1.Location = New System.Drawing.Point(755, 596)
        Me.txtRebate1.Name = "txtRebate1"
        Me.txtRebate1.Size = New System.Drawing.Size(95, 20)
        Me.txtRebate1.TabIndex = 190
        '
        'txtRecoveryFees1
        '
        Me.txtRecoveryFees1.Location = New System.Drawing.Point(854, 596)
        Me.txtRecoveryFees1.Name = "txtRecoveryFees1"
        Me.txtRecoveryFees1.Size = New System.Drawing.Size(95, 20)
        Me.txtRecoveryFees1.TabIndex = 191
        '
        'lblOwedCreditor12
        '
        Me.lblOwedCreditor12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor12.Location = New System.Drawing.Point(6, 618)
        Me.lblOwedCreditor12.Name = "lblOwedCreditor12"
        Me.lblOwedCreditor12.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor12.TabIndex = 192
        '
        'cboDebtorPay2
        '
        Me.cboDebtorPay2.Location = New System.Drawing.Point(125, 618)
        Me.cboDebtorPay2.Name = "cboDebtorPay2"
        Me.cboDebtorPay2.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorPay2.TabIndex = 193
        '
        'txtCourtCosts2
        '
        Me.txtCourtCosts2.Location = New System.Drawing.Point(279, 618)
        Me.txtCourtCosts2.Name = "txtCourtCosts2"
        Me.txtCourtCosts2.Size = New System.Drawing.Size(95, 20)
        Me.txtCourtCosts2.TabIndex = 194
        '
        'txtCreditorFees2
        '
        Me.txtCreditorFees2.Location = New System.Drawing.Point(378, 618)
        Me.txtCreditorFees2.Name = "txtCreditorFees2"
        Me.txtCreditorFees2.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorFees2.TabIndex = 195
        '
        'txtDate2
        '
        Me.txtDate2.Location = New System.Drawing.Point(477, 618)
        Me.txtDate2.Name = "txtDate2"
        Me.txtDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtDate2.TabIndex = 196
        '
        'txtPaidBy2
        '
        Me.txtPaidBy2.Location = New System.Drawing.Point(557, 618)
        Me.txtPaidBy2.Name = "txtPaidBy2"
        Me.txtPaidBy2.Size = New System.Drawing.Size(95, 20)
        Me.txtPaidBy2.TabIndex = 197
        '
        'txtPayment2
        '
        Me.txtPayment2.Location = New System.Drawing.Point(656, 618)
        Me.txtPayment2.Name = "txtPayment2"
        Me.txtPayment2.Size = New System.Drawing.Size(95, 20)
        Me.txtPayment2.TabIndex = 198
        '
        'txtRebate2
        '
        Me.txtRebate2.Location = New System.Drawing.Point(755, 618)
        Me.txtRebate2.Name = "txtRebate2"
        Me.txtRebate2.Size = New System.Drawing.Size(95, 20)
        Me.txtRebate2.TabIndex = 199
        '
        'txtRecoveryFees2
        '
        Me.txtRecoveryFees2.Location = New System.Drawing.Point(854, 618)
        Me.txtRecoveryFees2.Name = "txtRecoveryFees2"
        Me.txtRecoveryFees2.Size = New System.Drawing.Size(95, 20)
        Me.txtRecoveryFees2.TabIndex = 200
        '
        'lblOwedCreditor13
        '
        Me.lblOwedCreditor13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor13.Location = New System.Drawing.Point(6, 640)
        Me.lblOwedCreditor13.Name = "lblOwedCreditor13"
        Me.lblOwedCreditor13.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor13.TabIndex = 201
        '
        'cboDebtorPay3
        '
        Me.cboDebtorPay3.Location = New System.Drawing.Point(125, 640)
        Me.cboDebtorPay3.Name = "cboDebtorPay3"
        Me.cboDebtorPay3.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorPay3.TabIndex = 202
        '
        'txtCourtCosts3
        '
        Me.txtCourtCosts3.Location = New System.Drawing.Point(279, 640)
        Me.txtCourtCosts3.Name = "txtCourtCosts3"
        Me.txtCourtCosts3.Size = New System.Drawing.Size(95, 20)
        Me.txtCourtCosts3.TabIndex = 203
        '
        'txtCreditorFees3
        '
        Me.txtCreditorFees3.Location = New System.Drawing.Point(378, 640)
        Me.txtCreditorFees3.Name = "txtCreditorFees3"
        Me.txtCreditorFees3.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorFees3.TabIndex = 204
        '
        'txtDate3
        '
        Me.txtDate3.Location = New System.Drawing.Point(477, 640)
        Me.txtDate3.Name = "txtDate3"
        Me.txtDate3.Size = New System.Drawing.Size(76, 20)
        Me.txtDate3.TabIndex = 205
        '
        'txtPaidBy3
        '
        Me.txtPaidBy3.Location = New System.Drawing.Point(557, 640)
        Me.txtPaidBy3.Name = "txtPaidBy3"
        Me.txtPaidBy3.Size = New System.Drawing.Size(95, 20)
        Me.txtPaidBy3.TabIndex = 206
        '
        'txtPayment3
        '
        Me.txtPayment3.Location = New System.Drawing.Point(656, 640)
        Me.txtPayment3.Name = "txtPayment3"
        Me.txtPayment3.Size = New System.Drawing.Size(95, 20)
        Me.txtPayment3.TabIndex = 207
        '
        'txtRebate3
        '
        Me.txtRebate3.Location = New System.Drawing.Point(755, 640)
        Me.txtRebate3.Name = "txtRebate3"
        Me.txtRebate3.Size = New System.Drawing.Size(95, 20)
        Me.txtRebate3.TabIndex = 208
        '
        'txtRecoveryFees3
        '
        Me.txtRecoveryFees3.Location = New System.Drawing.Point(854, 640)
        Me.txtRecoveryFees3.Name = "txtRecoveryFees3"
        Me.txtRecoveryFees3.Size = New System.Drawing.Size(95, 20)
        Me.txtRecoveryFees3.TabIndex = 209
        '
        'lblOwedCreditor14
        '
        Me.lblOwedCreditor14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor14.Location = New System.Drawing.Point(6, 662)
        Me.lblOwedCreditor14.Name = "lblOwedCreditor14"
        Me.lblOwedCreditor14.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor14.TabIndex = 210
        '
        'cboDebtorPay4
        '
        Me.cboDebtorPay4.Location = New System.Drawing.Point(125, 662)
        Me.cboDebtorPay4.Name = "cboDebtorPay4"
        Me.cboDebtorPay4.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorPay4.TabIndex = 211
        '
        'txtCourtCosts4
        '
        Me.txtCourtCosts4.Location = New System.Drawing.Point(279, 662)
        Me.txtCourtCosts4.Name = "txtCourtCosts4"
        Me.txtCourtCosts4.Size = New System.Drawing.Size(95, 20)
        Me.txtCourtCosts4.TabIndex = 212
        '
        'txtCreditorFees4
        '
        Me.txtCreditorFees4.Location = New System.Drawing.Point(378, 662)
        Me.txtCreditorFees4.Name = "txtCreditorFees4"
        Me.txtCreditorFees4.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorFees4.TabIndex = 213
        '
        'txtDate4
        '
        Me.txtDate4.Location = New System.Drawing.Point(477, 662)
        Me.txtDate4.Name = "txtDate4"
        Me.txtDate4.Size = New System.Drawing.Size(76, 20)
        Me.txtDate4.TabIndex = 214
        '
        'txtPaidBy4
        '
        Me.txtPaidBy4.Location = New System.Drawing.Point(557, 662)
        Me.txtPaidBy4.Name = "txtPaidBy4"
        Me.txtPaidBy4.Size = New System.Drawing.Size(95, 20)
        Me.txtPaidBy4.TabIndex = 215
        '
        'txtPayment4
        '
        Me.txtPayment4.Location = New System.Drawing.Point(656, 662)
        Me.txtPayment4.Name = "txtPayment4"
        Me.txtPayment4.Size = New System.Drawing.Size(95, 20)
        Me.txtPayment4.TabIndex = 216
        '
        'txtRebate4
        '
        Me.txtRebate4.Location = New System.Drawing.Point(755, 662)
        Me.txtRebate4.Name = "txtRebate4"
        Me.txtRebate4.Size = New System.Drawing.Size(95, 20)
        Me.txtRebate4.TabIndex = 217
        '
        'txtRecoveryFees4
        '
        Me.txtRecoveryFees4.Location = New System.Drawing.Point(854, 662)
        Me.txtRecoveryFees4.Name = "txtRecoveryFees4"
        Me.txtRecoveryFees4.Size = New System.Drawing.Size(95, 20)
        Me.txtRecoveryFees4.TabIndex = 218
        '
        'lblOwedCreditor21
        '
        Me.lblOwedCreditor21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor21.Location = New System.Drawing.Point(6, 684)
        Me.lblOwedCreditor21.Name = "lblOwedCreditor21"
        Me.lblOwedCreditor21.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor21.TabIndex = 219
        '
        'cboDebtorPay5
        '
        Me.cboDebtorPay5.Location = New System.Drawing.Point(125, 684)
        Me.cboDebtorPay5.Name = "cboDebtorPay5"
        Me.cboDebtorPay5.Size = New System.Drawing.Size(150, 20)
        Me.cboDebtorPay5.TabIndex = 220
        '
        'txtCourtCosts5
        '
        Me.txtCourtCosts5.Location = New System.Drawing.Point(279, 684)
        Me.txtCourtCosts5.Name = "txtCourtCosts5"
        Me.txtCourtCosts5.Size = New System.Drawing.Size(95, 20)
        Me.txtCourtCosts5.TabIndex = 221
        '
        'txtCreditorFees5
        '
        Me.txtCreditorFees5.Location = New System.Drawing.Point(378, 684)
        Me.txtCreditorFees5.Name = "txtCreditorFees5"
        Me.txtCreditorFees5.Size = New System.Drawing.Size(95, 20)
        Me.txtCreditorFees5.TabIndex = 222
        '
        'txtDate5
        '
        Me.txtDate5.Location = New System.Drawing.Point(477, 684)
        Me.txtDate5.Name = "txtDate5"
        Me.txtDate5.Size = New System.Drawing.Size(76, 20)
        Me.txtDate5.TabIndex = 223
        '
        'txtPaidBy5
        '
        Me.txtPaidBy5.Location = New System.Drawing.Point(557, 684)
        Me.txtPaidBy5.Name = "txtPaidBy5"
        Me.txtPaidBy5.Size = New System.Drawing.Size(95, 20)
        Me.txtPaidBy5.TabIndex = 224
        '
        'txtPayment5
        '
        Me.txtPayment5.Location = New System.Drawing.Point(656, 684)
        Me.txtPayment5.Name = "txtPayment5"
        Me.txtPayment5.Size = New System.Drawing.Size(95, 20)
        Me.txtPayment5.TabIndex = 225
        '
        'txtRebate5
        '
        Me.txtRebate5.Location = New System.Drawing.Point(755, 684)
        Me.txtRebate5.Name = "txtRebate5"
        Me.txtRebate5.Size = New System.Drawing.Size(95, 20)
        Me.txtRebate5.TabIndex = 226
        '
        'txtRecoveryFees5
        '
        Me.txtRecoveryFees5.Location = New System.Drawing.Point(854, 684)
        Me.txtRecoveryFees5.Name = "txtRecoveryFees5"
        Me.txtRecoveryFees5.Size = New System.Drawing.Size(95, 20)
        Me.txtRecoveryFees5.TabIndex = 227
        '
        'lblOwedCreditor22
        '
        Me.lblOwedCreditor22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor22.Location = New System.Drawing.Point(6, 706)
        Me.lblOwedCreditor22.Name = "lblOwedCreditor22"
        Me.lblOwedCreditor22.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor22.TabIndex = 228
        '
        'lblOwedCreditor23
        '
        Me.lblOwedCreditor23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor23.Location = New System.Drawing.Point(6, 728)
        Me.lblOwedCreditor23.Name = "lblOwedCreditor23"
        Me.lblOwedCreditor23.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor23.TabIndex = 229
        '
        'lblOwedCreditor24
        '
        Me.lblOwedCreditor24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor24.Location = New System.Drawing.Point(6, 750)
        Me.lblOwedCreditor24.Name = "lblOwedCreditor24"
        Me.lblOwedCreditor24.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor24.TabIndex = 230
        '
        'lblOwedCreditor25
        '
        Me.lblOwedCreditor25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwedCreditor25.Location = New System.Drawing.Point(6, 772)
        Me.lblOwedCreditor25.Name = "lblOwedCreditor25"
        Me.lblOwedCreditor25.Size = New System.Drawing.Size(90, 20)
        Me.lblOwedCreditor25.TabIndex = 231
        '
        'TabExpenses
        '
        Me.TabExpenses.AutoScroll = True
        Me.TabExpenses.Controls.Add(Me.lblAdjustedTotalExpenses)
        Me.TabExpenses.Controls.Add(Me.lblTotalExpenses)
        Me.TabExpenses.Controls.Add(Me.lblTotalNonExpenses)
        Me.TabExpenses.Controls.Add(Me.lbl75)
        Me.TabExpenses.Controls.Add(Me.lbl76)
        Me.TabExpenses.Controls.Add(Me.lbl79)
        Me.TabExpenses.Controls.Add(Me.lbl80)
        Me.TabExpenses.Controls.Add(Me.lbl81)
        Me.TabExpenses.Controls.Add(Me.lbl131)
        Me.TabExpenses.Controls.Add(Me.lbl136)
        Me.TabExpenses.Controls.Add(Me.lbl137)
        Me.TabExpenses.Controls.Add(Me.lbl140)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate1)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount1)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate1)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo1)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate1)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount1)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate1)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo1)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate2)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount2)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate2)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo2)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate2)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount2)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate2)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo2)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate3)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount3)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate3)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo3)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate3)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount3)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate3)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo3)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate4)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount4)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate4)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo4)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate4)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount4)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate4)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo4)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate5)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount5)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate5)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo5)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate5)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount5)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate5)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo5)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate6)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount6)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate6)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo6)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate6)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount6)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate6)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo6)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate7)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount7)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate7)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo7)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate7)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount7)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate7)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo7)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate8)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount8)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate8)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo8)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate8)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount8)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate8)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo8)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate9)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount9)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate9)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo9)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate9)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount9)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate9)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo9)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate10)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount10)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate10)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo10)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate10)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount10)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate10)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo10)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate11)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount11)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate11)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo11)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate11)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount11)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate11)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo11)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate12)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount12)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate12)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo12)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate12)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount12)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate12)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo12)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate13)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount13)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate13)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo13)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate13)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount13)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate13)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo13)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate14)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount14)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate14)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo14)
        Me.TabExpenses.Controls.Add(Me.PickNonExpenseDate14)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseAmount14)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseDate14)
        Me.TabExpenses.Controls.Add(Me.txtNonExpenseMemo14)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate15)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount15)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate15)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo15)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate16)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount16)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate16)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo16)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate17)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount17)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate17)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo17)
        Me.TabExpenses.Controls.Add(Me.PickExpenseDate18)
        Me.TabExpenses.Controls.Add(Me.txtExpenseAmount18)
        Me.TabExpenses.Controls.Add(Me.txtExpenseDate18)
        Me.TabExpenses.Controls.Add(Me.txtExpenseMemo18)
        Me.TabExpenses.Name = "TabExpenses"
        Me.TabExpenses.Padding = New System.Windows.Forms.Padding(3)
        Me.TabExpenses.TabIndex = 6
        Me.TabExpenses.Text = "Expenses"
        Me.TabExpenses.UseVisualStyleBackColor = True
        '
        'lblAdjustedTotalExpenses
        '
        Me.lblAdjustedTotalExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdjustedTotalExpenses.Location = New System.Drawing.Point(176, 6)
        Me.lblAdjustedTotalExpenses.Name = "lblAdjustedTotalExpenses"
        Me.lblAdjustedTotalExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblAdjustedTotalExpenses.TabIndex = 0
        '
        'lblTotalExpenses
        '
        Me.lblTotalExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalExpenses.Location = New System.Drawing.Point(384, 6)
        Me.lblTotalExpenses.Name = "lblTotalExpenses"
        Me.lblTotalExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalExpenses.TabIndex = 1
        '
        'lblTotalNonExpenses
        '
        Me.lblTotalNonExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalNonExpenses.Location = New System.Drawing.Point(620, 6)
        Me.lblTotalNonExpenses.Name = "lblTotalNonExpenses"
        Me.lblTotalNonExpenses.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalNonExpenses.TabIndex = 2
        '
        'lbl75
        '
        Me.lbl75.Location = New System.Drawing.Point(6, 9)
        Me.lbl75.Name = "lbl75"
        Me.lbl75.Size = New System.Drawing.Size(168, 18)
        Me.lbl75.TabIndex = 3
        Me.lbl75.Text = "Adjusted Total Expenses"
        '
        'lbl76
        '
        Me.lbl76.Location = New System.Drawing.Point(276, 9)
        Me.lbl76.Name = "lbl76"
        Me.lbl76.Size = New System.Drawing.Size(106, 18)
        Me.lbl76.TabIndex = 4
        Me.lbl76.Text = "Total Expenses"
        '
        'lbl79
        '
        Me.lbl79.Location = New System.Drawing.Point(484, 9)
        Me.lbl79.Name = "lbl79"
        Me.lbl79.Size = New System.Drawing.Size(134, 18)
        Me.lbl79.TabIndex = 5
        Me.lbl79.Text = "Total Non Expenses"
        '
        'lbl80
        '
        Me.lbl80.Location = New System.Drawing.Point(110, 38)
        Me.lbl80.Name = "lbl80"
        Me.lbl80.Size = New System.Drawing.Size(102, 18)
        Me.lbl80.TabIndex = 6
        Me.lbl80.Text = "Expense Amount"
        '
        'lbl81
        '
        Me.lbl81.Location = New System.Drawing.Point(216, 38)
        Me.lbl81.Name = "lbl81"
        Me.lbl81.Size = New System.Drawing.Size(88, 18)
        Me.lbl81.TabIndex = 7
        Me.lbl81.Text = "Expense Date"
        '
        'lbl131
        '
        Me.lbl131.Location = New System.Drawing.Point(308, 38)
        Me.lbl131.Name = "lbl131"
        Me.lbl131.Size = New System.Drawing.Size(160, 18)
        Me.lbl131.TabIndex = 8
        Me.lbl131.Text = "Expense Memo"
        '
        'lbl136
        '
        Me.lbl136.Location = New System.Drawing.Point(592, 38)
        Me.lbl136.Name = "lbl136"
        Me.lbl136.Size = New System.Drawing.Size(117, 18)
        Me.lbl136.TabIndex = 9
        Me.lbl136.Text = "Non Expense Amount"
        '
        'lbl137
        '
        Me.lbl137.Location = New System.Drawing.Point(713, 38)
        Me.lbl137.Name = "lbl137"
        Me.lbl137.Size = New System.Drawing.Size(98, 18)
        Me.lbl137.TabIndex = 10
        Me.lbl137.Text = "Non Expense Date"
        '
        'lbl140
        '
        Me.lbl140.Location = New System.Drawing.Point(815, 38)
        Me.lbl140.Name = "lbl140"
        Me.lbl140.Size = New System.Drawing.Size(160, 18)
        Me.lbl140.TabIndex = 11
        Me.lbl140.Text = "Non Expense Memo"
        '
        'PickExpenseDate1
        '
        Me.PickExpenseDate1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate1.Location = New System.Drawing.Point(6, 56)
        Me.PickExpenseDate1.Name = "PickExpenseDate1"
        Me.PickExpenseDate1.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate1.TabIndex = 12
        '
        'txtExpenseAmount1
        '
        Me.txtExpenseAmount1.Location = New System.Drawing.Point(110, 56)
        Me.txtExpenseAmount1.Name = "txtExpenseAmount1"
        Me.txtExpenseAmount1.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount1.TabIndex = 13
        '
        'txtExpenseDate1
        '
        Me.txtExpenseDate1.Location = New System.Drawing.Point(216, 56)
        Me.txtExpenseDate1.Name = "txtExpenseDate1"
        Me.txtExpenseDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate1.TabIndex = 14
        '
        'txtExpenseMemo1
        '
        Me.txtExpenseMemo1.Location = New System.Drawing.Point(308, 56)
        Me.txtExpenseMemo1.Name = "txtExpenseMemo1"
        Me.txtExpenseMemo1.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo1.TabIndex = 15
        '
        'PickNonExpenseDate1
        '
        Me.PickNonExpenseDate1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate1.Location = New System.Drawing.Point(472, 56)
        Me.PickNonExpenseDate1.Name = "PickNonExpenseDate1"
        Me.PickNonExpenseDate1.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate1.TabIndex = 16
        '
        'txtNonExpenseAmount1
        '
        Me.txtNonExpenseAmount1.Location = New System.Drawing.Point(592, 56)
        Me.txtNonExpenseAmount1.Name = "txtNonExpenseAmount1"
        Me.txtNonExpenseAmount1.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount1.TabIndex = 17
        '
        'txtNonExpenseDate1
        '
        Me.txtNonExpenseDate1.Location = New System.Drawing.Point(713, 56)
        Me.txtNonExpenseDate1.Name = "txtNonExpenseDate1"
        Me.txtNonExpenseDate1.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate1.TabIndex = 18
        '
        'txtNonExpenseMemo1
        '
        Me.txtNonExpenseMemo1.Location = New System.Drawing.Point(815, 56)
        Me.txtNonExpenseMemo1.Name = "txtNonExpenseMemo1"
        Me.txtNonExpenseMemo1.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo1.TabIndex = 19
        '
        'PickExpenseDate2
        '
        Me.PickExpenseDate2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate2.Location = New System.Drawing.Point(6, 78)
        Me.PickExpenseDate2.Name = "PickExpenseDate2"
        Me.PickExpenseDate2.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate2.TabIndex = 20
        '
        'txtExpenseAmount2
        '
        Me.txtExpenseAmount2.Location = New System.Drawing.Point(110, 78)
        Me.txtExpenseAmount2.Name = "txtExpenseAmount2"
        Me.txtExpenseAmount2.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount2.TabIndex = 21
        '
        'txtExpenseDate2
        '
        Me.txtExpenseDate2.Location = New System.Drawing.Point(216, 78)
        Me.txtExpenseDate2.Name = "txtExpenseDate2"
        Me.txtExpenseDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate2.TabIndex = 22
        '
        'txtExpenseMemo2
        '
        Me.txtExpenseMemo2.Location = New System.Drawing.Point(308, 78)
        Me.txtExpenseMemo2.Name = "txtExpenseMemo2"
        Me.txtExpenseMemo2.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo2.TabIndex = 23
        '
        'PickNonExpenseDate2
        '
        Me.PickNonExpenseDate2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate2.Location = New System.Drawing.Point(472, 78)
        Me.PickNonExpenseDate2.Name = "PickNonExpenseDate2"
        Me.PickNonExpenseDate2.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate2.TabIndex = 24
        '
        'txtNonExpenseAmount2
        '
        Me.txtNonExpenseAmount2.Location = New System.Drawing.Point(592, 78)
        Me.txtNonExpenseAmount2.Name = "txtNonExpenseAmount2"
        Me.txtNonExpenseAmount2.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount2.TabIndex = 25
        '
        'txtNonExpenseDate2
        '
        Me.txtNonExpenseDate2.Location = New System.Drawing.Point(713, 78)
        Me.txtNonExpenseDate2.Name = "txtNonExpenseDate2"
        Me.txtNonExpenseDate2.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate2.TabIndex = 26
        '
        'txtNonExpenseMemo2
        '
        Me.txtNonExpenseMemo2.Location = New System.Drawing.Point(815, 78)
        Me.txtNonExpenseMemo2.Name = "txtNonExpenseMemo2"
        Me.txtNonExpenseMemo2.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo2.TabIndex = 27
        '
        'PickExpenseDate3
        '
        Me.PickExpenseDate3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate3.Location = New System.Drawing.Point(6, 100)
        Me.PickExpenseDate3.Name = "PickExpenseDate3"
        Me.PickExpenseDate3.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate3.TabIndex = 28
        '
        'txtExpenseAmount3
        '
        Me.txtExpenseAmount3.Location = New System.Drawing.Point(110, 100)
        Me.txtExpenseAmount3.Name = "txtExpenseAmount3"
        Me.txtExpenseAmount3.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount3.TabIndex = 29
        '
        'txtExpenseDate3
        '
        Me.txtExpenseDate3.Location = New System.Drawing.Point(216, 100)
        Me.txtExpenseDate3.Name = "txtExpenseDate3"
        Me.txtExpenseDate3.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate3.TabIndex = 30
        '
        'txtExpenseMemo3
        '
        Me.txtExpenseMemo3.Location = New System.Drawing.Point(308, 100)
        Me.txtExpenseMemo3.Name = "txtExpenseMemo3"
        Me.txtExpenseMemo3.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo3.TabIndex = 31
        '
        'PickNonExpenseDate3
        '
        Me.PickNonExpenseDate3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate3.Location = New System.Drawing.Point(472, 100)
        Me.PickNonExpenseDate3.Name = "PickNonExpenseDate3"
        Me.PickNonExpenseDate3.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate3.TabIndex = 32
        '
        'txtNonExpenseAmount3
        '
        Me.txtNonExpenseAmount3.Location = New System.Drawing.Point(592, 100)
        Me.txtNonExpenseAmount3.Name = "txtNonExpenseAmount3"
        Me.txtNonExpenseAmount3.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount3.TabIndex = 33
        '
        'txtNonExpenseDate3
        '
        Me.txtNonExpenseDate3.Location = New System.Drawing.Point(713, 100)
        Me.txtNonExpenseDate3.Name = "txtNonExpenseDate3"
        Me.txtNonExpenseDate3.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate3.TabIndex = 34
        '
        'txtNonExpenseMemo3
        '
        Me.txtNonExpenseMemo3.Location = New System.Drawing.Point(815, 100)
        Me.txtNonExpenseMemo3.Name = "txtNonExpenseMemo3"
        Me.txtNonExpenseMemo3.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo3.TabIndex = 35
        '
        'PickExpenseDate4
        '
        Me.PickExpenseDate4.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate4.Location = New System.Drawing.Point(6, 122)
        Me.PickExpenseDate4.Name = "PickExpenseDate4"
        Me.PickExpenseDate4.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate4.TabIndex = 36
        '
        'txtExpenseAmount4
        '
        Me.txtExpenseAmount4.Location = New System.Drawing.Point(110, 122)
        Me.txtExpenseAmount4.Name = "txtExpenseAmount4"
        Me.txtExpenseAmount4.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount4.TabIndex = 37
        '
        'txtExpenseDate4
        '
        Me.txtExpenseDate4.Location = New System.Drawing.Point(216, 122)
        Me.txtExpenseDate4.Name = "txtExpenseDate4"
        Me.txtExpenseDate4.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate4.TabIndex = 38
        '
        'txtExpenseMemo4
        '
        Me.txtExpenseMemo4.Location = New System.Drawing.Point(308, 122)
        Me.txtExpenseMemo4.Name = "txtExpenseMemo4"
        Me.txtExpenseMemo4.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo4.TabIndex = 39
        '
        'PickNonExpenseDate4
        '
        Me.PickNonExpenseDate4.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate4.Location = New System.Drawing.Point(472, 122)
        Me.PickNonExpenseDate4.Name = "PickNonExpenseDate4"
        Me.PickNonExpenseDate4.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate4.TabIndex = 40
        '
        'txtNonExpenseAmount4
        '
        Me.txtNonExpenseAmount4.Location = New System.Drawing.Point(592, 122)
        Me.txtNonExpenseAmount4.Name = "txtNonExpenseAmount4"
        Me.txtNonExpenseAmount4.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount4.TabIndex = 41
        '
        'txtNonExpenseDate4
        '
        Me.txtNonExpenseDate4.Location = New System.Drawing.Point(713, 122)
        Me.txtNonExpenseDate4.Name = "txtNonExpenseDate4"
        Me.txtNonExpenseDate4.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate4.TabIndex = 42
        '
        'txtNonExpenseMemo4
        '
        Me.txtNonExpenseMemo4.Location = New System.Drawing.Point(815, 122)
        Me.txtNonExpenseMemo4.Name = "txtNonExpenseMemo4"
        Me.txtNonExpenseMemo4.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo4.TabIndex = 43
        '
        'PickExpenseDate5
        '
        Me.PickExpenseDate5.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate5.Location = New System.Drawing.Point(6, 144)
        Me.PickExpenseDate5.Name = "PickExpenseDate5"
        Me.PickExpenseDate5.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate5.TabIndex = 44
        '
        'txtExpenseAmount5
        '
        Me.txtExpenseAmount5.Location = New System.Drawing.Point(110, 144)
        Me.txtExpenseAmount5.Name = "txtExpenseAmount5"
        Me.txtExpenseAmount5.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount5.TabIndex = 45
        '
        'txtExpenseDate5
        '
        Me.txtExpenseDate5.Location = New System.Drawing.Point(216, 144)
        Me.txtExpenseDate5.Name = "txtExpenseDate5"
        Me.txtExpenseDate5.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate5.TabIndex = 46
        '
        'txtExpenseMemo5
        '
        Me.txtExpenseMemo5.Location = New System.Drawing.Point(308, 144)
        Me.txtExpenseMemo5.Name = "txtExpenseMemo5"
        Me.txtExpenseMemo5.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo5.TabIndex = 47
        '
        'PickNonExpenseDate5
        '
        Me.PickNonExpenseDate5.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate5.Location = New System.Drawing.Point(472, 144)
        Me.PickNonExpenseDate5.Name = "PickNonExpenseDate5"
        Me.PickNonExpenseDate5.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate5.TabIndex = 48
        '
        'txtNonExpenseAmount5
        '
        Me.txtNonExpenseAmount5.Location = New System.Drawing.Point(592, 144)
        Me.txtNonExpenseAmount5.Name = "txtNonExpenseAmount5"
        Me.txtNonExpenseAmount5.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount5.TabIndex = 49
        '
        'txtNonExpenseDate5
        '
        Me.txtNonExpenseDate5.Location = New System.Drawing.Point(713, 144)
        Me.txtNonExpenseDate5.Name = "txtNonExpenseDate5"
        Me.txtNonExpenseDate5.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate5.TabIndex = 50
        '
        'txtNonExpenseMemo5
        '
        Me.txtNonExpenseMemo5.Location = New System.Drawing.Point(815, 144)
        Me.txtNonExpenseMemo5.Name = "txtNonExpenseMemo5"
        Me.txtNonExpenseMemo5.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo5.TabIndex = 51
        '
        'PickExpenseDate6
        '
        Me.PickExpenseDate6.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate6.Location = New System.Drawing.Point(6, 166)
        Me.PickExpenseDate6.Name = "PickExpenseDate6"
        Me.PickExpenseDate6.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate6.TabIndex = 52
        '
        'txtExpenseAmount6
        '
        Me.txtExpenseAmount6.Location = New System.Drawing.Point(110, 166)
        Me.txtExpenseAmount6.Name = "txtExpenseAmount6"
        Me.txtExpenseAmount6.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount6.TabIndex = 53
        '
        'txtExpenseDate6
        '
        Me.txtExpenseDate6.Location = New System.Drawing.Point(216, 166)
        Me.txtExpenseDate6.Name = "txtExpenseDate6"
        Me.txtExpenseDate6.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate6.TabIndex = 54
        '
        'txtExpenseMemo6
        '
        Me.txtExpenseMemo6.Location = New System.Drawing.Point(308, 166)
        Me.txtExpenseMemo6.Name = "txtExpenseMemo6"
        Me.txtExpenseMemo6.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo6.TabIndex = 55
        '
        'PickNonExpenseDate6
        '
        Me.PickNonExpenseDate6.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate6.Location = New System.Drawing.Point(472, 166)
        Me.PickNonExpenseDate6.Name = "PickNonExpenseDate6"
        Me.PickNonExpenseDate6.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate6.TabIndex = 56
        '
        'txtNonExpenseAmount6
        '
        Me.txtNonExpenseAmount6.Location = New System.Drawing.Point(592, 166)
        Me.txtNonExpenseAmount6.Name = "txtNonExpenseAmount6"
        Me.txtNonExpenseAmount6.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount6.TabIndex = 57
        '
        'txtNonExpenseDate6
        '
        Me.txtNonExpenseDate6.Location = New System.Drawing.Point(713, 166)
        Me.txtNonExpenseDate6.Name = "txtNonExpenseDate6"
        Me.txtNonExpenseDate6.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate6.TabIndex = 58
        '
        'txtNonExpenseMemo6
        '
        Me.txtNonExpenseMemo6.Location = New System.Drawing.Point(815, 166)
        Me.txtNonExpenseMemo6.Name = "txtNonExpenseMemo6"
        Me.txtNonExpenseMemo6.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo6.TabIndex = 59
        '
        'PickExpenseDate7
        '
        Me.PickExpenseDate7.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate7.Location = New System.Drawing.Point(6, 188)
        Me.PickExpenseDate7.Name = "PickExpenseDate7"
        Me.PickExpenseDate7.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate7.TabIndex = 60
        '
        'txtExpenseAmount7
        '
        Me.txtExpenseAmount7.Location = New System.Drawing.Point(110, 188)
        Me.txtExpenseAmount7.Name = "txtExpenseAmount7"
        Me.txtExpenseAmount7.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount7.TabIndex = 61
        '
        'txtExpenseDate7
        '
        Me.txtExpenseDate7.Location = New System.Drawing.Point(216, 188)
        Me.txtExpenseDate7.Name = "txtExpenseDate7"
        Me.txtExpenseDate7.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate7.TabIndex = 62
        '
        'txtExpenseMemo7
        '
        Me.txtExpenseMemo7.Location = New System.Drawing.Point(308, 188)
        Me.txtExpenseMemo7.Name = "txtExpenseMemo7"
        Me.txtExpenseMemo7.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo7.TabIndex = 63
        '
        'PickNonExpenseDate7
        '
        Me.PickNonExpenseDate7.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate7.Location = New System.Drawing.Point(472, 188)
        Me.PickNonExpenseDate7.Name = "PickNonExpenseDate7"
        Me.PickNonExpenseDate7.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate7.TabIndex = 64
        '
        'txtNonExpenseAmount7
        '
        Me.txtNonExpenseAmount7.Location = New System.Drawing.Point(592, 188)
        Me.txtNonExpenseAmount7.Name = "txtNonExpenseAmount7"
        Me.txtNonExpenseAmount7.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount7.TabIndex = 65
        '
        'txtNonExpenseDate7
        '
        Me.txtNonExpenseDate7.Location = New System.Drawing.Point(713, 188)
        Me.txtNonExpenseDate7.Name = "txtNonExpenseDate7"
        Me.txtNonExpenseDate7.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate7.TabIndex = 66
        '
        'txtNonExpenseMemo7
        '
        Me.txtNonExpenseMemo7.Location = New System.Drawing.Point(815, 188)
        Me.txtNonExpenseMemo7.Name = "txtNonExpenseMemo7"
        Me.txtNonExpenseMemo7.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo7.TabIndex = 67
        '
        'PickExpenseDate8
        '
        Me.PickExpenseDate8.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate8.Location = New System.Drawing.Point(6, 210)
        Me.PickExpenseDate8.Name = "PickExpenseDate8"
        Me.PickExpenseDate8.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate8.TabIndex = 68
        '
        'txtExpenseAmount8
        '
        Me.txtExpenseAmount8.Location = New System.Drawing.Point(110, 210)
        Me.txtExpenseAmount8.Name = "txtExpenseAmount8"
        Me.txtExpenseAmount8.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount8.TabIndex = 69
        '
        'txtExpenseDate8
        '
        Me.txtExpenseDate8.Location = New System.Drawing.Point(216, 210)
        Me.txtExpenseDate8.Name = "txtExpenseDate8"
        Me.txtExpenseDate8.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate8.TabIndex = 70
        '
        'txtExpenseMemo8
        '
        Me.txtExpenseMemo8.Location = New System.Drawing.Point(308, 210)
        Me.txtExpenseMemo8.Name = "txtExpenseMemo8"
        Me.txtExpenseMemo8.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo8.TabIndex = 71
        '
        'PickNonExpenseDate8
        '
        Me.PickNonExpenseDate8.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate8.Location = New System.Drawing.Point(472, 210)
        Me.PickNonExpenseDate8.Name = "PickNonExpenseDate8"
        Me.PickNonExpenseDate8.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate8.TabIndex = 72
        '
        'txtNonExpenseAmount8
        '
        Me.txtNonExpenseAmount8.Location = New System.Drawing.Point(592, 210)
        Me.txtNonExpenseAmount8.Name = "txtNonExpenseAmount8"
        Me.txtNonExpenseAmount8.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount8.TabIndex = 73
        '
        'txtNonExpenseDate8
        '
        Me.txtNonExpenseDate8.Location = New System.Drawing.Point(713, 210)
        Me.txtNonExpenseDate8.Name = "txtNonExpenseDate8"
        Me.txtNonExpenseDate8.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate8.TabIndex = 74
        '
        'txtNonExpenseMemo8
        '
        Me.txtNonExpenseMemo8.Location = New System.Drawing.Point(815, 210)
        Me.txtNonExpenseMemo8.Name = "txtNonExpenseMemo8"
        Me.txtNonExpenseMemo8.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo8.TabIndex = 75
        '
        'PickExpenseDate9
        '
        Me.PickExpenseDate9.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate9.Location = New System.Drawing.Point(6, 232)
        Me.PickExpenseDate9.Name = "PickExpenseDate9"
        Me.PickExpenseDate9.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate9.TabIndex = 76
        '
        'txtExpenseAmount9
        '
        Me.txtExpenseAmount9.Location = New System.Drawing.Point(110, 232)
        Me.txtExpenseAmount9.Name = "txtExpenseAmount9"
        Me.txtExpenseAmount9.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount9.TabIndex = 77
        '
        'txtExpenseDate9
        '
        Me.txtExpenseDate9.Location = New System.Drawing.Point(216, 232)
        Me.txtExpenseDate9.Name = "txtExpenseDate9"
        Me.txtExpenseDate9.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate9.TabIndex = 78
        '
        'txtExpenseMemo9
        '
        Me.txtExpenseMemo9.Location = New System.Drawing.Point(308, 232)
        Me.txtExpenseMemo9.Name = "txtExpenseMemo9"
        Me.txtExpenseMemo9.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo9.TabIndex = 79
        '
        'PickNonExpenseDate9
        '
        Me.PickNonExpenseDate9.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate9.Location = New System.Drawing.Point(472, 232)
        Me.PickNonExpenseDate9.Name = "PickNonExpenseDate9"
        Me.PickNonExpenseDate9.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate9.TabIndex = 80
        '
        'txtNonExpenseAmount9
        '
        Me.txtNonExpenseAmount9.Location = New System.Drawing.Point(592, 232)
        Me.txtNonExpenseAmount9.Name = "txtNonExpenseAmount9"
        Me.txtNonExpenseAmount9.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount9.TabIndex = 81
        '
        'txtNonExpenseDate9
        '
        Me.txtNonExpenseDate9.Location = New System.Drawing.Point(713, 232)
        Me.txtNonExpenseDate9.Name = "txtNonExpenseDate9"
        Me.txtNonExpenseDate9.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate9.TabIndex = 82
        '
        'txtNonExpenseMemo9
        '
        Me.txtNonExpenseMemo9.Location = New System.Drawing.Point(815, 232)
        Me.txtNonExpenseMemo9.Name = "txtNonExpenseMemo9"
        Me.txtNonExpenseMemo9.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo9.TabIndex = 83
        '
        'PickExpenseDate10
        '
        Me.PickExpenseDate10.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate10.Location = New System.Drawing.Point(6, 254)
        Me.PickExpenseDate10.Name = "PickExpenseDate10"
        Me.PickExpenseDate10.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate10.TabIndex = 84
        '
        'txtExpenseAmount10
        '
        Me.txtExpenseAmount10.Location = New System.Drawing.Point(110, 254)
        Me.txtExpenseAmount10.Name = "txtExpenseAmount10"
        Me.txtExpenseAmount10.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount10.TabIndex = 85
        '
        'txtExpenseDate10
        '
        Me.txtExpenseDate10.Location = New System.Drawing.Point(216, 254)
        Me.txtExpenseDate10.Name = "txtExpenseDate10"
        Me.txtExpenseDate10.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate10.TabIndex = 86
        '
        'txtExpenseMemo10
        '
        Me.txtExpenseMemo10.Location = New System.Drawing.Point(308, 254)
        Me.txtExpenseMemo10.Name = "txtExpenseMemo10"
        Me.txtExpenseMemo10.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo10.TabIndex = 87
        '
        'PickNonExpenseDate10
        '
        Me.PickNonExpenseDate10.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate10.Location = New System.Drawing.Point(472, 254)
        Me.PickNonExpenseDate10.Name = "PickNonExpenseDate10"
        Me.PickNonExpenseDate10.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate10.TabIndex = 88
        '
        'txtNonExpenseAmount10
        '
        Me.txtNonExpenseAmount10.Location = New System.Drawing.Point(592, 254)
        Me.txtNonExpenseAmount10.Name = "txtNonExpenseAmount10"
        Me.txtNonExpenseAmount10.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount10.TabIndex = 89
        '
        'txtNonExpenseDate10
        '
        Me.txtNonExpenseDate10.Location = New System.Drawing.Point(713, 254)
        Me.txtNonExpenseDate10.Name = "txtNonExpenseDate10"
        Me.txtNonExpenseDate10.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate10.TabIndex = 90
        '
        'txtNonExpenseMemo10
        '
        Me.txtNonExpenseMemo10.Location = New System.Drawing.Point(815, 254)
        Me.txtNonExpenseMemo10.Name = "txtNonExpenseMemo10"
        Me.txtNonExpenseMemo10.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo10.TabIndex = 91
        '
        'PickExpenseDate11
        '
        Me.PickExpenseDate11.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate11.Location = New System.Drawing.Point(6, 276)
        Me.PickExpenseDate11.Name = "PickExpenseDate11"
        Me.PickExpenseDate11.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate11.TabIndex = 92
        '
        'txtExpenseAmount11
        '
        Me.txtExpenseAmount11.Location = New System.Drawing.Point(110, 276)
        Me.txtExpenseAmount11.Name = "txtExpenseAmount11"
        Me.txtExpenseAmount11.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount11.TabIndex = 93
        '
        'txtExpenseDate11
        '
        Me.txtExpenseDate11.Location = New System.Drawing.Point(216, 276)
        Me.txtExpenseDate11.Name = "txtExpenseDate11"
        Me.txtExpenseDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate11.TabIndex = 94
        '
        'txtExpenseMemo11
        '
        Me.txtExpenseMemo11.Location = New System.Drawing.Point(308, 276)
        Me.txtExpenseMemo11.Name = "txtExpenseMemo11"
        Me.txtExpenseMemo11.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo11.TabIndex = 95
        '
        'PickNonExpenseDate11
        '
        Me.PickNonExpenseDate11.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate11.Location = New System.Drawing.Point(472, 276)
        Me.PickNonExpenseDate11.Name = "PickNonExpenseDate11"
        Me.PickNonExpenseDate11.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate11.TabIndex = 96
        '
        'txtNonExpenseAmount11
        '
        Me.txtNonExpenseAmount11.Location = New System.Drawing.Point(592, 276)
        Me.txtNonExpenseAmount11.Name = "txtNonExpenseAmount11"
        Me.txtNonExpenseAmount11.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount11.TabIndex = 97
        '
        'txtNonExpenseDate11
        '
        Me.txtNonExpenseDate11.Location = New System.Drawing.Point(713, 276)
        Me.txtNonExpenseDate11.Name = "txtNonExpenseDate11"
        Me.txtNonExpenseDate11.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate11.TabIndex = 98
        '
        'txtNonExpenseMemo11
        '
        Me.txtNonExpenseMemo11.Location = New System.Drawing.Point(815, 276)
        Me.txtNonExpenseMemo11.Name = "txtNonExpenseMemo11"
        Me.txtNonExpenseMemo11.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo11.TabIndex = 99
        '
        'PickExpenseDate12
        '
        Me.PickExpenseDate12.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate12.Location = New System.Drawing.Point(6, 298)
        Me.PickExpenseDate12.Name = "PickExpenseDate12"
        Me.PickExpenseDate12.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate12.TabIndex = 100
        '
        'txtExpenseAmount12
        '
        Me.txtExpenseAmount12.Location = New System.Drawing.Point(110, 298)
        Me.txtExpenseAmount12.Name = "txtExpenseAmount12"
        Me.txtExpenseAmount12.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount12.TabIndex = 101
        '
        'txtExpenseDate12
        '
        Me.txtExpenseDate12.Location = New System.Drawing.Point(216, 298)
        Me.txtExpenseDate12.Name = "txtExpenseDate12"
        Me.txtExpenseDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate12.TabIndex = 102
        '
        'txtExpenseMemo12
        '
        Me.txtExpenseMemo12.Location = New System.Drawing.Point(308, 298)
        Me.txtExpenseMemo12.Name = "txtExpenseMemo12"
        Me.txtExpenseMemo12.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo12.TabIndex = 103
        '
        'PickNonExpenseDate12
        '
        Me.PickNonExpenseDate12.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate12.Location = New System.Drawing.Point(472, 298)
        Me.PickNonExpenseDate12.Name = "PickNonExpenseDate12"
        Me.PickNonExpenseDate12.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate12.TabIndex = 104
        '
        'txtNonExpenseAmount12
        '
        Me.txtNonExpenseAmount12.Location = New System.Drawing.Point(592, 298)
        Me.txtNonExpenseAmount12.Name = "txtNonExpenseAmount12"
        Me.txtNonExpenseAmount12.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount12.TabIndex = 105
        '
        'txtNonExpenseDate12
        '
        Me.txtNonExpenseDate12.Location = New System.Drawing.Point(713, 298)
        Me.txtNonExpenseDate12.Name = "txtNonExpenseDate12"
        Me.txtNonExpenseDate12.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate12.TabIndex = 106
        '
        'txtNonExpenseMemo12
        '
        Me.txtNonExpenseMemo12.Location = New System.Drawing.Point(815, 298)
        Me.txtNonExpenseMemo12.Name = "txtNonExpenseMemo12"
        Me.txtNonExpenseMemo12.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo12.TabIndex = 107
        '
        'PickExpenseDate13
        '
        Me.PickExpenseDate13.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate13.Location = New System.Drawing.Point(6, 320)
        Me.PickExpenseDate13.Name = "PickExpenseDate13"
        Me.PickExpenseDate13.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate13.TabIndex = 108
        '
        'txtExpenseAmount13
        '
        Me.txtExpenseAmount13.Location = New System.Drawing.Point(110, 320)
        Me.txtExpenseAmount13.Name = "txtExpenseAmount13"
        Me.txtExpenseAmount13.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount13.TabIndex = 109
        '
        'txtExpenseDate13
        '
        Me.txtExpenseDate13.Location = New System.Drawing.Point(216, 320)
        Me.txtExpenseDate13.Name = "txtExpenseDate13"
        Me.txtExpenseDate13.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate13.TabIndex = 110
        '
        'txtExpenseMemo13
        '
        Me.txtExpenseMemo13.Location = New System.Drawing.Point(308, 320)
        Me.txtExpenseMemo13.Name = "txtExpenseMemo13"
        Me.txtExpenseMemo13.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo13.TabIndex = 111
        '
        'PickNonExpenseDate13
        '
        Me.PickNonExpenseDate13.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate13.Location = New System.Drawing.Point(472, 320)
        Me.PickNonExpenseDate13.Name = "PickNonExpenseDate13"
        Me.PickNonExpenseDate13.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate13.TabIndex = 112
        '
        'txtNonExpenseAmount13
        '
        Me.txtNonExpenseAmount13.Location = New System.Drawing.Point(592, 320)
        Me.txtNonExpenseAmount13.Name = "txtNonExpenseAmount13"
        Me.txtNonExpenseAmount13.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount13.TabIndex = 113
        '
        'txtNonExpenseDate13
        '
        Me.txtNonExpenseDate13.Location = New System.Drawing.Point(713, 320)
        Me.txtNonExpenseDate13.Name = "txtNonExpenseDate13"
        Me.txtNonExpenseDate13.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate13.TabIndex = 114
        '
        'txtNonExpenseMemo13
        '
        Me.txtNonExpenseMemo13.Location = New System.Drawing.Point(815, 320)
        Me.txtNonExpenseMemo13.Name = "txtNonExpenseMemo13"
        Me.txtNonExpenseMemo13.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo13.TabIndex = 115
        '
        'PickExpenseDate14
        '
        Me.PickExpenseDate14.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate14.Location = New System.Drawing.Point(6, 342)
        Me.PickExpenseDate14.Name = "PickExpenseDate14"
        Me.PickExpenseDate14.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate14.TabIndex = 116
        '
        'txtExpenseAmount14
        '
        Me.txtExpenseAmount14.Location = New System.Drawing.Point(110, 342)
        Me.txtExpenseAmount14.Name = "txtExpenseAmount14"
        Me.txtExpenseAmount14.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount14.TabIndex = 117
        '
        'txtExpenseDate14
        '
        Me.txtExpenseDate14.Location = New System.Drawing.Point(216, 342)
        Me.txtExpenseDate14.Name = "txtExpenseDate14"
        Me.txtExpenseDate14.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate14.TabIndex = 118
        '
        'txtExpenseMemo14
        '
        Me.txtExpenseMemo14.Location = New System.Drawing.Point(308, 342)
        Me.txtExpenseMemo14.Name = "txtExpenseMemo14"
        Me.txtExpenseMemo14.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo14.TabIndex = 119
        '
        'PickNonExpenseDate14
        '
        Me.PickNonExpenseDate14.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickNonExpenseDate14.Location = New System.Drawing.Point(472, 342)
        Me.PickNonExpenseDate14.Name = "PickNonExpenseDate14"
        Me.PickNonExpenseDate14.Size = New System.Drawing.Size(100, 20)
        Me.PickNonExpenseDate14.TabIndex = 120
        '
        'txtNonExpenseAmount14
        '
        Me.txtNonExpenseAmount14.Location = New System.Drawing.Point(592, 342)
        Me.txtNonExpenseAmount14.Name = "txtNonExpenseAmount14"
        Me.txtNonExpenseAmount14.Size = New System.Drawing.Size(95, 20)
        Me.txtNonExpenseAmount14.TabIndex = 121
        '
        'txtNonExpenseDate14
        '
        Me.txtNonExpenseDate14.Location = New System.Drawing.Point(713, 342)
        Me.txtNonExpenseDate14.Name = "txtNonExpenseDate14"
        Me.txtNonExpenseDate14.Size = New System.Drawing.Size(76, 20)
        Me.txtNonExpenseDate14.TabIndex = 122
        '
        'txtNonExpenseMemo14
        '
        Me.txtNonExpenseMemo14.Location = New System.Drawing.Point(815, 342)
        Me.txtNonExpenseMemo14.Name = "txtNonExpenseMemo14"
        Me.txtNonExpenseMemo14.Size = New System.Drawing.Size(160, 20)
        Me.txtNonExpenseMemo14.TabIndex = 123
        '
        'PickExpenseDate15
        '
        Me.PickExpenseDate15.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate15.Location = New System.Drawing.Point(6, 364)
        Me.PickExpenseDate15.Name = "PickExpenseDate15"
        Me.PickExpenseDate15.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate15.TabIndex = 124
        '
        'txtExpenseAmount15
        '
        Me.txtExpenseAmount15.Location = New System.Drawing.Point(110, 364)
        Me.txtExpenseAmount15.Name = "txtExpenseAmount15"
        Me.txtExpenseAmount15.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount15.TabIndex = 125
        '
        'txtExpenseDate15
        '
        Me.txtExpenseDate15.Location = New System.Drawing.Point(216, 364)
        Me.txtExpenseDate15.Name = "txtExpenseDate15"
        Me.txtExpenseDate15.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate15.TabIndex = 126
        '
        'txtExpenseMemo15
        '
        Me.txtExpenseMemo15.Location = New System.Drawing.Point(308, 364)
        Me.txtExpenseMemo15.Name = "txtExpenseMemo15"
        Me.txtExpenseMemo15.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo15.TabIndex = 127
        '
        'PickExpenseDate16
        '
        Me.PickExpenseDate16.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate16.Location = New System.Drawing.Point(6, 386)
        Me.PickExpenseDate16.Name = "PickExpenseDate16"
        Me.PickExpenseDate16.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate16.TabIndex = 128
        '
        'txtExpenseAmount16
        '
        Me.txtExpenseAmount16.Location = New System.Drawing.Point(110, 386)
        Me.txtExpenseAmount16.Name = "txtExpenseAmount16"
        Me.txtExpenseAmount16.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount16.TabIndex = 129
        '
        'txtExpenseDate16
        '
        Me.txtExpenseDate16.Location = New System.Drawing.Point(216, 386)
        Me.txtExpenseDate16.Name = "txtExpenseDate16"
        Me.txtExpenseDate16.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate16.TabIndex = 130
        '
        'txtExpenseMemo16
        '
        Me.txtExpenseMemo16.Location = New System.Drawing.Point(308, 386)
        Me.txtExpenseMemo16.Name = "txtExpenseMemo16"
        Me.txtExpenseMemo16.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo16.TabIndex = 131
        '
        'PickExpenseDate17
        '
        Me.PickExpenseDate17.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate17.Location = New System.Drawing.Point(6, 408)
        Me.PickExpenseDate17.Name = "PickExpenseDate17"
        Me.PickExpenseDate17.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate17.TabIndex = 132
        '
        'txtExpenseAmount17
        '
        Me.txtExpenseAmount17.Location = New System.Drawing.Point(110, 408)
        Me.txtExpenseAmount17.Name = "txtExpenseAmount17"
        Me.txtExpenseAmount17.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount17.TabIndex = 133
        '
        'txtExpenseDate17
        '
        Me.txtExpenseDate17.Location = New System.Drawing.Point(216, 408)
        Me.txtExpenseDate17.Name = "txtExpenseDate17"
        Me.txtExpenseDate17.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate17.TabIndex = 134
        '
        'txtExpenseMemo17
        '
        Me.txtExpenseMemo17.Location = New System.Drawing.Point(308, 408)
        Me.txtExpenseMemo17.Name = "txtExpenseMemo17"
        Me.txtExpenseMemo17.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo17.TabIndex = 135
        '
        'PickExpenseDate18
        '
        Me.PickExpenseDate18.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.PickExpenseDate18.Location = New System.Drawing.Point(6, 430)
        Me.PickExpenseDate18.Name = "PickExpenseDate18"
        Me.PickExpenseDate18.Size = New System.Drawing.Size(100, 20)
        Me.PickExpenseDate18.TabIndex = 136
        '
        'txtExpenseAmount18
        '
        Me.txtExpenseAmount18.Location = New System.Drawing.Point(110, 430)
        Me.txtExpenseAmount18.Name = "txtExpenseAmount18"
        Me.txtExpenseAmount18.Size = New System.Drawing.Size(95, 20)
        Me.txtExpenseAmount18.TabIndex = 137
        '
        'txtExpenseDate18
        '
        Me.txtExpenseDate18.Location = New System.Drawing.Point(216, 430)
        Me.txtExpenseDate18.Name = "txtExpenseDate18"
        Me.txtExpenseDate18.Size = New System.Drawing.Size(76, 20)
        Me.txtExpenseDate18.TabIndex = 138
        '
        'txtExpenseMemo18
        '
        Me.txtExpenseMemo18.Location = New System.Drawing.Point(308, 430)
        Me.txtExpenseMemo18.Name = "txtExpenseMemo18"
        Me.txtExpenseMemo18.Size = New System.Drawing.Size(160, 20)
        Me.txtExpenseMemo18.TabIndex = 139
        '
        'TabUserDefined
        '
        Me.TabUserDefined.AutoScroll = True
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined1)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined2)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined3)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined4)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined5)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined1)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined2)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined3)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined4)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined5)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined6)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined7)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined8)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined9)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined10)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined6)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined7)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined8)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined9)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined10)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined11)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined12)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined13)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined14)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined15)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined11)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined12)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined13)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined14)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined15)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined16)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined17)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined18)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined19)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined20)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined16)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined17)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined18)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined19)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined20)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined21)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined22)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined23)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined24)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined25)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined21)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined22)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined23)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined24)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined25)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined26)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined27)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined28)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined29)
        Me.TabUserDefined.Controls.Add(Me.txtUserDefined30)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined26)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined27)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined28)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined29)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefined30)
        Me.TabUserDefined.Controls.Add(Me.lbl141)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG1)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG2)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG3)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG4)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG5)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG6)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG7)
        Me.TabUserDefined.Controls.Add(Me.lblUserDefinedG8)
        Me.TabUserDefined.Name = "TabUserDefined"
        Me.TabUserDefined.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUserDefined.TabIndex = 7
        Me.TabUserDefined.Text = "User Defined"
        Me.TabUserDefined.UseVisualStyleBackColor = True
        '
        'txtUserDefined1
        '
        Me.txtUserDefined1.Location = New System.Drawing.Point(116, 6)
        Me.txtUserDefined1.Name = "txtUserDefined1"
        Me.txtUserDefined1.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined1.TabIndex = 0
        '
        'txtUserDefined2
        '
        Me.txtUserDefined2.Location = New System.Drawing.Point(331, 6)
        Me.txtUserDefined2.Name = "txtUserDefined2"
        Me.txtUserDefined2.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined2.TabIndex = 1
        '
        'txtUserDefined3
        '
        Me.txtUserDefined3.Location = New System.Drawing.Point(546, 6)
        Me.txtUserDefined3.Name = "txtUserDefined3"
        Me.txtUserDefined3.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined3.TabIndex = 2
        '
        'txtUserDefined4
        '
        Me.txtUserDefined4.Location = New System.Drawing.Point(761, 6)
        Me.txtUserDefined4.Name = "txtUserDefined4"
        Me.txtUserDefined4.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined4.TabIndex = 3
        '
        'txtUserDefined5
        '
        Me.txtUserDefined5.Location = New System.Drawing.Point(976, 6)
        Me.txtUserDefined5.Name = "txtUserDefined5"
        Me.txtUserDefined5.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined5.TabIndex = 4
        '
        'lblUserDefined1
        '
        Me.lblUserDefined1.Location = New System.Drawing.Point(6, 9)
        Me.lblUserDefined1.Name = "lblUserDefined1"
        Me.lblUserDefined1.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined1.TabIndex = 5
        Me.lblUserDefined1.Text = "User Defined 1"
        '
        'lblUserDefined2
        '
        Me.lblUserDefined2.Location = New System.Drawing.Point(221, 9)
        Me.lblUserDefined2.Name = "lblUserDefined2"
        Me.lblUserDefined2.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined2.TabIndex = 6
        Me.lblUserDefined2.Text = "User Defined 2"
        '
        'lblUserDefined3
        '
        Me.lblUserDefined3.Location = New System.Drawing.Point(436, 9)
        Me.lblUserDefined3.Name = "lblUserDefined3"
        Me.lblUserDefined3.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined3.TabIndex = 7
        Me.lblUserDefined3.Text = "User Defined 3"
        '
        'lblUserDefined4
        '
        Me.lblUserDefined4.Location = New System.Drawing.Point(651, 9)
        Me.lblUserDefined4.Name = "lblUserDefined4"
        Me.lblUserDefined4.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined4.TabIndex = 8
        Me.lblUserDefined4.Text = "User Defined 4"
        '
        'lblUserDefined5
        '
        Me.lblUserDefined5.Location = New System.Drawing.Point(866, 9)
        Me.lblUserDefined5.Name = "lblUserDefined5"
        Me.lblUserDefined5.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined5.TabIndex = 9
        Me.lblUserDefined5.Text = "User Defined 5"
        '
        'txtUserDefined6
        '
        Me.txtUserDefined6.Location = New System.Drawing.Point(116, 30)
        Me.txtUserDefined6.Name = "txtUserDefined6"
        Me.txtUserDefined6.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined6.TabIndex = 10
        '
        'txtUserDefined7
        '
        Me.txtUserDefined7.Location = New System.Drawing.Point(331, 30)
        Me.txtUserDefined7.Name = "txtUserDefined7"
        Me.txtUserDefined7.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined7.TabIndex = 11
        '
        'txtUserDefined8
        '
        Me.txtUserDefined8.Location = New System.Drawing.Point(546, 30)
        Me.txtUserDefined8.Name = "txtUserDefined8"
        Me.txtUserDefined8.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined8.TabIndex = 12
        '
        'txtUserDefined9
        '
        Me.txtUserDefined9.Location = New System.Drawing.Point(761, 30)
        Me.txtUserDefined9.Name = "txtUserDefined9"
        Me.txtUserDefined9.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined9.TabIndex = 13
        '
        'txtUserDefined10
        '
        Me.txtUserDefined10.Location = New System.Drawing.Point(981, 30)
        Me.txtUserDefined10.Name = "txtUserDefined10"
        Me.txtUserDefined10.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined10.TabIndex = 14
        '
        'lblUserDefined6
        '
        Me.lblUserDefined6.Location = New System.Drawing.Point(6, 33)
        Me.lblUserDefined6.Name = "lblUserDefined6"
        Me.lblUserDefined6.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined6.TabIndex = 15
        Me.lblUserDefined6.Text = "User Defined 6"
        '
        'lblUserDefined7
        '
        Me.lblUserDefined7.Location = New System.Drawing.Point(221, 33)
        Me.lblUserDefined7.Name = "lblUserDefined7"
        Me.lblUserDefined7.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined7.TabIndex = 16
        Me.lblUserDefined7.Text = "User Defined 7"
        '
        'lblUserDefined8
        '
        Me.lblUserDefined8.Location = New System.Drawing.Point(436, 33)
        Me.lblUserDefined8.Name = "lblUserDefined8"
        Me.lblUserDefined8.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined8.TabIndex = 17
        Me.lblUserDefined8.Text = "User Defined 8"
        '
        'lblUserDefined9
        '
        Me.lblUserDefined9.Location = New System.Drawing.Point(651, 33)
        Me.lblUserDefined9.Name = "lblUserDefined9"
        Me.lblUserDefined9.Size = New System.Drawing.Size(108, 18)
        Me.lblUserDefined9.TabIndex = 18
        Me.lblUserDefined9.Text = "User Defined 9"
        '
        'lblUserDefined10
        '
        Me.lblUserDefined10.Location = New System.Drawing.Point(866, 33)
        Me.lblUserDefined10.Name = "lblUserDefined10"
        Me.lblUserDefined10.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined10.TabIndex = 19
        Me.lblUserDefined10.Text = "User Defined 10"
        '
        'txtUserDefined11
        '
        Me.txtUserDefined11.Location = New System.Drawing.Point(121, 54)
        Me.txtUserDefined11.Name = "txtUserDefined11"
        Me.txtUserDefined11.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined11.TabIndex = 20
        '
        'txtUserDefined12
        '
        Me.txtUserDefined12.Location = New System.Drawing.Point(341, 54)
        Me.txtUserDefined12.Name = "txtUserDefined12"
        Me.txtUserDefined12.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined12.TabIndex = 21
        '
        'txtUserDefined13
        '
        Me.txtUserDefined13.Location = New System.Drawing.Point(561, 54)
        Me.txtUserDefined13.Name = "txtUserDefined13"
        Me.txtUserDefined13.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined13.TabIndex = 22
        '
        'txtUserDefined14
        '
        Me.txtUserDefined14.Location = New System.Drawing.Point(781, 54)
        Me.txtUserDefined14.Name = "txtUserDefined14"
        Me.txtUserDefined14.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined14.TabIndex = 23
        '
        'txtUserDefined15
        '
        Me.txtUserDefined15.Location = New System.Drawing.Point(1001, 54)
        Me.txtUserDefined15.Name = "txtUserDefined15"
        Me.txtUserDefined15.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined15.TabIndex = 24
        '
        'lblUserDefined11
        '
        Me.lblUserDefined11.Location = New System.Drawing.Point(6, 57)
        Me.lblUserDefined11.Name = "lblUserDefined11"
        Me.lblUserDefined11.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined11.TabIndex = 25
        Me.lblUserDefined11.Text = "User Defined 11"
        '
        'lblUserDefined12
        '
        Me.lblUserDefined12.Location = New System.Drawing.Point(226, 57)
        Me.lblUserDefined12.Name = "lblUserDefined12"
        Me.lblUserDefined12.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined12.TabIndex = 26
        Me.lblUserDefined12.Text = "User Defined 12"
        '
        'lblUserDefined13
        '
        Me.lblUserDefined13.Location = New System.Drawing.Point(446, 57)
        Me.lblUserDefined13.Name = "lblUserDefined13"
        Me.lblUserDefined13.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined13.TabIndex = 27
        Me.lblUserDefined13.Text = "User Defined 13"
        '
        'lblUserDefined14
        '
        Me.lblUserDefined14.Location = New System.Drawing.Point(666, 57)
        Me.lblUserDefined14.Name = "lblUserDefined14"
        Me.lblUserDefined14.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined14.TabIndex = 28
        Me.lblUserDefined14.Text = "User Defined 14"
        '
        'lblUserDefined15
        '
        Me.lblUserDefined15.Location = New System.Drawing.Point(886, 57)
        Me.lblUserDefined15.Name = "lblUserDefined15"
        Me.lblUserDefined15.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined15.TabIndex = 29
        Me.lblUserDefined15.Text = "User Defined 15"
        '
        'txtUserDefined16
        '
        Me.txtUserDefined16.Location = New System.Drawing.Point(121, 78)
        Me.txtUserDefined16.Name = "txtUserDefined16"
        Me.txtUserDefined16.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined16.TabIndex = 30
        '
        'txtUserDefined17
        '
        Me.txtUserDefined17.Location = New System.Drawing.Point(341, 78)
        Me.txtUserDefined17.Name = "txtUserDefined17"
        Me.txtUserDefined17.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined17.TabIndex = 31
        '
        'txtUserDefined18
        '
        Me.txtUserDefined18.Location = New System.Drawing.Point(561, 78)
        Me.txtUserDefined18.Name = "txtUserDefined18"
        Me.txtUserDefined18.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined18.TabIndex = 32
        '
        'txtUserDefined19
        '
        Me.txtUserDefined19.Location = New System.Drawing.Point(781, 78)
        Me.txtUserDefined19.Name = "txtUserDefined19"
        Me.txtUserDefined19.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined19.TabIndex = 33
        '
        'txtUserDefined20
        '
        Me.txtUserDefined20.Location = New System.Drawing.Point(1001, 78)
        Me.txtUserDefined20.Name = "txtUserDefined20"
        Me.txtUserDefined20.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined20.TabIndex = 34
        '
        'lblUserDefined16
        '
        Me.lblUserDefined16.Location = New System.Drawing.Point(6, 81)
        Me.lblUserDefined16.Name = "lblUserDefined16"
        Me.lblUserDefined16.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined16.TabIndex = 35
        Me.lblUserDefined16.Text = "User Defined 16"
        '
        'lblUserDefined17
        '
        Me.lblUserDefined17.Location = New System.Drawing.Point(226, 81)
        Me.lblUserDefined17.Name = "lblUserDefined17"
        Me.lblUserDefined17.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined17.TabIndex = 36
        Me.lblUserDefined17.Text = "User Defined 17"
        '
        'lblUserDefined18
        '
        Me.lblUserDefined18.Location = New System.Drawing.Point(446, 81)
        Me.lblUserDefined18.Name = "lblUserDefined18"
        Me.lblUserDefined18.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined18.TabIndex = 37
        Me.lblUserDefined18.Text = "User Defined 18"
        '
        'lblUserDefined19
        '
        Me.lblUserDefined19.Location = New System.Drawing.Point(666, 81)
        Me.lblUserDefined19.Name = "lblUserDefined19"
        Me.lblUserDefined19.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined19.TabIndex = 38
        Me.lblUserDefined19.Text = "User Defined 19"
        '
        'lblUserDefined20
        '
        Me.lblUserDefined20.Location = New System.Drawing.Point(886, 81)
        Me.lblUserDefined20.Name = "lblUserDefined20"
        Me.lblUserDefined20.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined20.TabIndex = 39
        Me.lblUserDefined20.Text = "User Defined 20"
        '
        'txtUserDefined21
        '
        Me.txtUserDefined21.Location = New System.Drawing.Point(121, 102)
        Me.txtUserDefined21.Name = "txtUserDefined21"
        Me.txtUserDefined21.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined21.TabIndex = 40
        '
        'txtUserDefined22
        '
        Me.txtUserDefined22.Location = New System.Drawing.Point(341, 102)
        Me.txtUserDefined22.Name = "txtUserDefined22"
        Me.txtUserDefined22.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined22.TabIndex = 41
        '
        'txtUserDefined23
        '
        Me.txtUserDefined23.Location = New System.Drawing.Point(561, 102)
        Me.txtUserDefined23.Name = "txtUserDefined23"
        Me.txtUserDefined23.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined23.TabIndex = 42
        '
        'txtUserDefined24
        '
        Me.txtUserDefined24.Location = New System.Drawing.Point(781, 102)
        Me.txtUserDefined24.Name = "txtUserDefined24"
        Me.txtUserDefined24.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined24.TabIndex = 43
        '
        'txtUserDefined25
        '
        Me.txtUserDefined25.Location = New System.Drawing.Point(1001, 102)
        Me.txtUserDefined25.Name = "txtUserDefined25"
        Me.txtUserDefined25.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined25.TabIndex = 44
        '
        'lblUserDefined21
        '
        Me.lblUserDefined21.Location = New System.Drawing.Point(6, 105)
        Me.lblUserDefined21.Name = "lblUserDefined21"
        Me.lblUserDefined21.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined21.TabIndex = 45
        Me.lblUserDefined21.Text = "User Defined 21"
        '
        'lblUserDefined22
        '
        Me.lblUserDefined22.Location = New System.Drawing.Point(226, 105)
        Me.lblUserDefined22.Name = "lblUserDefined22"
        Me.lblUserDefined22.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined22.TabIndex = 46
        Me.lblUserDefined22.Text = "User Defined 22"
        '
        'lblUserDefined23
        '
        Me.lblUserDefined23.Location = New System.Drawing.Point(446, 105)
        Me.lblUserDefined23.Name = "lblUserDefined23"
        Me.lblUserDefined23.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined23.TabIndex = 47
        Me.lblUserDefined23.Text = "User Defined 23"
        '
        'lblUserDefined24
        '
        Me.lblUserDefined24.Location = New System.Drawing.Point(666, 105)
        Me.lblUserDefined24.Name = "lblUserDefined24"
        Me.lblUserDefined24.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined24.TabIndex = 48
        Me.lblUserDefined24.Text = "User Defined 24"
        '
        'lblUserDefined25
        '
        Me.lblUserDefined25.Location = New System.Drawing.Point(886, 105)
        Me.lblUserDefined25.Name = "lblUserDefined25"
        Me.lblUserDefined25.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined25.TabIndex = 49
        Me.lblUserDefined25.Text = "User Defined 25"
        '
        'txtUserDefined26
        '
        Me.txtUserDefined26.Location = New System.Drawing.Point(121, 126)
        Me.txtUserDefined26.Name = "txtUserDefined26"
        Me.txtUserDefined26.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined26.TabIndex = 50
        '
        'txtUserDefined27
        '
        Me.txtUserDefined27.Location = New System.Drawing.Point(341, 126)
        Me.txtUserDefined27.Name = "txtUserDefined27"
        Me.txtUserDefined27.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined27.TabIndex = 51
        '
        'txtUserDefined28
        '
        Me.txtUserDefined28.Location = New System.Drawing.Point(561, 126)
        Me.txtUserDefined28.Name = "txtUserDefined28"
        Me.txtUserDefined28.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined28.TabIndex = 52
        '
        'txtUserDefined29
        '
        Me.txtUserDefined29.Location = New System.Drawing.Point(781, 126)
        Me.txtUserDefined29.Name = "txtUserDefined29"
        Me.txtUserDefined29.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined29.TabIndex = 53
        '
        'txtUserDefined30
        '
        Me.txtUserDefined30.Location = New System.Drawing.Point(1001, 126)
        Me.txtUserDefined30.Name = "txtUserDefined30"
        Me.txtUserDefined30.Size = New System.Drawing.Size(95, 20)
        Me.txtUserDefined30.TabIndex = 54
        '
        'lblUserDefined26
        '
        Me.lblUserDefined26.Location = New System.Drawing.Point(6, 129)
        Me.lblUserDefined26.Name = "lblUserDefined26"
        Me.lblUserDefined26.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined26.TabIndex = 55
        Me.lblUserDefined26.Text = "User Defined 26"
        '
        'lblUserDefined27
        '
        Me.lblUserDefined27.Location = New System.Drawing.Point(226, 129)
        Me.lblUserDefined27.Name = "lblUserDefined27"
        Me.lblUserDefined27.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined27.TabIndex = 56
        Me.lblUserDefined27.Text = "User Defined 27"
        '
        'lblUserDefined28
        '
        Me.lblUserDefined28.Location = New System.Drawing.Point(446, 129)
        Me.lblUserDefined28.Name = "lblUserDefined28"
        Me.lblUserDefined28.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined28.TabIndex = 57
        Me.lblUserDefined28.Text = "User Defined 28"
        '
        'lblUserDefined29
        '
        Me.lblUserDefined29.Location = New System.Drawing.Point(666, 129)
        Me.lblUserDefined29.Name = "lblUserDefined29"
        Me.lblUserDefined29.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined29.TabIndex = 58
        Me.lblUserDefined29.Text = "User Defined 29"
        '
        'lblUserDefined30
        '
        Me.lblUserDefined30.Location = New System.Drawing.Point(886, 129)
        Me.lblUserDefined30.Name = "lblUserDefined30"
        Me.lblUserDefined30.Size = New System.Drawing.Size(113, 18)
        Me.lblUserDefined30.TabIndex = 59
        Me.lblUserDefined30.Text = "User Defined 30"
        '
        'lbl141
        '
        Me.lbl141.Location = New System.Drawing.Point(6, 158)
        Me.lbl141.Name = "lbl141"
        Me.lbl141.Size = New System.Drawing.Size(122, 18)
        Me.lbl141.TabIndex = 60
        Me.lbl141.Text = "User Defined G"
        '
        'lblUserDefinedG1
        '
        Me.lblUserDefinedG1.Location = New System.Drawing.Point(6, 176)
        Me.lblUserDefinedG1.Name = "lblUserDefinedG1"
        Me.lblUserDefinedG1.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG1.TabIndex = 61
        Me.lblUserDefinedG1.Text = "User Defined G 1"
        '
        'lblUserDefinedG2
        '
        Me.lblUserDefinedG2.Location = New System.Drawing.Point(6, 198)
        Me.lblUserDefinedG2.Name = "lblUserDefinedG2"
        Me.lblUserDefinedG2.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG2.TabIndex = 62
        Me.lblUserDefinedG2.Text = "User Defined G 2"
        '
        'lblUserDefinedG3
        '
        Me.lblUserDefinedG3.Location = New System.Drawing.Point(6, 220)
        Me.lblUserDefinedG3.Name = "lblUserDefinedG3"
        Me.lblUserDefinedG3.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG3.TabIndex = 63
        Me.lblUserDefinedG3.Text = "User Defined G 3"
        '
        'lblUserDefinedG4
        '
        Me.lblUserDefinedG4.Location = New System.Drawing.Point(6, 242)
        Me.lblUserDefinedG4.Name = "lblUserDefinedG4"
        Me.lblUserDefinedG4.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG4.TabIndex = 64
        Me.lblUserDefinedG4.Text = "User Defined G 4"
        '
        'lblUserDefinedG5
        '
        Me.lblUserDefinedG5.Location = New System.Drawing.Point(6, 264)
        Me.lblUserDefinedG5.Name = "lblUserDefinedG5"
        Me.lblUserDefinedG5.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG5.TabIndex = 65
        Me.lblUserDefinedG5.Text = "User Defined G 5"
        '
        'lblUserDefinedG6
        '
        Me.lblUserDefinedG6.Location = New System.Drawing.Point(6, 286)
        Me.lblUserDefinedG6.Name = "lblUserDefinedG6"
        Me.lblUserDefinedG6.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG6.TabIndex = 66
        Me.lblUserDefinedG6.Text = "User Defined G 6"
        '
        'lblUserDefinedG7
        '
        Me.lblUserDefinedG7.Location = New System.Drawing.Point(6, 308)
        Me.lblUserDefinedG7.Name = "lblUserDefinedG7"
        Me.lblUserDefinedG7.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG7.TabIndex = 67
        Me.lblUserDefinedG7.Text = "User Defined G 7"
        '
        'lblUserDefinedG8
        '
        Me.lblUserDefinedG8.Location = New System.Drawing.Point(6, 330)
        Me.lblUserDefinedG8.Name = "lblUserDefinedG8"
        Me.lblUserDefinedG8.Size = New System.Drawing.Size(122, 20)
        Me.lblUserDefinedG8.TabIndex = 68
        Me.lblUserDefinedG8.Text = "User Defined G 8"
        '
        'TabMemo
        '
        Me.TabMemo.AutoScroll = True
        Me.TabMemo.Controls.Add(Me.txtClientNotes)
        Me.TabMemo.Controls.Add(Me.lbl241)
        Me.TabMemo.Controls.Add(Me.txtMemo)
        Me.TabMemo.Controls.Add(Me.lbl620)
        Me.TabMemo.Controls.Add(Me.txtNewNotes)
        Me.TabMemo.Controls.Add(Me.lbl623)
        Me.TabMemo.Controls.Add(Me.cmdSpellCheck3)
        Me.TabMemo.Controls.Add(Me.txtNoteToSelf)
        Me.TabMemo.Controls.Add(Me.lblLine02)
        Me.TabMemo.Controls.Add(Me.lblLine03)
        Me.TabMemo.Controls.Add(Me.lbl625)
        Me.TabMemo.Controls.Add(Me.Panel99)
        Me.TabMemo.Name = "TabMemo"
        Me.TabMemo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMemo.TabIndex = 8
        Me.TabMemo.Text = "Memo"
        Me.TabMemo.UseVisualStyleBackColor = True
        '
        'txtClientNotes
        '
        Me.txtClientNotes.Location = New System.Drawing.Point(100, 6)
        Me.txtClientNotes.Multiline = True
        Me.txtClientNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtClientNotes.Name = "txtClientNotes"
        Me.txtClientNotes.Size = New System.Drawing.Size(560, 150)
        Me.txtClientNotes.TabIndex = 0
        '
        'lbl241
        '
        Me.lbl241.Location = New System.Drawing.Point(6, 9)
        Me.lbl241.Name = "lbl241"
        Me.lbl241.Size = New System.Drawing.Size(92, 18)
        Me.lbl241.TabIndex = 1
        Me.lbl241.Text = "Client Notes"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(44, 160)
        Me.txtMemo.Multiline = True
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(560, 150)
        Me.txtMemo.TabIndex = 2
        '
        'lbl620
        '
        Me.lbl620.Location = New System.Drawing.Point(6, 163)
        Me.lbl620.Name = "lbl620"
        Me.lbl620.Size = New System.Drawing.Size(36, 18)
        Me.lbl620.TabIndex = 3
        Me.lbl620.Text = "Memo"
        '
        'txtNewNotes
        '
        Me.txtNewNotes.Location = New System.Drawing.Point(79, 314)
        Me.txtNewNotes.Multiline = True
        Me.txtNewNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNewNotes.Name = "txtNewNotes"
        Me.txtNewNotes.Size = New System.Drawing.Size(560, 150)
        Me.txtNewNotes.TabIndex = 4
        '
        'lbl623
        '
        Me.lbl623.Location = New System.Drawing.Point(6, 317)
        Me.lbl623.Name = "lbl623"
        Me.lbl623.Size = New System.Drawing.Size(71, 18)
        Me.lbl623.TabIndex = 5
        Me.lbl623.Text = "New Notes"
        '
        'cmdSpellCheck3
        '
        Me.cmdSpellCheck3.Location = New System.Drawing.Point(670, 467)
        Me.cmdSpellCheck3.Name = "cmdSpellCheck3"
        Me.cmdSpellCheck3.Size = New System.Drawing.Size(113, 23)
        Me.cmdSpellCheck3.TabIndex = 6
        Me.cmdSpellCheck3.Text = "Spell Check 3"
        Me.cmdSpellCheck3.UseVisualStyleBackColor = True
        '
        'txtNoteToSelf
        '
        Me.txtNoteToSelf.Location = New System.Drawing.Point(100, 468)
        Me.txtNoteToSelf.Name = "txtNoteToSelf"
        Me.txtNoteToSelf.Size = New System.Drawing.Size(560, 20)
        Me.txtNoteToSelf.TabIndex = 7
        '
        'lblLine02
        '
        Me.lblLine02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine02.Location = New System.Drawing.Point(793, 468)
        Me.lblLine02.Name = "lblLine02"
        Me.lblLine02.Size = New System.Drawing.Size(60, 20)
        Me.lblLine02.TabIndex = 8
        '
        'lblLine03
        '
        Me.lblLine03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine03.Location = New System.Drawing.Point(863, 468)
        Me.lblLine03.Name = "lblLine03"
        Me.lblLine03.Size = New System.Drawing.Size(60, 20)
        Me.lblLine03.TabIndex = 9
        '
        'lbl625
        '
        Me.lbl625.Location = New System.Drawing.Point(6, 471)
        Me.lbl625.Name = "lbl625"
        Me.lbl625.Size = New System.Drawing.Size(92, 18)
        Me.lbl625.TabIndex = 10
        Me.lbl625.Text = "Note To Self"
        '
        'Panel99
        '
        Me.Panel99.Controls.Add(Me.lbl626)
        Me.Panel99.Controls.Add(Me.lstDocList1)
        Me.Panel99.Controls.Add(Me.txtAttachedIDNumber1)
        Me.Panel99.Controls.Add(Me.lbl627)
        Me.Panel99.Controls.Add(Me.lbl628)
        Me.Panel99.Controls.Add(Me.cmdDelete1)
        Me.Panel99.Controls.Add(Me.cmdLetterSave1)
        Me.Panel99.Controls.Add(Me.txtLetterName1)
        Me.Panel99.Controls.Add(Me.chkRestrict1)
        Me.Panel99.Controls.Add(Me.lbl72A)
        Me.Panel99.Controls.Add(Me.cmdNamePath1)
        Me.Panel99.Controls.Add(Me.cmdNew1)
        Me.Panel99.Controls.Add(Me.cmdOpenLetter1)
        Me.Panel99.Controls.Add(Me.lblFTPPassword1)
        Me.Panel99.Controls.Add(Me.lblFTPServer1)
        Me.Panel99.Controls.Add(Me.lblFTPUserName1)
        Me.Panel99.Controls.Add(Me.lblHttpServer1)
        Me.Panel99.Controls.Add(Me.lblOnlineDocName1)
        Me.Panel99.Location = New System.Drawing.Point(6, 496)
        Me.Panel99.Name = "Panel99"
        Me.Panel99.Size = New System.Drawing.Size(619, 268)
        Me.Panel99.TabIndex = 11
        '
        'lbl626
        '
        Me.lbl626.Location = New System.Drawing.Point(6, 4)
        Me.lbl626.Name = "lbl626"
        Me.lbl626.Size = New System.Drawing.Size(146, 18)
        Me.lbl626.TabIndex = 0
        Me.lbl626.Text = "Attached documents"
        '
        'lstDocList1
        '
        Me.lstDocList1.Location = New System.Drawing.Point(86, 24)
        Me.lstDocList1.Name = "lstDocList1"
        Me.lstDocList1.Size = New System.Drawing.Size(260, 160)
        Me.lstDocList1.TabIndex = 1
        '
        'txtAttachedIDNumber1
        '
        Me.txtAttachedIDNumber1.Location = New System.Drawing.Point(506, 24)
        Me.txtAttachedIDNumber1.Name = "txtAttachedIDNumber1"
        Me.txtAttachedIDNumber1.Size = New System.Drawing.Size(95, 20)
        Me.txtAttachedIDNumber1.TabIndex = 2
        '
        'lbl627
        '
        Me.lbl627.Location = New System.Drawing.Point(6, 27)
        Me.lbl627.Name = "lbl627"
        Me.lbl627.Size = New System.Drawing.Size(78, 18)
        Me.lbl627.TabIndex = 3
        Me.lbl627.Text = "Doc List 1"
        '
        'lbl628
        '
        Me.lbl628.Location = New System.Drawing.Point(356, 27)
        Me.lbl628.Name = "lbl628"
        Me.lbl628.Size = New System.Drawing.Size(148, 18)
        Me.lbl628.TabIndex = 4
        Me.lbl628.Text = "Attached ID Number 1"
        '
        'cmdDelete1
        '
        Me.cmdDelete1.Enabled = False
        Me.cmdDelete1.Location = New System.Drawing.Point(387, 187)
        Me.cmdDelete1.Name = "cmdDelete1"
        Me.cmdDelete1.Size = New System.Drawing.Size(80, 23)
        Me.cmdDelete1.TabIndex = 5
        Me.cmdDelete1.Text = "Delete 1"
        Me.cmdDelete1.UseVisualStyleBackColor = True
        '
        'cmdLetterSave1
        '
        Me.cmdLetterSave1.Enabled = False
        Me.cmdLetterSave1.Location = New System.Drawing.Point(477, 187)
        Me.cmdLetterSave1.Name = "cmdLetterSave1"
        Me.cmdLetterSave1.Size = New System.Drawing.Size(113, 23)
        Me.cmdLetterSave1.TabIndex = 6
        Me.cmdLetterSave1.Text = "Letter Save 1"
        Me.cmdLetterSave1.UseVisualStyleBackColor = True
        '
        'txtLetterName1
        '
        Me.txtLetterName1.Location = New System.Drawing.Point(107, 188)
        Me.txtLetterName1.Name = "txtLetterName1"
        Me.txtLetterName1.Size = New System.Drawing.Size(160, 20)
        Me.txtLetterName1.TabIndex = 7
        '
        'chkRestrict1
        '
        Me.chkRestrict1.Enabled = False
        Me.chkRestrict1.Location = New System.Drawing.Point(277, 188)
        Me.chkRestrict1.Name = "chkRestrict1"
        Me.chkRestrict1.Size = New System.Drawing.Size(100, 20)
        Me.chkRestrict1.TabIndex = 8
        Me.chkRestrict1.Text = "Restrict 1"
        Me.chkRestrict1.UseVisualStyleBackColor = True
        '
        'lbl72A
        '
        Me.lbl72A.Location = New System.Drawing.Point(6, 191)
        Me.lbl72A.Name = "lbl72A"
        Me.lbl72A.Size = New System.Drawing.Size(99, 18)
        Me.lbl72A.TabIndex = 9
        Me.lbl72A.Text = "Letter Name 1"
        '
        'cmdNamePath1
        '
        Me.cmdNamePath1.Location = New System.Drawing.Point(6, 211)
        Me.cmdNamePath1.Name = "cmdNamePath1"
        Me.cmdNamePath1.Size = New System.Drawing.Size(99, 23)
        Me.cmdNamePath1.TabIndex = 10
        Me.cmdNamePath1.Text = "Name Path 1"
        Me.cmdNamePath1.UseVisualStyleBackColor = True
        '
        'cmdNew1
        '
        Me.cmdNew1.Location = New System.Drawing.Point(115, 211)
        Me.cmdNew1.Name = "cmdNew1"
        Me.cmdNew1.Size = New System.Drawing.Size(80, 23)
        Me.cmdNew1.TabIndex = 11
        Me.cmdNew1.Text = "New 1"
        Me.cmdNew1.UseVisualStyleBackColor = True
        '
        'cmdOpenLetter1
        '
        Me.cmdOpenLetter1.Location = New System.Drawing.Point(205, 211)
        Me.cmdOpenLetter1.Name = "cmdOpenLetter1"
        Me.cmdOpenLetter1.Size = New System.Drawing.Size(113, 23)
        Me.cmdOpenLetter1.TabIndex = 12
        Me.cmdOpenLetter1.Text = "Open Letter 1"
        Me.cmdOpenLetter1.UseVisualStyleBackColor = True
        '
        'lblFTPPassword1
        '
        Me.lblFTPPassword1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFTPPassword1.Location = New System.Drawing.Point(328, 212)
        Me.lblFTPPassword1.Name = "lblFTPPassword1"
        Me.lblFTPPassword1.Size = New System.Drawing.Size(108, 20)
        Me.lblFTPPassword1.TabIndex = 13
        '
        'lblFTPServer1
        '
        Me.lblFTPServer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFTPServer1.Location = New System.Drawing.Point(446, 212)
        Me.lblFTPServer1.Name = "lblFTPServer1"
        Me.lblFTPServer1.Size = New System.Drawing.Size(94, 20)
        Me.lblFTPServer1.TabIndex = 14
        '
        'lblFTPUserName1
        '
        Me.lblFTPUserName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFTPUserName1.Location = New System.Drawing.Point(6, 236)
        Me.lblFTPUserName1.Name = "lblFTPUserName1"
        Me.lblFTPUserName1.Size = New System.Drawing.Size(115, 20)
        Me.lblFTPUserName1.TabIndex = 15
        '
        'lblHttpServer1
        '
        Me.lblHttpServer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHttpServer1.Location = New System.Drawing.Point(131, 236)
        Me.lblHttpServer1.Name = "lblHttpServer1"
        Me.lblHttpServer1.Size = New System.Drawing.Size(101, 20)
        Me.lblHttpServer1.TabIndex = 16
        '
        'lblOnlineDocName1
        '
        Me.lblOnlineDocName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOnlineDocName1.Location = New System.Drawing.Point(242, 236)
        Me.lblOnlineDocName1.Name = "lblOnlineDocName1"
        Me.lblOnlineDocName1.Size = New System.Drawing.Size(129, 20)
        Me.lblOnlineDocName1.TabIndex = 17
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 3000
        '
        'TimerUser
        '
        Me.TimerUser.Interval = 6000
        '
        'frmRPAccount
        '
        Me.ClientSize = New System.Drawing.Size(1272, 990)
        Me.Controls.Add(Me.pnlYourPercent)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lblAccountTypeHeader)
        Me.Controls.Add(Me.lblAccountNumber)
        Me.Controls.Add(Me.lblAccountNumber1)
        Me.Controls.Add(Me.lblCurrentBalance)
        Me.Controls.Add(Me.lblDebtorCount)
        Me.Controls.Add(Me.lblAdmin)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.chkSaveOnNext)
        Me.Controls.Add(Me.cmdRequestClose)
        Me.Controls.Add(Me.cmdViewNotes)
        Me.Controls.Add(Me.cmdSpellCheck)
        Me.Controls.Add(Me.cmdSubmit)
        Me.Controls.Add(Me.cmdDeleteAccount)
        Me.Controls.Add(Me.cmdPopRestore)
        Me.Controls.Add(Me.lblRestore)
        Me.Controls.Add(Me.lblDebtor1Warn)
        Me.Controls.Add(Me.tbcMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRPAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RecoveryPro - Account"
        Me.TabJudgment.ResumeLayout(False)
        Me.TabCreditor.ResumeLayout(False)
        Me.TabDebtorList.ResumeLayout(False)
        Me.TabDebtor1.ResumeLayout(False)
        Me.TabDebtor2.ResumeLayout(False)
        Me.TabPayments.ResumeLayout(False)
        Me.TabCurrentGarnishments.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.TabDebtorExams.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.TabSolicitationLetters.ResumeLayout(False)
        Me.tabSearches.ResumeLayout(False)
        Me.TabSearches2.ResumeLayout(False)
        Me.TabStyle.ResumeLayout(False)
        Me.Panel99.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabMemo.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.TabExpenses.ResumeLayout(False)
        Me.pnlD1.ResumeLayout(False)
        Me.PnlD2.ResumeLayout(False)
        Me.TabUserDefined.ResumeLayout(False)
        Me.pnlYourPercent.ResumeLayout(False)
        Me.TabImportantInfo.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.tbcMain.ResumeLayout(False)
        Me.tbcControl4.ResumeLayout(False)
        Me.tbcControl3.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.tbcControl1.ResumeLayout(False)
        Me.tbcControl2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.PanelLetter1.ResumeLayout(False)
        Me.PanelLetter2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
