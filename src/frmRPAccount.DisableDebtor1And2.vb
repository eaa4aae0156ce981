' Puts the second debtor's letter and payment schedule back into a blank, editable state, and
' locks the inputs of the first or the second debtor's panel. ClearDebtor2Letters empties the
' twelve letter slots, the twelve payroll slots and the schedule fields, selects monthly payment,
' hides PanelLetter2 and resets m_shoDebtor2LettersChanged to 0. DisableDebtor1 and DisableDebtor2
' each make two passes over their debtor's controls: the first sets Enabled to False, and the
' second sets ReadOnly to False on the text boxes, except the remarks box, which is set to True.
' None of the three methods calls another, so they can run in any order. The two disable methods
' write only control properties.
Imports System.Data.OleDb
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmRPAccount
	Inherits Form

	''' <summary>
	''' Resets the second debtor's schedule group by group: the identifiers, the settlement and
	''' frequency options, the schedule text, the letter and payroll check boxes, and the five rows
	''' of twelve slots numbered 01 to 12. Editability is reset last. A new slot has to be added to
	''' each group here, or it will keep the previous debtor's value.
	''' </summary>
	Private Sub ClearDebtor2Letters()
		' The account and ID boxes and chkNeither2 are cleared first, so the blank schedule starts
		' with no identifier text and with that check box off.
		txtAccountNumber2Letters.Text = ""
		txtIDNumber2Letters.Text = ""
		chkNeither2.Checked = False

		' The default settlement entry is by percent. The dollar option is disabled, and neither option
		' stays checked, so a cleared schedule carries no mode over from the last debtor.
		rdoSettlePer2.Enabled = True
		rdoSettleDollar2.Enabled = False
		rdoSettlePer2.Checked = False
		rdoSettleDollar2.Checked = False
		' Monthly is the default frequency. rdoDays2 is also unchecked explicitly, so the result
		' does not depend on the two buttons sharing a container for mutual exclusion.
		rdoDays2.Checked = False
		rdoMonthly2.Checked = True
		txtNumberofDays2.Text = ""
		txtPaymentAmount2.Text = ""
		txtLetterSettlePer2.Text = ""
		txtLetterSettle2.Text = ""
		txtNotes2.Text = ""
		' PanelLetter2 is hidden after its fields are emptied, so no stale values stay on screen,
		' and nothing in this method shows it again.
		PanelLetter2.Visible = False

		' The start and review dates are emptied here and made editable again in the ReadOnly pass
		' near the end.
		txtPaymentStartDate2.Text = ""
		txtLetterReviewDate2.Text = ""

		' Each check box is unchecked one at a time. The two digits before the final 2 are the
		' slot and the final 2 is the debtor, so chkLetter052 is slot 05 of debtor 2 and
		' chkPayroll122 is slot 12.
		chkLetter012.Checked = False
		chkLetter022.Checked = False
		chkLetter032.Checked = False
		chkLetter042.Checked = False
		chkLetter052.Checked = False
		chkLetter062.Checked = False
		chkLetter072.Checked = False
		chkLetter082.Checked = False
		chkLetter092.Checked = False
		chkLetter102.Checked = False
		chkLetter112.Checked = False
		chkLetter122.Checked = False
		chkPayroll012.Checked = False
		chkPayroll022.Checked = False
		chkPayroll032.Checked = False
		chkPayroll042.Checked = False
		chkPayroll052.Checked = False
		chkPayroll062.Checked = False
		chkPayroll072.Checked = False
		chkPayroll082.Checked = False
		chkPayroll092.Checked = False
		chkPayroll102.Checked = False
		chkPayroll112.Checked = False
		chkPayroll122.Checked = False

		' The lblPrintedDate slots are only emptied. They get no ReadOnly reset in the editability
		' pass.
		lblPrintedDate012.Text = ""
		lblPrintedDate022.Text = ""
		lblPrintedDate032.Text = ""
		lblPrintedDate042.Text = ""
		lblPrintedDate052.Text = ""
		lblPrintedDate062.Text = ""
		lblPrintedDate072.Text = ""
		lblPrintedDate082.Text = ""
		lblPrintedDate092.Text = ""
		lblPrintedDate102.Text = ""
		lblPrintedDate112.Text = ""
		lblPrintedDate122.Text = ""

		' The to-print and due dates for each slot are emptied here and later made editable, so a
		' new schedule can be typed straight in.
		txtToPrintDate012.Text = ""
		txtToPrintDate022.Text = ""
		txtToPrintDate032.Text = ""
		txtToPrintDate042.Text = ""
		txtToPrintDate052.Text = ""
		txtToPrintDate062.Text = ""
		txtToPrintDate072.Text = ""
		txtToPrintDate082.Text = ""
		txtToPrintDate092.Text = ""
		txtToPrintDate102.Text = ""
		txtToPrintDate112.Text = ""
		txtToPrintDate122.Text = ""

		txtDueDate012.Text = ""
		txtDueDate022.Text = ""
		txtDueDate032.Text = ""
		txtDueDate042.Text = ""
		txtDueDate052.Text = ""
		txtDueDate062.Text = ""
		txtDueDate072.Text = ""
		txtDueDate082.Text = ""
		txtDueDate092.Text = ""
		txtDueDate102.Text = ""
		txtDueDate112.Text = ""
		txtDueDate122.Text = ""

		' txtLastDueDate2 is handled like a thirteenth due-date box: it is emptied here and made
		' editable in the pass below.
		txtLastDueDate2.Text = ""

		' The payroll print and due boxes are emptied as well, but this method never sets their
		' ReadOnly property. They stay read-only or editable, whichever they were before the call.
		txtPayrollPrint012.Text = ""
		txtPayrollPrint022.Text = ""
		txtPayrollPrint032.Text = ""
		txtPayrollPrint042.Text = ""
		txtPayrollPrint052.Text = ""
		txtPayrollPrint062.Text = ""
		txtPayrollPrint072.Text = ""
		txtPayrollPrint082.Text = ""
		txtPayrollPrint092.Text = ""
		txtPayrollPrint102.Text = ""
		txtPayrollPrint112.Text = ""
		txtPayrollPrint122.Text = ""

		txtPayrollDue012.Text = ""
		txtPayrollDue022.Text = ""
		txtPayrollDue032.Text = ""
		txtPayrollDue042.Text = ""
		txtPayrollDue052.Text = ""
		txtPayrollDue062.Text = ""
		txtPayrollDue072.Text = ""
		txtPayrollDue082.Text = ""
		txtPayrollDue092.Text = ""
		txtPayrollDue102.Text = ""
		txtPayrollDue112.Text = ""
		txtPayrollDue122.Text = ""

		' The editability pass sets ReadOnly to False on the schedule, start, review, to-print,
		' due and last-due boxes. This clears any read-only setting left over from an earlier
		' schedule, so the cleared schedule is open for entry.
		txtNumberofDays2.ReadOnly = False
		txtPaymentAmount2.ReadOnly = False
		txtLetterSettlePer2.ReadOnly = False
		txtLetterSettle2.ReadOnly = False
		txtNotes2.ReadOnly = False
		txtPaymentStartDate2.ReadOnly = False
		txtLetterReviewDate2.ReadOnly = False
		txtToPrintDate012.ReadOnly = False
		txtToPrintDate022.ReadOnly = False
		txtToPrintDate032.ReadOnly = False
		txtToPrintDate042.ReadOnly = False
		txtToPrintDate052.ReadOnly = False
		txtToPrintDate062.ReadOnly = False
		txtToPrintDate072.ReadOnly = False
		txtToPrintDate082.ReadOnly = False
		txtToPrintDate092.ReadOnly = False
		txtToPrintDate102.ReadOnly = False
		txtToPrintDate112.ReadOnly = False
		txtToPrintDate122.ReadOnly = False
		txtDueDate012.ReadOnly = False
		txtDueDate022.ReadOnly = False
		txtDueDate032.ReadOnly = False
		txtDueDate042.ReadOnly = False
		txtDueDate052.ReadOnly = False
		txtDueDate062.ReadOnly = False
		txtDueDate072.ReadOnly = False
		txtDueDate082.ReadOnly = False
		txtDueDate092.ReadOnly = False
		txtDueDate102.ReadOnly = False
		txtDueDate112.ReadOnly = False
		txtDueDate122.ReadOnly = False
		txtLastDueDate2.ReadOnly = False
		' The marker is zeroed after all the assignments above. Any change handler those
		' assignments raise runs first and cannot leave it nonzero, so a freshly cleared schedule
		' reads as unchanged.
		m_shoDebtor2LettersChanged = 0

	End Sub
	''' <summary>
	''' Locks the first debtor's panel by disabling its identity, address, phone, search, employer,
	''' bank, asset, other, remarks, letter and user-defined controls. A disabled control accepts no
	''' typing whatever its ReadOnly value, so this first pass is what actually blocks input.
	''' </summary>
	Private Sub DisableDebtor1()
		chkMarkDebtor1.Enabled = False
		txtD_LAST_NAME1.Enabled = False
		chkUpLowD1.Enabled = False
		txtD_FIRST_NAME1.Enabled = False
		txtD_MAILNAME1.Enabled = False
		txtD_ADDRESS1.Enabled = False
		txtD_CITY1.Enabled = False
		txtD_State1.Enabled = False
		txtD_Zip1.Enabled = False
		cmdSend1.Enabled = False
		txtAddress_Date1.Enabled = False
		txtAddress_Verified_Date1.Enabled = False
		chkVerifiedAddress1.Enabled = False
		txtLandlor1.Enabled = False
		txtLandlor_Date1.Enabled = False
		txtCountyResidence1.Enabled = False
		txtD_PHONE11.Enabled = False
		txtPhone1Date1.Enabled = False
		txtD_PHONE21.Enabled = False
		txtPhone2Date1.Enabled = False
		txtD_SSN1.Enabled = False
		txtD_DOB1.Enabled = False
		' The SubPrime and E-results date boxes are disabled here but are not in the ReadOnly pass
		' below, so their ReadOnly value stays as it was.
		txtSubPrimeDate11.Enabled = False
		txtSubPrimeDate21.Enabled = False
		txtSubSearchDate11.Enabled = False
		txtSubSearchDate21.Enabled = False
		txtESearchDate11.Enabled = False
		txtESearchDate21.Enabled = False
		txtESearchDate31.Enabled = False
		txtESearchDate41.Enabled = False
		txtEResultsDate11.Enabled = False
		txtEResultsDate21.Enabled = False
		txtEResultsDate31.Enabled = False
		txtEResultsDate41.Enabled = False
		txtD_EMAIL1.Enabled = False
		txtD_GENDER1.Enabled = False
		txtD_DL1.Enabled = False
		txtD_DL_STATE1.Enabled = False
		txtScore11.Enabled = False
		txtScore21.Enabled = False
		txtAKA1.Enabled = False
		txtD_SPOUSE_NAME1.Enabled = False
		txtD_SPOUSE_SSN1.Enabled = False
		txtD_SPOUSE_DOB1.Enabled = False
		txtD_SPOUSE_DL1.Enabled = False
		txtD_SPOUSE_DL_STATE1.Enabled = False
		' cboLastResult1 is only disabled. The second pass sets no ReadOnly on it.
		cboLastResult1.Enabled = False
		txtENAME1.Enabled = False
		txtEADDRESS1.Enabled = False
		txtEPHONE1.Enabled = False
		txtEDATE1.Enabled = False
		txtEContact_Name1.Enabled = False
		txtBANKNAME11.Enabled = False
		txtBADDRESS11.Enabled = False
		txtBankPhone11.Enabled = False
		txtROUTINGNUMBER11.Enabled = False
		txtACCOUNT11.Enabled = False
		txtBANKDATE11.Enabled = False
		txtBANKNAME21.Enabled = False
		txtBADDRESS21.Enabled = False
		txtBankPhone21.Enabled = False
		txtROUTINGNUMBER21.Enabled = False
		txtACCOUNT21.Enabled = False
		txtBANKDATE21.Enabled = False
		txtASSETS11.Enabled = False
		txtASSETSDATE11.Enabled = False
		txtASSETS21.Enabled = False
		txtASSETSDATE21.Enabled = False
		txtOTHER11.Enabled = False
		txtOTHER21.Enabled = False
		txtOTHER31.Enabled = False
		txtOTHER41.Enabled = False
		txtDebtorRemarks1.Enabled = False
		txtNewNotes1.Enabled = False
		txtOtherDate11.Enabled = False
		txtOtherDate21.Enabled = False
		txtOtherDate31.Enabled = False
		txtOtherDate41.Enabled = False
		' The check boxes from chkDead_End1 through the search-needed flags get no ReadOnly line
		' below, so disabling them is the only lock they receive here.
		chkDead_End1.Enabled = False
		chkDoSubPrime11.Enabled = False
		chkDoSubPrime21.Enabled = False
		chkDoEmployment11.Enabled = False
		chkDoEmployment21.Enabled = False
		chkDoEmployment31.Enabled = False
		chkDoEmployment41.Enabled = False
		chkSSI1.Enabled = False
		chkDoNotCall1.Enabled = False
		' The search rows are Skiptrace followed by Search02 to Search15, fifteen in all. Each
		' flag has a date box with the same number, disabled just after, so row 05 pairs
		' chkSearch05_Needed1 with txtSearch05_Date1.
		chkSkiptrace_Needed1.Enabled = False
		chkSearch02_Needed1.Enabled = False
		chkSearch03_Needed1.Enabled = False
		chkSearch04_Needed1.Enabled = False
		chkSearch05_Needed1.Enabled = False
		chkSearch06_Needed1.Enabled = False
		chkSearch07_Needed1.Enabled = False
		chkSearch08_Needed1.Enabled = False
		chkSearch09_Needed1.Enabled = False
		chkSearch10_Needed1.Enabled = False
		chkSearch11_Needed1.Enabled = False
		chkSearch12_Needed1.Enabled = False
		chkSearch13_Needed1.Enabled = False
		chkSearch14_Needed1.Enabled = False
		chkSearch15_Needed1.Enabled = False
		txtSkiptrace_Date1.Enabled = False
		txtSearch02_Date1.Enabled = False
		txtSearch03_Date1.Enabled = False
		txtSearch04_Date1.Enabled = False
		txtSearch05_Date1.Enabled = False
		txtSearch06_Date1.Enabled = False
		txtSearch07_Date1.Enabled = False
		txtSearch08_Date1.Enabled = False
		txtSearch09_Date1.Enabled = False
		txtSearch10_Date1.Enabled = False
		txtSearch11_Date1.Enabled = False
		txtSearch12_Date1.Enabled = False
		txtSearch13_Date1.Enabled = False
		txtSearch14_Date1.Enabled = False
		txtSearch15_Date1.Enabled = False

		' Pick1_1 to Pick15_1 are disabled in the same 1-to-15 order as the search rows. The
		' number before the underscore is the row and the number after it is the debtor.
		Pick1_1.Enabled = False
		Pick2_1.Enabled = False
		Pick3_1.Enabled = False
		Pick4_1.Enabled = False
		Pick5_1.Enabled = False
		Pick6_1.Enabled = False
		Pick7_1.Enabled = False
		Pick8_1.Enabled = False
		Pick9_1.Enabled = False
		Pick10_1.Enabled = False
		Pick11_1.Enabled = False
		Pick12_1.Enabled = False
		Pick13_1.Enabled = False
		Pick14_1.Enabled = False
		Pick15_1.Enabled = False

		chkPossExecution1.Enabled = False
		' The document list, the letter name box and the letter command buttons are disabled only
		' for the first debtor. DisableDebtor2 has no matching lines.
		lstDocList1.Enabled = False
		txtLetterName1.Enabled = False

		cmdLetterSave1.Enabled = False
		chkRestrict1.Enabled = False
		cmdNew1.Enabled = False
		cmdPaidSearches1.Enabled = False
		cmdDelete1.Enabled = False
		cmdNamePath1.Enabled = False
		cmdOpenLetter1.Enabled = False

		txtNewNotes1.Enabled = False

		' The user-defined boxes are named txtUserDefinedD1 followed by a number from 1 to 10. So
		' txtUserDefinedD110 is box 10 of debtor 1, not box 110.
		txtUserDefinedD11.Enabled = False
		txtUserDefinedD12.Enabled = False
		txtUserDefinedD13.Enabled = False
		txtUserDefinedD14.Enabled = False
		txtUserDefinedD15.Enabled = False
		txtUserDefinedD16.Enabled = False
		txtUserDefinedD17.Enabled = False
		txtUserDefinedD18.Enabled = False
		txtUserDefinedD19.Enabled = False
		txtUserDefinedD110.Enabled = False

		' The second pass sets ReadOnly to False so that Enabled alone decides whether a box can
		' be edited. Code that later sets Enabled back to True gets an editable box without
		' touching ReadOnly.
		txtD_LAST_NAME1.ReadOnly = False
		txtD_FIRST_NAME1.ReadOnly = False
		txtD_MAILNAME1.ReadOnly = False
		txtD_ADDRESS1.ReadOnly = False
		txtD_CITY1.ReadOnly = False
		txtD_State1.ReadOnly = False
		txtD_Zip1.ReadOnly = False
		txtAddress_Date1.ReadOnly = False
		txtAddress_Verified_Date1.ReadOnly = False
		txtLandlor1.ReadOnly = False
		txtLandlor_Date1.ReadOnly = False
		txtCountyResidence1.ReadOnly = False
		txtD_PHONE11.ReadOnly = False
		txtPhone1Date1.ReadOnly = False
		txtD_PHONE21.ReadOnly = False
		txtPhone2Date1.ReadOnly = False
		txtD_SSN1.ReadOnly = False
		txtD_DOB1.ReadOnly = False
		txtSubSearchDate11.ReadOnly = False
		txtSubSearchDate21.ReadOnly = False
		txtESearchDate11.ReadOnly = False
		txtESearchDate21.ReadOnly = False
		txtESearchDate31.ReadOnly = False
		txtESearchDate41.ReadOnly = False
		txtD_EMAIL1.ReadOnly = False
		txtD_GENDER1.ReadOnly = False
		txtD_DL1.ReadOnly = False
		txtD_DL_STATE1.ReadOnly = False
		txtScore11.ReadOnly = False
		txtScore21.ReadOnly = False
		txtAKA1.ReadOnly = False
		txtD_SPOUSE_NAME1.ReadOnly = False
		txtD_SPOUSE_SSN1.ReadOnly = False
		txtD_SPOUSE_DOB1.ReadOnly = False
		txtD_SPOUSE_DL1.ReadOnly = False
		txtD_SPOUSE_DL_STATE1.ReadOnly = False

		txtENAME1.ReadOnly = False
		txtEADDRESS1.ReadOnly = False
		txtEPHONE1.ReadOnly = False
		txtEDATE1.ReadOnly = False
		txtEContact_Name1.ReadOnly = False
		txtBANKNAME11.ReadOnly = False
		txtBADDRESS11.ReadOnly = False
		txtBankPhone11.ReadOnly = False
		txtROUTINGNUMBER11.ReadOnly = False
		txtACCOUNT11.ReadOnly = False
		txtBANKDATE11.ReadOnly = False
		txtBANKNAME21.ReadOnly = False
		txtBADDRESS21.ReadOnly = False
		txtBankPhone21.ReadOnly = False
		txtROUTINGNUMBER21.ReadOnly = False
		txtACCOUNT21.ReadOnly = False
		txtBANKDATE21.ReadOnly = False
		txtASSETS11.ReadOnly = False
		txtASSETS21.ReadOnly = False
		txtASSETSDATE11.ReadOnly = False
		txtASSETSDATE21.ReadOnly = False
		txtOTHER11.ReadOnly = False
		txtOTHER21.ReadOnly = False
		txtOTHER31.ReadOnly = False
		txtOTHER41.ReadOnly = False
		txtNewNotes1.ReadOnly = False
		txtOtherDate11.ReadOnly = False
		txtOtherDate21.ReadOnly = False
		txtOtherDate31.ReadOnly = False
		txtOtherDate41.ReadOnly = False
		txtSkiptrace_Date1.ReadOnly = False
		txtSearch02_Date1.ReadOnly = False
		txtSearch03_Date1.ReadOnly = False
		txtSearch04_Date1.ReadOnly = False
		txtSearch05_Date1.ReadOnly = False
		txtSearch06_Date1.ReadOnly = False
		txtSearch07_Date1.ReadOnly = False
		txtSearch08_Date1.ReadOnly = False
		txtSearch09_Date1.ReadOnly = False
		txtSearch10_Date1.ReadOnly = False
		txtSearch11_Date1.ReadOnly = False
		txtSearch12_Date1.ReadOnly = False
		txtSearch13_Date1.ReadOnly = False
		txtSearch14_Date1.ReadOnly = False
		txtSearch15_Date1.ReadOnly = False

		txtLetterName1.ReadOnly = False
		' txtDebtorRemarks1 is the one box made read-only. When the panel is enabled again, its
		' text can be viewed and selected but not typed over.
		txtDebtorRemarks1.ReadOnly = True
		txtNewNotes1.ReadOnly = False

		txtUserDefinedD11.ReadOnly = False
		txtUserDefinedD12.ReadOnly = False
		txtUserDefinedD13.ReadOnly = False
		txtUserDefinedD14.ReadOnly = False
		txtUserDefinedD15.ReadOnly = False
		txtUserDefinedD16.ReadOnly = False
		txtUserDefinedD17.ReadOnly = False
		txtUserDefinedD18.ReadOnly = False
		txtUserDefinedD19.ReadOnly = False
		txtUserDefinedD110.ReadOnly = False


	End Sub
	''' <summary>
	''' Runs the same two passes as DisableDebtor1 for the second debtor, using names that end in 2
	''' instead of 1 (txtD_PHONE12 is phone 1 of debtor 2). It has no lines for a document list,
	''' letter name, or letter save, new, delete, name-path or open-letter controls, or for a
	''' restrict box, so this method leaves any such debtor-2 controls alone.
	''' </summary>
	Private Sub DisableDebtor2()
		chkMarkDebtor2.Enabled = False
		txtD_LAST_NAME2.Enabled = False
		chkUpLowD2.Enabled = False
		txtD_FIRST_NAME2.Enabled = False
		txtD_MAILNAME2.Enabled = False
		txtD_ADDRESS2.Enabled = False
		txtD_CITY2.Enabled = False
		txtD_State2.Enabled = False
		txtD_Zip2.Enabled = False
		cmdSend2.Enabled = False
		txtAddress_Date2.Enabled = False
		txtAddress_Verified_Date2.Enabled = False
		chkVerifiedAddress2.Enabled = False
		txtLandlor2.Enabled = False
		txtLandlor_Date2.Enabled = False
		txtCountyResidence2.Enabled = False
		txtD_PHONE12.Enabled = False
		txtPhone1Date2.Enabled = False
		txtD_PHONE22.Enabled = False
		txtPhone2Date2.Enabled = False
		txtD_SSN2.Enabled = False
		txtD_DOB2.Enabled = False
		txtSubPrimeDate12.Enabled = False
		txtSubPrimeDate22.Enabled = False
		txtSubSearchDate12.Enabled = False
		txtSubSearchDate22.Enabled = False
		txtESearchDate12.Enabled = False
		txtESearchDate22.Enabled = False
		txtESearchDate32.Enabled = False
		txtESearchDate42.Enabled = False
		txtEResultsDate12.Enabled = False
		txtEResultsDate22.Enabled = False
		txtEResultsDate32.Enabled = False
		txtEResultsDate42.Enabled = False
		txtD_EMAIL2.Enabled = False
		txtD_GENDER2.Enabled = False
		txtD_DL2.Enabled = False
		txtD_DL_STATE2.Enabled = False
		txtScore12.Enabled = False
		txtScore22.Enabled = False
		txtAKA2.Enabled = False
		txtD_SPOUSE_NAME2.Enabled = False
		txtD_SPOUSE_SSN2.Enabled = False
		txtD_SPOUSE_DOB2.Enabled = False
		txtD_SPOUSE_DL2.Enabled = False
		txtD_SPOUSE_DL_STATE2.Enabled = False
		cboLastResult2.Enabled = False
		txtENAME2.Enabled = False
		txtEADDRESS2.Enabled = False
		txtEPHONE2.Enabled = False
		txtEDATE2.Enabled = False
		txtEContact_Name2.Enabled = False
		' The bank rows list phone before address here, the reverse of DisableDebtor1. The order
		' has no effect, because each line sets one independent property.
		txtBANKNAME12.Enabled = False
		txtBankPhone12.Enabled = False
		txtBADDRESS12.Enabled = False
		txtROUTINGNUMBER12.Enabled = False
		txtACCOUNT12.Enabled = False
		txtBANKDATE12.Enabled = False
		txtBANKNAME22.Enabled = False
		txtBankPhone22.Enabled = False
		txtBADDRESS22.Enabled = False
		txtROUTINGNUMBER22.Enabled = False
		txtACCOUNT22.Enabled = False
		txtBANKDATE22.Enabled = False
		txtASSETS12.Enabled = False
		txtASSETSDATE12.Enabled = False
		txtASSETS22.Enabled = False
		txtASSETSDATE22.Enabled = False
		txtOTHER12.Enabled = False
		txtOTHER22.Enabled = False
		txtOTHER32.Enabled = False
		txtOTHER42.Enabled = False
		txtNewNotes2.Enabled = False
		txtOtherDate12.Enabled = False
		txtOtherDate22.Enabled = False
		txtOtherDate32.Enabled = False
		txtOtherDate42.Enabled = False
		chkDead_End2.Enabled = False
		chkDoSubPrime12.Enabled = False
		chkDoSubPrime22.Enabled = False
		chkDoEmployment12.Enabled = False
		chkDoEmployment22.Enabled = False
		chkDoEmployment32.Enabled = False
		chkDoEmployment42.Enabled = False
		chkSSI2.Enabled = False
		chkDoNotCall2.Enabled = False
		chkSkiptrace_Needed2.Enabled = False
		chkSearch02_Needed2.Enabled = False
		chkSearch03_Needed2.Enabled = False
		chkSearch04_Needed2.Enabled = False
		chkSearch05_Needed2.Enabled = False
		chkSearch06_Needed2.Enabled = False
		chkSearch07_Needed2.Enabled = False
		chkSearch08_Needed2.Enabled = False
		chkSearch09_Needed2.Enabled = False
		chkSearch10_Needed2.Enabled = False
		chkSearch11_Needed2.Enabled = False
		chkSearch12_Needed2.Enabled = False
		chkSearch13_Needed2.Enabled = False
		chkSearch14_Needed2.Enabled = False
		chkSearch15_Needed2.Enabled = False
		txtSkiptrace_Date2.Enabled = False
		txtSearch02_Date2.Enabled = False
		txtSearch03_Date2.Enabled = False
		txtSearch04_Date2.Enabled = False
		txtSearch05_Date2.Enabled = False
		txtSearch06_Date2.Enabled = False
		txtSearch07_Date2.Enabled = False
		txtSearch08_Date2.Enabled = False
		txtSearch09_Date2.Enabled = False
		txtSearch10_Date2.Enabled = False
		txtSearch11_Date2.Enabled = False
		txtSearch12_Date2.Enabled = False
		txtSearch13_Date2.Enabled = False
		txtSearch14_Date2.Enabled = False
		txtSearch15_Date2.Enabled = False

		Pick1_2.Enabled = False
		Pick2_2.Enabled = False
		Pick3_2.Enabled = False
		Pick4_2.Enabled = False
		Pick5_2.Enabled = False
		Pick6_2.Enabled = False
		Pick7_2.Enabled = False
		Pick8_2.Enabled = False
		Pick9_2.Enabled = False
		Pick10_2.Enabled = False
		Pick11_2.Enabled = False
		Pick12_2.Enabled = False
		Pick13_2.Enabled = False
		Pick14_2.Enabled = False
		Pick15_2.Enabled = False

		' Unlike DisableDebtor1, nothing letter-related follows the Pick row. Only
		' chkPossExecution2, cmdPaidSearches2 and the remarks and notes boxes are disabled before
		' the user-defined boxes.
		chkPossExecution2.Enabled = False
		cmdPaidSearches2.Enabled = False
		txtDebtorRemarks2.Enabled = False
		txtNewNotes2.Enabled = False

		' txtUserDefinedD21 to txtUserDefinedD210 are boxes 1 to 10 of debtor 2, so
		' txtUserDefinedD210 is box 10.
		txtUserDefinedD21.Enabled = False
		txtUserDefinedD22.Enabled = False
		txtUserDefinedD23.Enabled = False
		txtUserDefinedD24.Enabled = False
		txtUserDefinedD25.Enabled = False
		txtUserDefinedD26.Enabled = False
		txtUserDefinedD27.Enabled = False
		txtUserDefinedD28.Enabled = False
		txtUserDefinedD29.Enabled = False
		txtUserDefinedD210.Enabled = False

		' The ReadOnly pass for debtor 2. As in DisableDebtor1, the SubPrime and E-results date
		' boxes are not reset and keep their previous ReadOnly value.
		txtD_LAST_NAME2.ReadOnly = False
		txtD_FIRST_NAME2.ReadOnly = False
		txtD_MAILNAME2.ReadOnly = False
		txtD_ADDRESS2.ReadOnly = False
		txtD_CITY2.ReadOnly = False
		txtD_State2.ReadOnly = False
		txtD_Zip2.ReadOnly = False
		txtAddress_Date2.ReadOnly = False
		txtAddress_Verified_Date2.ReadOnly = False
		txtLandlor2.ReadOnly = False
		txtLandlor_Date2.ReadOnly = False
		txtCountyResidence2.ReadOnly = False
		txtD_PHONE12.ReadOnly = False
		txtPhone1Date2.ReadOnly = False
		txtD_PHONE22.ReadOnly = False
		txtPhone2Date2.ReadOnly = False
		txtD_SSN2.ReadOnly = False
		txtD_DOB2.ReadOnly = False
		txtSubSearchDate12.ReadOnly = False
		txtSubSearchDate22.ReadOnly = False
		txtESearchDate12.ReadOnly = False
		txtESearchDate22.ReadOnly = False
		txtESearchDate32.ReadOnly = False
		txtESearchDate42.ReadOnly = False
		txtD_EMAIL2.ReadOnly = False
		txtD_GENDER2.ReadOnly = False
		txtD_DL2.ReadOnly = False
		txtD_DL_STATE2.ReadOnly = False
		txtScore12.ReadOnly = False
		txtScore22.ReadOnly = False
		txtAKA2.ReadOnly = False
		txtD_SPOUSE_NAME2.ReadOnly = False
		txtD_SPOUSE_SSN2.ReadOnly = False
		txtD_SPOUSE_DOB2.ReadOnly = False
		txtD_SPOUSE_DL2.ReadOnly = False
		txtD_SPOUSE_DL_STATE2.ReadOnly = False
		txtENAME2.ReadOnly = False
		txtEADDRESS2.ReadOnly = False
		txtEPHONE2.ReadOnly = False
		txtEDATE2.ReadOnly = False
		txtEContact_Name2.ReadOnly = False
		txtBANKNAME12.ReadOnly = False
		txtBankPhone12.ReadOnly = False
		txtBADDRESS12.ReadOnly = False
		txtROUTINGNUMBER12.ReadOnly = False
		txtACCOUNT12.ReadOnly = False
		txtBANKDATE12.ReadOnly = False
		txtBANKNAME22.ReadOnly = False
		txtBankPhone22.ReadOnly = False
		txtBADDRESS22.ReadOnly = False
		txtROUTINGNUMBER22.ReadOnly = False
		txtACCOUNT22.ReadOnly = False
		txtBANKDATE22.ReadOnly = False
		txtASSETS12.ReadOnly = False
		txtASSETS22.ReadOnly = False
		txtASSETSDATE12.ReadOnly = False
		txtASSETSDATE22.ReadOnly = False
		txtOTHER12.ReadOnly = False
		txtOTHER22.ReadOnly = False
		txtOTHER32.ReadOnly = False
		txtOTHER42.ReadOnly = False
		txtNewNotes2.ReadOnly = False
		txtOtherDate12.ReadOnly = False
		txtOtherDate22.ReadOnly = False
		txtOtherDate32.ReadOnly = False
		txtOtherDate42.ReadOnly = False
		txtSkiptrace_Date2.ReadOnly = False
		txtSearch02_Date2.ReadOnly = False
		txtSearch03_Date2.ReadOnly = False
		txtSearch04_Date2.ReadOnly = False
		txtSearch05_Date2.ReadOnly = False
		txtSearch06_Date2.ReadOnly = False
		txtSearch07_Date2.ReadOnly = False
		txtSearch08_Date2.ReadOnly = False
		txtSearch09_Date2.ReadOnly = False
		txtSearch10_Date2.ReadOnly = False
		txtSearch11_Date2.ReadOnly = False
		txtSearch12_Date2.ReadOnly = False
		txtSearch13_Date2.ReadOnly = False
		txtSearch14_Date2.ReadOnly = False
		txtSearch15_Date2.ReadOnly = False
		' txtDebtorRemarks2 is the one box made read-only, matching txtDebtorRemarks1, so the
		' remarks stay uneditable even after the panel is enabled again.
		txtDebtorRemarks2.ReadOnly = True
		txtNewNotes2.ReadOnly = False

		txtUserDefinedD21.ReadOnly = False
		txtUserDefinedD22.ReadOnly = False
		txtUserDefinedD23.ReadOnly = False
		txtUserDefinedD24.ReadOnly = False
		txtUserDefinedD25.ReadOnly = False
		txtUserDefinedD26.ReadOnly = False
		txtUserDefinedD27.ReadOnly = False
		txtUserDefinedD28.ReadOnly = False
		txtUserDefinedD29.ReadOnly = False
		txtUserDefinedD210.ReadOnly = False

	End Sub

End Class
