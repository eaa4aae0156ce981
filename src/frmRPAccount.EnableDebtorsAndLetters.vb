Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.FileIO
Imports System.Text
Imports System.Net.Mail
Imports System.ComponentModel 'Added 6/20/2017 for sorting
Imports System.Management 'Added 5/10/2018 for printing
Imports GalteVan.SortFunctions
Imports System.Text.RegularExpressions 'Added 3/12/2018
Imports System.Data.SqlClient
Imports System.Collections.Concurrent 'To correct concurrency 1/23/2020
Imports System.Threading.Tasks  'RESOLVES SIMULTANEOUS BULK DEBTOR ACCESS 3/25/2020
Imports Microsoft.VisualBasic.Logging

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Locks debtor 1's letter schedule by turning Enabled off on every slot, whether or not its
    ''' need-letter box is checked. Run this before EnableDebtor1Letters, because that routine only
    ''' ever turns controls on. Without this step, a slot whose need-letter box has since been
    ''' cleared would stay editable.
    ''' </summary>
    Private Sub DisableDebtor1Letters()
        ' The chkNeither1 box, the four radio buttons and the four text boxes in this group are
        ' the ones EnableDebtor1Letters reopens with no condition. Locking them first means the
        ' pair of routines always leaves this group in a known state.
        chkNeither1.Enabled = False
        rdoSettlePer1.Enabled = False
        rdoSettleDollar1.Enabled = False
        rdoDays1.Enabled = False
        rdoMonthly1.Enabled = False
        txtNumberofDays1.Enabled = False
        txtPaymentAmount1.Enabled = False
        txtLetterSettlePer1.Enabled = False
        txtLetterSettle1.Enabled = False
        ' The letter panel is hidden here and also in EnableDebtor1Letters, so neither routine
        ' ever leaves it showing.
        PanelLetter1.Visible = False
        ' Setting the same property to the same value again has no further effect.
        cmdNote2Debtor1.Enabled = False
        ' The start date, review date and reset controls form the second group that
        ' EnableDebtor1Letters reopens, whichever slots are needed.
        txtPaymentStartDate1.Enabled = False
        txtLetterReviewDate1.Enabled = False
        cmdResetDates1.Enabled = False
        cmdNote2Debtor1.Enabled = False

        ' Slot controls are named with a two-digit slot number followed by the debtor digit. For
        ' example, chkLetter121 is slot 12 for debtor 1, and chkLetter122 is slot 12 for debtor 2.
        ' This routine touches all twelve slots, 01 through 12.
        chkLetter011.Enabled = False
        ' The chkNeedLetter boxes are not in this sweep. Their Checked and Enabled state survives
        ' the lock, so EnableDebtor1Letters can read it straight afterward to decide which slots
        ' to reopen.
        chkLetter021.Enabled = False
        chkLetter031.Enabled = False
        chkLetter041.Enabled = False
        chkLetter051.Enabled = False
        chkLetter061.Enabled = False
        chkLetter071.Enabled = False
        chkLetter081.Enabled = False
        chkLetter091.Enabled = False
        chkLetter101.Enabled = False
        chkLetter111.Enabled = False
        chkLetter121.Enabled = False

        ' EnableDebtor1Letters reopens a slot's letter box, payroll box, print date and due date
        ' together, so all four groups are locked here. If one group were dropped, that control
        ' would stay editable on a slot whose need-letter box was later cleared.
        chkPayroll011.Enabled = False
        chkPayroll021.Enabled = False
        chkPayroll031.Enabled = False
        chkPayroll041.Enabled = False
        chkPayroll051.Enabled = False
        chkPayroll061.Enabled = False
        chkPayroll071.Enabled = False
        chkPayroll081.Enabled = False
        chkPayroll091.Enabled = False
        chkPayroll101.Enabled = False
        chkPayroll111.Enabled = False
        chkPayroll121.Enabled = False

        ' Print dates for slots 01 to 12 follow the same slot-then-debtor naming, so
        ' txtToPrintDate071 is slot 07.
        txtToPrintDate011.Enabled = False
        txtToPrintDate021.Enabled = False
        txtToPrintDate031.Enabled = False
        txtToPrintDate041.Enabled = False
        txtToPrintDate051.Enabled = False
        txtToPrintDate061.Enabled = False
        txtToPrintDate071.Enabled = False
        txtToPrintDate081.Enabled = False
        txtToPrintDate091.Enabled = False
        txtToPrintDate101.Enabled = False
        txtToPrintDate111.Enabled = False
        txtToPrintDate121.Enabled = False

        ' With the due dates done, all 48 slot controls (four groups of twelve) are off. These are
        ' exactly the 48 that EnableDebtor1Letters can turn back on.
        txtDueDate011.Enabled = False
        txtDueDate021.Enabled = False
        txtDueDate031.Enabled = False
        txtDueDate041.Enabled = False
        txtDueDate051.Enabled = False
        txtDueDate061.Enabled = False
        txtDueDate071.Enabled = False
        txtDueDate081.Enabled = False
        txtDueDate091.Enabled = False
        txtDueDate101.Enabled = False
        txtDueDate111.Enabled = False
        txtDueDate121.Enabled = False

        ' From here on, ReadOnly is cleared rather than set. Once Enabled is turned back on, these
        ' boxes accept typing with no further step. While they are disabled, Enabled = False alone
        ' blocks input.
        txtAccountNumber1Letters.ReadOnly = False
        ' Neither this routine nor EnableDebtor1Letters changes Enabled on the account-number and
        ' ID-number letter boxes, so only their ReadOnly is set by this pair.
        ' DisableDebtor2Letters has no matching boxes.
        txtIDNumber1Letters.ReadOnly = False
        txtNumberofDays1.ReadOnly = False
        txtPaymentAmount1.ReadOnly = False
        txtLetterSettlePer1.ReadOnly = False
        txtLetterSettle1.ReadOnly = False
        ' txtNotes1 is handled like the account and ID boxes: ReadOnly is cleared, and its Enabled
        ' state is not changed by this routine.
        txtNotes1.ReadOnly = False
        txtPaymentStartDate1.ReadOnly = False
        txtLetterReviewDate1.ReadOnly = False

        ' ReadOnly is cleared on all twelve print dates, whether or not the slot is needed. For an
        ' unchecked slot this changes nothing the user sees, because EnableDebtor1Letters leaves
        ' that slot disabled.
        txtToPrintDate011.ReadOnly = False
        txtToPrintDate021.ReadOnly = False
        txtToPrintDate031.ReadOnly = False
        txtToPrintDate041.ReadOnly = False
        txtToPrintDate051.ReadOnly = False
        txtToPrintDate061.ReadOnly = False
        txtToPrintDate071.ReadOnly = False
        txtToPrintDate081.ReadOnly = False
        txtToPrintDate091.ReadOnly = False
        txtToPrintDate101.ReadOnly = False
        txtToPrintDate111.ReadOnly = False
        txtToPrintDate121.ReadOnly = False

        ' The due dates get the same treatment, so after this routine no slot date box is
        ' read-only. EnableDebtor1Letters never touches ReadOnly and relies on this.
        txtDueDate011.ReadOnly = False
        txtDueDate021.ReadOnly = False
        txtDueDate031.ReadOnly = False
        txtDueDate041.ReadOnly = False
        txtDueDate051.ReadOnly = False
        txtDueDate061.ReadOnly = False
        txtDueDate071.ReadOnly = False
        txtDueDate081.ReadOnly = False
        txtDueDate091.ReadOnly = False
        txtDueDate101.ReadOnly = False
        txtDueDate111.ReadOnly = False
        txtDueDate121.ReadOnly = False

        ' txtLastDueDate1 only has ReadOnly cleared. This routine never changes its Enabled state.
        txtLastDueDate1.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Debtor 2 counterpart of DisableDebtor1Letters. Run it before EnableDebtor2Letters, because
    ''' that routine never turns a slot off.
    ''' </summary>
    Private Sub DisableDebtor2Letters()
        ' Steps run in the same order as the debtor 1 routine: the controls EnableDebtor2Letters
        ' reopens unconditionally, then the four twelve-slot groups, then the ReadOnly sweep.
        chkNeither2.Enabled = False
        rdoSettlePer2.Enabled = False
        rdoSettleDollar2.Enabled = False
        rdoDays2.Enabled = False
        rdoMonthly2.Enabled = False
        txtNumberofDays2.Enabled = False
        txtPaymentAmount2.Enabled = False
        txtLetterSettlePer2.Enabled = False
        txtLetterSettle2.Enabled = False
        ' The letter panel is hidden on both the disable and enable paths.
        PanelLetter2.Visible = False
        ' cmdNote2Debtor2 is set twice in this routine. The second assignment changes nothing.
        cmdNote2Debtor2.Enabled = False
        ' EnableDebtor2Letters turns these date and reset controls back on without checking any
        ' slot.
        txtPaymentStartDate2.Enabled = False
        txtLetterReviewDate2.Enabled = False
        cmdResetDates2.Enabled = False
        cmdNote2Debtor2.Enabled = False

        ' Slot naming follows the same pattern, ending in debtor digit 2. For example,
        ' txtDueDate052 is slot 05 for debtor 2.
        chkLetter012.Enabled = False
        chkLetter022.Enabled = False
        chkLetter032.Enabled = False
        chkLetter042.Enabled = False
        chkLetter052.Enabled = False
        chkLetter062.Enabled = False
        chkLetter072.Enabled = False
        chkLetter082.Enabled = False
        chkLetter092.Enabled = False
        chkLetter102.Enabled = False
        chkLetter112.Enabled = False
        chkLetter122.Enabled = False

        ' These are the payroll boxes for debtor 2's slots 01 to 12. Together with the letter,
        ' print date and due date groups, they make up the 48 controls EnableDebtor2Letters can
        ' reopen.
        chkPayroll012.Enabled = False
        chkPayroll022.Enabled = False
        chkPayroll032.Enabled = False
        chkPayroll042.Enabled = False
        chkPayroll052.Enabled = False
        chkPayroll062.Enabled = False
        chkPayroll072.Enabled = False
        chkPayroll082.Enabled = False
        chkPayroll092.Enabled = False
        chkPayroll102.Enabled = False
        chkPayroll112.Enabled = False
        chkPayroll122.Enabled = False

        ' Each print date box is reopened only when the need-letter box with the same slot and
        ' debtor digits is checked. For example, chkNeedLetter072 governs txtToPrintDate072.
        txtToPrintDate012.Enabled = False
        txtToPrintDate022.Enabled = False
        txtToPrintDate032.Enabled = False
        txtToPrintDate042.Enabled = False
        txtToPrintDate052.Enabled = False
        txtToPrintDate062.Enabled = False
        txtToPrintDate072.Enabled = False
        txtToPrintDate082.Enabled = False
        txtToPrintDate092.Enabled = False
        txtToPrintDate102.Enabled = False
        txtToPrintDate112.Enabled = False
        txtToPrintDate122.Enabled = False

        ' Once this group is done, every slot control of debtor 2 is disabled, whatever its
        ' need-letter box says.
        txtDueDate012.Enabled = False
        txtDueDate022.Enabled = False
        txtDueDate032.Enabled = False
        txtDueDate042.Enabled = False
        txtDueDate052.Enabled = False
        txtDueDate062.Enabled = False
        txtDueDate072.Enabled = False
        txtDueDate082.Enabled = False
        txtDueDate092.Enabled = False
        txtDueDate102.Enabled = False
        txtDueDate112.Enabled = False
        txtDueDate122.Enabled = False


        ' ReadOnly is cleared so the boxes become typeable as soon as Enabled is set again.
        txtNumberofDays2.ReadOnly = False
        txtPaymentAmount2.ReadOnly = False
        txtLetterSettlePer2.ReadOnly = False
        txtLetterSettle2.ReadOnly = False
        ' As with txtNotes1, txtNotes2 only has ReadOnly cleared. Unlike the debtor 1 routine,
        ' this ReadOnly list includes no account-number or ID-number box.
        txtNotes2.ReadOnly = False
        txtPaymentStartDate2.ReadOnly = False
        txtLetterReviewDate2.ReadOnly = False

        ' ReadOnly is cleared on all twelve slots, checked or not. EnableDebtor2Letters relies on
        ' this because it never sets ReadOnly itself.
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

        ' txtLastDueDate2 only has ReadOnly cleared. Its Enabled state is left unchanged here.
        txtLastDueDate2.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Unlocks debtor 1's contact, identity, employment, bank, asset, search and user-defined
    ''' fields. It only ever sets Enabled = True, so calling it again changes nothing. Locking these
    ''' fields has to be done elsewhere.
    ''' </summary>
    Private Sub EnableDebtor1()
        ' Neither DisableDebtor1Letters nor EnableDebtor1Letters touches any control in this
        ' routine. So this routine and the letter routines can run in either order without undoing
        ' each other.
        chkMarkDebtor1.Enabled = True
        txtD_LAST_NAME1.Enabled = True
        chkUpLowD1.Enabled = True
        txtD_FIRST_NAME1.Enabled = True
        txtD_MAILNAME1.Enabled = True
        txtD_ADDRESS1.Enabled = True
        txtD_CITY1.Enabled = True
        txtD_State1.Enabled = True
        txtD_Zip1.Enabled = True
        cmdSend1.Enabled = True
        txtAddress_Date1.Enabled = True
        txtAddress_Verified_Date1.Enabled = True
        chkVerifiedAddress1.Enabled = True
        txtLandlor1.Enabled = True
        txtLandlor_Date1.Enabled = True
        txtCountyResidence1.Enabled = True
        txtD_PHONE11.Enabled = True
        txtPhone1Date1.Enabled = True
        txtD_PHONE21.Enabled = True
        txtPhone2Date1.Enabled = True
        txtD_SSN1.Enabled = True
        txtD_DOB1.Enabled = True
        ' Only these search and results date slots are enabled here: SubPrime 1 and 2, SubSearch
        ' 1, ESearch 1, 2 and 4, and EResults 1 to 4.
        txtSubPrimeDate11.Enabled = True
        txtSubPrimeDate21.Enabled = True
        txtSubSearchDate11.Enabled = True
        txtESearchDate11.Enabled = True
        txtESearchDate21.Enabled = True
        txtESearchDate41.Enabled = True
        txtEResultsDate11.Enabled = True
        txtEResultsDate21.Enabled = True
        txtEResultsDate31.Enabled = True
        txtEResultsDate41.Enabled = True
        txtD_EMAIL1.Enabled = True
        txtD_GENDER1.Enabled = True
        txtD_DL1.Enabled = True
        txtD_DL_STATE1.Enabled = True
        txtScore11.Enabled = True
        txtScore21.Enabled = True
        txtAKA1.Enabled = True
        txtD_SPOUSE_NAME1.Enabled = True
        txtD_SPOUSE_SSN1.Enabled = True
        txtD_SPOUSE_DOB1.Enabled = True
        txtD_SPOUSE_DL1.Enabled = True
        txtD_SPOUSE_DL_STATE1.Enabled = True
        cboLastResult1.Enabled = True
        txtENAME1.Enabled = True
        txtEADDRESS1.Enabled = True
        txtEPHONE1.Enabled = True
        txtEDATE1.Enabled = True
        txtEContact_Name1.Enabled = True
        ' Bank slots 11 and 21 each get the same six boxes: BANKNAME, BADDRESS, BankPhone,
        ' ROUTINGNUMBER, ACCOUNT and BANKDATE. Here the first digit is the slot and the last digit
        ' is the debtor.
        txtBANKNAME11.Enabled = True
        txtBADDRESS11.Enabled = True
        txtBankPhone11.Enabled = True
        txtROUTINGNUMBER11.Enabled = True
        txtACCOUNT11.Enabled = True
        txtBANKDATE11.Enabled = True
        txtBANKNAME21.Enabled = True
        txtBADDRESS21.Enabled = True
        txtBankPhone21.Enabled = True
        txtROUTINGNUMBER21.Enabled = True
        txtACCOUNT21.Enabled = True
        txtBANKDATE21.Enabled = True
        ' This covers two asset slots with their dates, then four OTHER slots with four matching
        ' date boxes.
        txtASSETS11.Enabled = True
        txtASSETSDATE11.Enabled = True
        txtASSETS21.Enabled = True
        txtASSETSDATE21.Enabled = True
        txtOTHER11.Enabled = True
        txtOTHER21.Enabled = True
        txtOTHER31.Enabled = True
        txtOTHER41.Enabled = True
        txtOtherDate11.Enabled = True
        txtOtherDate21.Enabled = True
        txtOtherDate31.Enabled = True
        txtOtherDate41.Enabled = True
        ' For debtor 1 the task boxes enabled are chkDoSubPrime11 and chkDoEmployment 11, 21 and
        ' 41. EnableDebtor2 enables SubPrime 12 and 22 and Employment 12 to 42, so the two
        ' routines do not cover the same slot numbers.
        chkDead_End1.Enabled = True
        chkDoSubPrime11.Enabled = True
        chkDoEmployment11.Enabled = True
        chkDoEmployment21.Enabled = True
        chkDoEmployment41.Enabled = True
        chkSSI1.Enabled = True
        chkDoNotCall1.Enabled = True
        chkSkiptrace_Needed1.Enabled = True
        ' Skiptrace holds the first of the fifteen search rows, followed by Search02 to Search15.
        ' The same layout applies to the Needed boxes and to the date boxes below.
        chkSearch02_Needed1.Enabled = True
        chkSearch03_Needed1.Enabled = True
        chkSearch04_Needed1.Enabled = True
        chkSearch05_Needed1.Enabled = True
        chkSearch06_Needed1.Enabled = True
        chkSearch07_Needed1.Enabled = True
        chkSearch08_Needed1.Enabled = True
        chkSearch09_Needed1.Enabled = True
        chkSearch10_Needed1.Enabled = True
        chkSearch11_Needed1.Enabled = True
        chkSearch12_Needed1.Enabled = True
        chkSearch13_Needed1.Enabled = True
        chkSearch14_Needed1.Enabled = True
        chkSearch15_Needed1.Enabled = True
        ' Each Search NN Needed checkbox has a matching date box and Pick control, numbered 1 to
        ' 15. They are enabled as a group so the set stays consistent.
        txtSkiptrace_Date1.Enabled = True
        txtSearch02_Date1.Enabled = True
        txtSearch03_Date1.Enabled = True
        txtSearch04_Date1.Enabled = True
        txtSearch05_Date1.Enabled = True
        txtSearch06_Date1.Enabled = True
        txtSearch07_Date1.Enabled = True
        txtSearch08_Date1.Enabled = True
        txtSearch09_Date1.Enabled = True
        txtSearch10_Date1.Enabled = True
        txtSearch11_Date1.Enabled = True
        txtSearch12_Date1.Enabled = True
        txtSearch13_Date1.Enabled = True
        txtSearch14_Date1.Enabled = True
        txtSearch15_Date1.Enabled = True
        ' In the Pick names, the number before the underscore is the row (1 to 15) and the digit
        ' after it is the debtor. So Pick15_1 is row 15 for debtor 1.
        Pick1_1.Enabled = True
        Pick2_1.Enabled = True
        Pick3_1.Enabled = True
        Pick4_1.Enabled = True
        Pick5_1.Enabled = True
        Pick6_1.Enabled = True
        Pick7_1.Enabled = True
        Pick8_1.Enabled = True
        Pick9_1.Enabled = True
        Pick10_1.Enabled = True
        Pick11_1.Enabled = True
        Pick12_1.Enabled = True
        Pick13_1.Enabled = True
        Pick14_1.Enabled = True
        Pick15_1.Enabled = True
        chkPossExecution1.Enabled = True
        ' The document list, New and paid-searches controls enabled here are the same ones
        ' cmdLetterSave1_Click turns back on after a save. cmdDelete1, cmdLetterSave1,
        ' chkRestrict1 and cmdNamePath1 are not touched, so the document-list handlers still
        ' decide them; for example, Delete still waits for a list click.
        lstDocList1.Enabled = True
        ' Enabled only when the box already holds text. An empty box is left in whatever Enabled
        ' state it already had, since nothing here turns it off.
        If txtLetterName1.Text > "" Then txtLetterName1.Enabled = True
        cmdNew1.Enabled = True
        cmdPaidSearches1.Enabled = True
        txtDebtorRemarks1.Enabled = True
        txtNewNotes1.Enabled = True
        ' The user-defined boxes put the debtor digit first. D11 to D19 and then D110 are boxes 1
        ' to 10 for debtor 1, so D110 is the tenth box.
        txtUserDefinedD11.Enabled = True
        txtUserDefinedD12.Enabled = True
        txtUserDefinedD13.Enabled = True
        txtUserDefinedD14.Enabled = True
        txtUserDefinedD15.Enabled = True
        txtUserDefinedD16.Enabled = True
        txtUserDefinedD17.Enabled = True
        txtUserDefinedD18.Enabled = True
        txtUserDefinedD19.Enabled = True
        txtUserDefinedD110.Enabled = True
    End Sub
    ''' <summary>
    ''' Debtor 2 counterpart of EnableDebtor1. It also only sets Enabled = True, so locking must
    ''' happen elsewhere.
    ''' </summary>
    Private Sub EnableDebtor2()
        ' This has the same shape as EnableDebtor1 but is not identical. It has no conditional
        ' step and no letter-name, document-list or New control, so its result never depends on
        ' form text.
        chkMarkDebtor2.Enabled = True
        txtD_LAST_NAME2.Enabled = True
        chkUpLowD2.Enabled = True
        txtD_FIRST_NAME2.Enabled = True
        txtD_MAILNAME2.Enabled = True
        txtD_ADDRESS2.Enabled = True
        txtD_CITY2.Enabled = True
        txtD_State2.Enabled = True
        txtD_Zip2.Enabled = True
        cmdSend2.Enabled = True
        txtAddress_Date2.Enabled = True
        txtAddress_Verified_Date2.Enabled = True
        chkVerifiedAddress2.Enabled = True
        txtLandlor2.Enabled = True
        txtLandlor_Date2.Enabled = True
        txtCountyResidence2.Enabled = True
        txtD_PHONE12.Enabled = True
        txtPhone1Date2.Enabled = True
        txtD_PHONE22.Enabled = True
        txtPhone2Date2.Enabled = True
        txtD_SSN2.Enabled = True
        txtD_DOB2.Enabled = True
        ' For debtor 2, every date slot in these four series is enabled: SubPrime 1 and 2,
        ' SubSearch 1 and 2, ESearch 1 to 4 and EResults 1 to 4. That is more than the debtor 1
        ' routine opens.
        txtSubPrimeDate12.Enabled = True
        txtSubPrimeDate22.Enabled = True
        txtSubSearchDate12.Enabled = True
        txtSubSearchDate22.Enabled = True
        txtESearchDate12.Enabled = True
        txtESearchDate22.Enabled = True
        txtESearchDate32.Enabled = True
        txtESearchDate42.Enabled = True
        txtEResultsDate12.Enabled = True
        txtEResultsDate22.Enabled = True
        txtEResultsDate32.Enabled = True
        txtEResultsDate42.Enabled = True
        txtD_EMAIL2.Enabled = True
        txtD_GENDER2.Enabled = True
        txtD_DL2.Enabled = True
        txtD_DL_STATE2.Enabled = True
        txtScore12.Enabled = True
        txtScore22.Enabled = True
        txtAKA2.Enabled = True
        txtD_SPOUSE_NAME2.Enabled = True
        txtD_SPOUSE_SSN2.Enabled = True
        txtD_SPOUSE_DOB2.Enabled = True
        txtD_SPOUSE_DL2.Enabled = True
        txtD_SPOUSE_DL_STATE2.Enabled = True
        cboLastResult2.Enabled = True
        txtENAME2.Enabled = True
        txtEADDRESS2.Enabled = True
        txtEPHONE2.Enabled = True
        txtEDATE2.Enabled = True
        txtEContact_Name2.Enabled = True
        ' The bank phone box is enabled before the address box here, the reverse of debtor 1.
        ' Since each line only sets Enabled to True, the order has no effect.
        txtBANKNAME12.Enabled = True
        txtBankPhone12.Enabled = True
        txtBADDRESS12.Enabled = True
        txtROUTINGNUMBER12.Enabled = True
        txtACCOUNT12.Enabled = True
        txtBANKDATE12.Enabled = True
        txtBANKNAME22.Enabled = True
        txtBankPhone22.Enabled = True
        txtBADDRESS22.Enabled = True
        txtROUTINGNUMBER22.Enabled = True
        txtACCOUNT22.Enabled = True
        txtBANKDATE22.Enabled = True
        txtASSETS12.Enabled = True
        txtASSETSDATE12.Enabled = True
        txtASSETS22.Enabled = True
        txtASSETSDATE22.Enabled = True
        txtOTHER12.Enabled = True
        txtOTHER22.Enabled = True
        txtOTHER32.Enabled = True
        txtOTHER42.Enabled = True
        txtOtherDate12.Enabled = True
        txtOtherDate22.Enabled = True
        txtOtherDate32.Enabled = True
        txtOtherDate42.Enabled = True
        chkDead_End2.Enabled = True
        ' For debtor 2, both SubPrime boxes and all four Employment boxes are enabled.
        chkDoSubPrime12.Enabled = True
        chkDoSubPrime22.Enabled = True
        chkDoEmployment12.Enabled = True
        chkDoEmployment22.Enabled = True
        chkDoEmployment32.Enabled = True
        chkDoEmployment42.Enabled = True
        chkSSI2.Enabled = True
        chkDoNotCall2.Enabled = True
        chkSkiptrace_Needed2.Enabled = True
        chkSearch02_Needed2.Enabled = True
        chkSearch03_Needed2.Enabled = True
        chkSearch04_Needed2.Enabled = True
        chkSearch05_Needed2.Enabled = True
        chkSearch06_Needed2.Enabled = True
        chkSearch07_Needed2.Enabled = True
        chkSearch08_Needed2.Enabled = True
        chkSearch09_Needed2.Enabled = True
        chkSearch10_Needed2.Enabled = True
        chkSearch11_Needed2.Enabled = True
        chkSearch12_Needed2.Enabled = True
        chkSearch13_Needed2.Enabled = True
        chkSearch14_Needed2.Enabled = True
        chkSearch15_Needed2.Enabled = True
        txtSkiptrace_Date2.Enabled = True
        txtSearch02_Date2.Enabled = True
        txtSearch03_Date2.Enabled = True
        txtSearch04_Date2.Enabled = True
        txtSearch05_Date2.Enabled = True
        txtSearch06_Date2.Enabled = True
        txtSearch07_Date2.Enabled = True
        txtSearch08_Date2.Enabled = True
        txtSearch09_Date2.Enabled = True
        txtSearch10_Date2.Enabled = True
        txtSearch11_Date2.Enabled = True
        txtSearch12_Date2.Enabled = True
        txtSearch13_Date2.Enabled = True
        txtSearch14_Date2.Enabled = True
        txtSearch15_Date2.Enabled = True
        Pick1_2.Enabled = True
        Pick2_2.Enabled = True
        Pick3_2.Enabled = True
        Pick4_2.Enabled = True
        Pick5_2.Enabled = True
        Pick6_2.Enabled = True
        Pick7_2.Enabled = True
        Pick8_2.Enabled = True
        Pick9_2.Enabled = True
        Pick10_2.Enabled = True
        Pick11_2.Enabled = True
        Pick12_2.Enabled = True
        Pick13_2.Enabled = True
        Pick14_2.Enabled = True
        Pick15_2.Enabled = True
        ' From the document area, only cmdPaidSearches2 is enabled. The rest of this group is the
        ' remarks, the notes and the ten user-defined boxes.
        chkPossExecution2.Enabled = True
        cmdPaidSearches2.Enabled = True
        txtDebtorRemarks2.Enabled = True
        txtNewNotes2.Enabled = True
        ' The numbering matches debtor 1 but with debtor digit 2 first, so txtUserDefinedD210 is
        ' the tenth box.
        txtUserDefinedD21.Enabled = True
        txtUserDefinedD22.Enabled = True
        txtUserDefinedD23.Enabled = True
        txtUserDefinedD24.Enabled = True
        txtUserDefinedD25.Enabled = True
        txtUserDefinedD26.Enabled = True
        txtUserDefinedD27.Enabled = True
        txtUserDefinedD28.Enabled = True
        txtUserDefinedD29.Enabled = True
        txtUserDefinedD210.Enabled = True
    End Sub
    ''' <summary>
    ''' Enables a slot's print date, due date, letter and payroll controls only when that slot's
    ''' need-letter box is checked. Slots that are not checked are left untouched, not disabled. For
    ''' example, if only chkNeedLetter031 is checked, slot 03 becomes editable and slots 01, 02 and
    ''' 04 to 12 keep their earlier state. Run DisableDebtor1Letters first so those unchecked slots
    ''' end up locked.
    ''' </summary>
    Private Sub EnableDebtor1Letters()
        ' Slot 01's four controls open only when chkNeedLetter011.Checked is True, which for a
        ' WinForms CheckBox also holds in the indeterminate state. This routine never sets
        ' ReadOnly, so it relies on DisableDebtor1Letters having cleared it.
        If chkNeedLetter011.Checked = True Then
            txtToPrintDate011.Enabled = True
            txtDueDate011.Enabled = True
            chkLetter011.Enabled = True
            chkPayroll011.Enabled = True
        End If
        If chkNeedLetter021.Checked = True Then
            txtToPrintDate021.Enabled = True
            txtDueDate021.Enabled = True
            chkLetter021.Enabled = True
            chkPayroll021.Enabled = True
        End If
        ' Every slot repeats the same four-control block, keyed by its own need-letter box. A new
        ' slot needs a block here plus a lock and a ReadOnly clear in DisableDebtor1Letters, or it
        ' would be enabled once and never locked again.
        If chkNeedLetter031.Checked = True Then
            txtToPrintDate031.Enabled = True
            txtDueDate031.Enabled = True
            chkLetter031.Enabled = True
            chkPayroll031.Enabled = True
        End If
        If chkNeedLetter041.Checked = True Then
            txtToPrintDate041.Enabled = True
            txtDueDate041.Enabled = True
            chkLetter041.Enabled = True
            chkPayroll041.Enabled = True
        End If
        If chkNeedLetter051.Checked = True Then
            txtToPrintDate051.Enabled = True
            txtDueDate051.Enabled = True
            chkLetter051.Enabled = True
            chkPayroll051.Enabled = True
        End If
        If chkNeedLetter061.Checked = True Then
            txtToPrintDate061.Enabled = True
            txtDueDate061.Enabled = True
            chkLetter061.Enabled = True
            chkPayroll061.Enabled = True
        End If
        ' Worked case: with chkNeedLetter071 and chkNeedLetter101 checked after
        ' DisableDebtor1Letters, eight controls open, four for slot 07 and four for slot 10. The
        ' other 40 slot controls stay off.
        If chkNeedLetter071.Checked = True Then
            txtToPrintDate071.Enabled = True
            txtDueDate071.Enabled = True
            chkLetter071.Enabled = True
            chkPayroll071.Enabled = True
        End If
        If chkNeedLetter081.Checked = True Then
            txtToPrintDate081.Enabled = True
            txtDueDate081.Enabled = True
            chkLetter081.Enabled = True
            chkPayroll081.Enabled = True
        End If
        If chkNeedLetter091.Checked = True Then
            txtToPrintDate091.Enabled = True
            txtDueDate091.Enabled = True
            chkLetter091.Enabled = True
            chkPayroll091.Enabled = True
        End If
        If chkNeedLetter101.Checked = True Then
            txtToPrintDate101.Enabled = True
            txtDueDate101.Enabled = True
            chkLetter101.Enabled = True
            chkPayroll101.Enabled = True
        End If
        If chkNeedLetter111.Checked = True Then
            txtToPrintDate111.Enabled = True
            txtDueDate111.Enabled = True
            chkLetter111.Enabled = True
            chkPayroll111.Enabled = True
        End If
        ' Slot 12 is the last. No block has an Else, so an unchecked box leaves its slot exactly
        ' as the previous routine left it.
        If chkNeedLetter121.Checked = True Then
            txtToPrintDate121.Enabled = True
            txtDueDate121.Enabled = True
            chkLetter121.Enabled = True
            chkPayroll121.Enabled = True
        End If
        ' The settlement, payment and date controls below are enabled no matter which slots are
        ' needed, including when none are.
        chkNeither1.Enabled = True
        ' Unlike the slot blocks, this group ignores every need-letter box.
        rdoSettlePer1.Enabled = True
        rdoSettleDollar1.Enabled = True
        rdoDays1.Enabled = True
        rdoMonthly1.Enabled = True
        txtNumberofDays1.Enabled = True
        txtPaymentAmount1.Enabled = True
        txtLetterSettlePer1.Enabled = True
        txtLetterSettle1.Enabled = True
        ' The panel stays hidden even though the rest of the letter area is enabled.
        PanelLetter1.Visible = False
        cmdNote2Debtor1.Enabled = True
        ' The payment start and review dates reopen for editing even when no slot is needed.
        ' DisableDebtor1Letters has already cleared their ReadOnly.
        txtPaymentStartDate1.Enabled = True
        txtLetterReviewDate1.Enabled = True
        cmdResetDates1.Enabled = True
        ' This second assignment to cmdNote2Debtor1 adds nothing beyond the first.
        cmdNote2Debtor1.Enabled = True


    End Sub
    ''' <summary>
    ''' Debtor 2 counterpart of EnableDebtor1Letters. Only slots whose chkNeedLetterNN2 box is
    ''' checked are enabled, and unchecked slots are not turned off. Call DisableDebtor2Letters
    ''' first so those slots start out locked.
    ''' </summary>
    Private Sub EnableDebtor2Letters()
        ' Worked case: if only chkNeedLetter012 and chkNeedLetter122 are checked, slots 01 and 12
        ' of debtor 2 open. Slots 02 to 11 keep whatever state DisableDebtor2Letters gave them.
        If chkNeedLetter012.Checked = True Then
            txtToPrintDate012.Enabled = True
            txtDueDate012.Enabled = True
            chkLetter012.Enabled = True
            chkPayroll012.Enabled = True

        End If
        If chkNeedLetter022.Checked = True Then
            txtToPrintDate022.Enabled = True
            txtDueDate022.Enabled = True
            chkLetter022.Enabled = True
            chkPayroll022.Enabled = True

        End If
        If chkNeedLetter032.Checked = True Then
            txtToPrintDate032.Enabled = True
            txtDueDate032.Enabled = True
            chkLetter032.Enabled = True
            chkPayroll032.Enabled = True

        End If
        If chkNeedLetter042.Checked = True Then
            txtToPrintDate042.Enabled = True
            txtDueDate042.Enabled = True
            chkLetter042.Enabled = True
            chkPayroll042.Enabled = True

        End If
        ' Each block tests only the need-letter box for its own slot, and no slot depends on
        ' another. So checking slot 05 alone opens slot 05 even when slots 01 to 04 are unchecked.
        If chkNeedLetter052.Checked = True Then
            txtToPrintDate052.Enabled = True
            txtDueDate052.Enabled = True
            chkLetter052.Enabled = True
            chkPayroll052.Enabled = True

        End If
        If chkNeedLetter062.Checked = True Then
            txtToPrintDate062.Enabled = True
            txtDueDate062.Enabled = True
            chkLetter062.Enabled = True
            chkPayroll062.Enabled = True

        End If
        If chkNeedLetter072.Checked = True Then
            txtToPrintDate072.Enabled = True
            txtDueDate072.Enabled = True
            chkLetter072.Enabled = True
            chkPayroll072.Enabled = True

        End If
        If chkNeedLetter082.Checked = True Then
            txtToPrintDate082.Enabled = True
            txtDueDate082.Enabled = True
            chkLetter082.Enabled = True
            chkPayroll082.Enabled = True

        End If
        If chkNeedLetter092.Checked = True Then
            txtToPrintDate092.Enabled = True
            txtDueDate092.Enabled = True
            chkLetter092.Enabled = True
            chkPayroll092.Enabled = True

        End If
        If chkNeedLetter102.Checked = True Then
            txtToPrintDate102.Enabled = True
            txtDueDate102.Enabled = True
            chkLetter102.Enabled = True
            chkPayroll102.Enabled = True

        End If
        If chkNeedLetter112.Checked = True Then
            txtToPrintDate112.Enabled = True
            txtDueDate112.Enabled = True
            chkLetter112.Enabled = True
            chkPayroll112.Enabled = True

        End If
        ' Slot 12 ends the conditional part. From here on, nothing depends on a checkbox.
        If chkNeedLetter122.Checked = True Then
            txtToPrintDate122.Enabled = True
            txtDueDate122.Enabled = True
            chkLetter122.Enabled = True
            chkPayroll122.Enabled = True

        End If
        ' These controls are enabled whether or not any slot is needed. Their order here differs
        ' from the debtor 1 routine, but the set of controls is the same.
        rdoSettlePer2.Enabled = True
        rdoSettleDollar2.Enabled = True
        chkNeither2.Enabled = True
        rdoDays2.Enabled = True
        rdoMonthly2.Enabled = True
        txtNumberofDays2.Enabled = True
        txtPaymentAmount2.Enabled = True
        txtLetterSettlePer2.Enabled = True
        txtLetterSettle2.Enabled = True
        ' The panel remains hidden when debtor 2's letter controls are enabled.
        PanelLetter2.Visible = False
        cmdNote2Debtor2.Enabled = True
        txtPaymentStartDate2.Enabled = True
        txtLetterReviewDate2.Enabled = True
        cmdResetDates2.Enabled = True
        ' cmdNote2Debtor2 was already enabled a few lines above, so this assignment leaves it
        ' unchanged.
        cmdNote2Debtor2.Enabled = True
    End Sub


End Class
