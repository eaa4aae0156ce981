Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads debtor 1's row from the database chosen by p_shoDataBase into the debtor 1 controls.
    ''' It then either shows who holds the debtor and locks the fields, or records the current user
    ''' in WhoOpened and refreshes the RPSyncLockID rows. Several failure paths return early and
    ''' leave the later steps undone.
    ''' </summary>
    Private Sub PopulateDebtor1()

        ' strSQL is reused for every statement this sub sends: first the debtors SELECT, then the
        ' WhoOpened UPDATE, then the DELETE and INSERT on RPSyncLockID. Each error message
        ' therefore shows the text of whichever statement was built last.
        Dim strSQL As String
        ' strActive holds the trimmed text of one column at a time and is overwritten before each
        ' use, so nothing read from one column carries over to the next.
        Dim strActive As String
        ' i only counts the two passes of the RPSyncLockID loop: 1 for the delete and 2 for the
        ' insert.
        Dim i As Short

        ' The wait cursor is restored only at the very end, and the early returns above the end
        ' leave it unchanged.
        Cursor.Current = Cursors.WaitCursor

        ' The form is cleared before the internet check, so even an early return for a lost
        ' connection leaves no fields from the previous debtor.
        ClearDebtor1()

        ' For an online database, the internet timer is paused while CheckInternet runs. When no
        ' connection is found, the sub returns with the form already cleared and the timer left
        ' off. The timer is switched back on only when a connection was found.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Exit Sub
            End If
            ' The timer is switched back on before the query, so it is running again for the rest
            ' of the load and stays on even if a later step exits early.
            TimerInternet.Enabled = True
        End If

        ' Single quotes in the id are doubled, so an apostrophe stays inside the SQL string
        ' literal instead of ending it.
        strSQL = "SELECT debtors.* FROM debtors WHERE idnumber = '" & Replace(m_strDebtor1ID, "'", "''") & "'"
        ' Online databases also filter by OnlineID, and that clause ends the statement with ";".
        ' Case 1 below adds its own ";", so every path ends the statement exactly once.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"

        ' p_shoDataBase picks the connection here, and through its index into p_strOnlineID it
        ' also picks the OnlineID used in the filter. Only the values 1 to 5 have a case. Any
        ' other value matches none, and m_daDataAdapter then keeps the adapter from an earlier
        ' call, so Fill below would run that adapter's earlier query.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL + ";"
                ' A connection is reopened only when it is Closed or Broken. Any other state, such
                ' as Open or Executing, is used as it is.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    ' The local database reopens through GetConnection. Cases 2 to 5 each use
                    ' their own connection field and their own GetConnectionDBn routine under the
                    ' same Closed-or-Broken rule.
                    GetConnection()
                End If
                ' A new adapter is built on each load around the SQL just assembled and the
                ' connection of the matching case. The Fill below runs it.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                ' For databases 2 to 5 the SQL already ends with the OnlineID clause and its
                ' semicolon, so it is passed on unchanged.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        ' Fill adds rows to whatever the table already holds. Clearing first makes Rows(0) belong
        ' to this debtor and not to one loaded earlier.
        m_recSelect.Clear()
        ' Fill runs the SELECT and appends every matching row. If several rows share the id, only
        ' Rows(0) is read below and the others are ignored. A failure inside Fill is not caught in
        ' this sub.
        m_daDataAdapter.Fill(m_recSelect)

        ' When no row matches, no field is filled and the form keeps whatever ClearDebtor1 left.
        If m_recSelect.Rows.Count > 0 Then

            ' EnableDebtor1 runs only when a row was found and before any control is set. An id
            ' with no row leaves the controls as ClearDebtor1 left them.
            EnableDebtor1()

            ' The active box is ticked for any found row; no column of the row decides it.
            chkActiveDebtor1.Checked = True

            ' Each flag box follows this pattern: it is unticked first, then ticked only when the
            ' column's trimmed text upper-cases to "TRUE". A Boolean column gives "True" and
            ' matches. DBNull gives "" and, like "1", "-1" or "Yes", leaves the box unticked.
            chkMarkDebtor1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Marked").ToString)
            ' UCase makes the test case-insensitive, so "true", "True" and "TRUE" all tick the
            ' box. Trim has already removed any surrounding spaces.
            If UCase(strActive) = "TRUE" Then chkMarkDebtor1.Checked = True

            chkUpLowD1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("UpLow").ToString)
            If UCase(strActive) = "TRUE" Then chkUpLowD1.Checked = True

            ' "> ''" is true for any non-empty string, so after Trim it means "has a value". An
            ' empty or DBNull column, whose ToString gives "", leaves the box as ClearDebtor1 left
            ' it.
            strActive = Trim(m_recSelect.Rows(0)("D_LAST_NAME").ToString)
            If strActive > "" Then txtD_LAST_NAME1.Text = strActive
            ' The name is stored even when it is empty, so it always holds the value loaded from
            ' the row and never a leftover from the previous debtor.
            m_strDebtor1LastNameChanged = strActive

            ' The first name gets the same treatment as the last name: its loaded value is kept in
            ' m_strDebtor1FirstNameChanged even when empty. Apart from the remarks further down,
            ' no other text field gets such a copy here.
            strActive = Trim(m_recSelect.Rows(0)("D_FIRST_NAME").ToString)
            If strActive > "" Then txtD_FIRST_NAME1.Text = strActive
            m_strDebtor1FirstNameChanged = strActive

            ' Leading and trailing spaces from the database are removed before display, so a value
            ' saved with padding shows without it.
            strActive = Trim(m_recSelect.Rows(0)("D_MAILNAME").ToString)
            If strActive > "" Then txtD_MAILNAME1.Text = strActive

            ' All four address parts are loaded before the history address is built below, because
            ' it reads them back from the boxes rather than from the row.
            strActive = Trim(m_recSelect.Rows(0)("D_ADDRESS").ToString)
            If strActive > "" Then txtD_ADDRESS1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_CITY").ToString)
            If strActive > "" Then txtD_CITY1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_State").ToString)
            If strActive > "" Then txtD_State1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_Zip").ToString)
            If strActive > "" Then txtD_Zip1.Text = strActive

            ' The history address is built from the text boxes after they have been filled. If a
            ' part is empty, its comma still appears, for example "addr, , state, zip" when the
            ' city is blank.
            m_strHistoryAddressD1 = txtD_ADDRESS1.Text & ", " & txtD_CITY1.Text
            ' Worked example: the parts "addr", "city", "st" and "zip" give "addr, city, st, zip".
            ' The three separators are always added, so with all four boxes blank the value is ",
            ' , , ".
            m_strHistoryAddressD1 = m_strHistoryAddressD1 & ", " & txtD_State1.Text
            m_strHistoryAddressD1 = m_strHistoryAddressD1 & ", " & txtD_Zip1.Text

            ' Date columns reach here as text through ToString, which formats a Date value in the
            ' current culture. CDate then parses that text in the same culture, so the round trip
            ' keeps the value.
            strActive = Trim(m_recSelect.Rows(0)("Address_Date").ToString)
            ' CDate parses the text using the current culture, and the resulting Date is turned
            ' back into text when it is assigned to Text. The box therefore shows the date in the
            ' current culture's format, not as stored.
            If strActive > "" Then txtAddress_Date1.Text = CDate(strActive)

            ' No date check is made before CDate. A non-empty value that does not parse as a date
            ' makes CDate throw, and nothing in this sub catches it. The load then stops at that
            ' field, with the later fields unfilled and the wait cursor still set.
            strActive = Trim(m_recSelect.Rows(0)("Address_Verified_Date").ToString)
            ' The verified date is shown independently of the VerifiedAddress flag, so a date can
            ' appear while the verified box stays unticked, and the reverse.
            If strActive > "" Then txtAddress_Verified_Date1.Text = CDate(strActive)

            chkVerifiedAddress1.Checked = False
            ' The verified flag is read after both address dates, and it alone decides the colour
            ' of the four address boxes just below.
            strActive = Trim(m_recSelect.Rows(0)("VerifiedAddress").ToString)
            If UCase(strActive) = "TRUE" Then chkVerifiedAddress1.Checked = True
            ' A verified address takes the back colour of txtAddress_Date1. Otherwise it takes the
            ' colour held by txtBackColor, which is only read here as a colour source.
            If chkVerifiedAddress1.Checked = True Then
                ' Both branches colour all four address boxes together, so the address always
                ' shows as one verified or one unverified block.
                txtD_ADDRESS1.BackColor = txtAddress_Date1.BackColor
                txtD_CITY1.BackColor = txtAddress_Date1.BackColor
                txtD_State1.BackColor = txtAddress_Date1.BackColor
                txtD_Zip1.BackColor = txtAddress_Date1.BackColor
            Else
                txtD_ADDRESS1.BackColor = txtBackColor.BackColor
                txtD_CITY1.BackColor = txtBackColor.BackColor
                txtD_State1.BackColor = txtBackColor.BackColor
                txtD_Zip1.BackColor = txtBackColor.BackColor
            End If

            ' The column is Landlord and the box is txtLandlor1; search for both names when
            ' tracing where this field is read or written.
            strActive = Trim(m_recSelect.Rows(0)("Landlord").ToString)
            If strActive > "" Then txtLandlor1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("Landlord_Date").ToString)
            ' The row's date is converted to text and compared exactly against this sentinel
            ' string, and a match is treated as "no date". Because the match is on formatted text,
            ' it applies only when the current culture formats the value in exactly that form.
            ' Only the landlord and numbered search dates get this check; the other date columns
            ' go straight to CDate.
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtLandlor_Date1.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("CountyResidence").ToString)
            If strActive > "" Then txtCountyResidence1.Text = strActive

            ' Phone numbers are shown as stored, after Trim, with no formatting applied in this
            ' sub.
            strActive = Trim(m_recSelect.Rows(0)("D_PHONE1").ToString)
            If strActive > "" Then txtD_PHONE11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("Phone1Date").ToString)
            If strActive > "" Then txtPhone1Date1.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("D_PHONE2").ToString)
            If strActive > "" Then txtD_PHONE21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("Phone2Date").ToString)
            If strActive > "" Then txtPhone2Date1.Text = CDate(strActive)

            ' The SSN is copied as stored text, with no masking or formatting applied in this sub.
            strActive = Trim(m_recSelect.Rows(0)("D_SSN").ToString)
            If strActive > "" Then txtD_SSN1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_DOB").ToString)
            ' The date of birth is written through CDate here and read back from txtD_DOB1.Text by
            ' the age calculation further down. The age therefore depends on this box, not on the
            ' column directly.
            If strActive > "" Then txtD_DOB1.Text = CDate(strActive)

            ' A column without a digit feeds the box ending 11, and the column ending 2 feeds the
            ' box ending 21. The trailing 1 is shared by every box this sub fills.
            strActive = Trim(m_recSelect.Rows(0)("SubPrimeDate").ToString)
            If strActive > "" Then txtSubPrimeDate11.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("SubPrimeDate2").ToString)
            If strActive > "" Then txtSubPrimeDate21.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("SubSearchDate").ToString)
            If strActive > "" Then txtSubSearchDate11.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("SubSearchDate2").ToString)
            If strActive > "" Then txtSubSearchDate21.Text = CDate(strActive)

            ' ESearchDateN feeds txtESearchDateN1, and EResultsDateN below feeds
            ' txtEResultsDateN1, so the search and results dates pair by their digit from 1 to 4.
            strActive = Trim(m_recSelect.Rows(0)("ESearchDate1").ToString)
            If strActive > "" Then txtESearchDate11.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("ESearchDate2").ToString)
            If strActive > "" Then txtESearchDate21.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("ESearchDate3").ToString)
            If strActive > "" Then txtESearchDate31.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("ESearchDate4").ToString)
            If strActive > "" Then txtESearchDate41.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("EResultsDate1").ToString)
            If strActive > "" Then txtEResultsDate11.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("EResultsDate2").ToString)
            If strActive > "" Then txtEResultsDate21.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("EResultsDate3").ToString)
            If strActive > "" Then txtEResultsDate31.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("EResultsDate4").ToString)
            If strActive > "" Then txtEResultsDate41.Text = CDate(strActive)

            ' E-mail, gender and licence fields are copied as trimmed text. D_GENDER is not
            ' checked against any set of values here.
            strActive = Trim(m_recSelect.Rows(0)("D_EMAIL").ToString)
            If strActive > "" Then txtD_EMAIL1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_GENDER").ToString)
            If strActive > "" Then txtD_GENDER1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_DL").ToString)
            If strActive > "" Then txtD_DL1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_DL_STATE").ToString)
            If strActive > "" Then txtD_DL_STATE1.Text = strActive

            ' Scores are loaded as text without numeric parsing, so a non-numeric value is
            ' displayed as it is instead of failing.
            strActive = Trim(m_recSelect.Rows(0)("Score1").ToString)
            If strActive > "" Then txtScore11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("Score2").ToString)
            If strActive > "" Then txtScore21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("AKA").ToString)
            If strActive > "" Then txtAKA1.Text = strActive

            ' UserDefinedDn goes to txtUserDefinedD1n. Worked example: the tenth column lands in
            ' txtUserDefinedD110, not in a box ending 10.
            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD1").ToString)
            If strActive > "" Then txtUserDefinedD11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD2").ToString)
            If strActive > "" Then txtUserDefinedD12.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD3").ToString)
            If strActive > "" Then txtUserDefinedD13.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD4").ToString)
            If strActive > "" Then txtUserDefinedD14.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD5").ToString)
            If strActive > "" Then txtUserDefinedD15.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD6").ToString)
            If strActive > "" Then txtUserDefinedD16.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD7").ToString)
            If strActive > "" Then txtUserDefinedD17.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD8").ToString)
            If strActive > "" Then txtUserDefinedD18.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD9").ToString)
            If strActive > "" Then txtUserDefinedD19.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("UserDefinedD10").ToString)
            If strActive > "" Then txtUserDefinedD110.Text = strActive

            ' The spouse block covers name, SSN, date of birth and licence number and state. Only
            ' D_SPOUSE_DOB passes through CDate.
            strActive = Trim(m_recSelect.Rows(0)("D_SPOUSE_NAME").ToString)
            If strActive > "" Then txtD_SPOUSE_NAME1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_SPOUSE_SSN").ToString)
            If strActive > "" Then txtD_SPOUSE_SSN1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_SPOUSE_DOB").ToString)
            If strActive > "" Then txtD_SPOUSE_DOB1.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("D_SPOUSE_DL").ToString)
            If strActive > "" Then txtD_SPOUSE_DL1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("D_SPOUSE_DL_STATE").ToString)
            If strActive > "" Then txtD_SPOUSE_DL_STATE1.Text = strActive

            ' Of the five columns from ENAME to EContact_Name, only EDATE passes through CDate.
            strActive = Trim(m_recSelect.Rows(0)("ENAME").ToString)
            If strActive > "" Then txtENAME1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("EADDRESS").ToString)
            If strActive > "" Then txtEADDRESS1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("EPHONE").ToString)
            If strActive > "" Then txtEPHONE1.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("EDATE").ToString)
            If strActive > "" Then txtEDATE1.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("EContact_Name").ToString)
            If strActive > "" Then txtEContact_Name1.Text = strActive

            ' Two bank blocks of six columns each follow. The columns without a suffix fill the
            ' boxes ending 11, and those ending 2 fill the boxes ending 21. Only BANKDATE and
            ' BANKDATE2 pass through CDate.
            strActive = Trim(m_recSelect.Rows(0)("BANKNAME").ToString)
            If strActive > "" Then txtBANKNAME11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("BADDRESS").ToString)
            If strActive > "" Then txtBADDRESS11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("BankPhone").ToString)
            If strActive > "" Then txtBankPhone11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("ROUTINGNUMBER").ToString)
            If strActive > "" Then txtROUTINGNUMBER11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("ACCOUNT").ToString)
            If strActive > "" Then txtACCOUNT11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("BANKDATE").ToString)
            If strActive > "" Then txtBANKDATE11.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("BANKNAME2").ToString)
            If strActive > "" Then txtBANKNAME21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("BADDRESS2").ToString)
            If strActive > "" Then txtBADDRESS21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("BankPhone2").ToString)
            If strActive > "" Then txtBankPhone21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("ROUTINGNUMBER2").ToString)
            If strActive > "" Then txtROUTINGNUMBER21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("ACCOUNT2").ToString)
            If strActive > "" Then txtACCOUNT21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("BANKDATE2").ToString)
            If strActive > "" Then txtBANKDATE21.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("ASSETS").ToString)
            If strActive > "" Then txtASSETS11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("ASSETSDATE").ToString)
            If strActive > "" Then txtASSETSDATE11.Text = CDate(strActive)

            ' The second asset column is ASSET2, without the S of ASSETS, and its date column is
            ' ASSET2DATE. Both still feed the boxes ending 21.
            strActive = Trim(m_recSelect.Rows(0)("ASSET2").ToString)
            If strActive > "" Then txtASSETS21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("ASSET2DATE").ToString)
            If strActive > "" Then txtASSETSDATE21.Text = CDate(strActive)

            ' OTHER1 to OTHER4 fill the text boxes first; then Other1Date to Other4Date fill the
            ' matching date boxes through CDate.
            strActive = Trim(m_recSelect.Rows(0)("OTHER1").ToString)
            If strActive > "" Then txtOTHER11.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("OTHER2").ToString)
            If strActive > "" Then txtOTHER21.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("OTHER3").ToString)
            If strActive > "" Then txtOTHER31.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("OTHER4").ToString)
            If strActive > "" Then txtOTHER41.Text = strActive

            strActive = Trim(m_recSelect.Rows(0)("Other1Date").ToString)
            If strActive > "" Then txtOtherDate11.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("Other2Date").ToString)
            If strActive > "" Then txtOtherDate21.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("Other3Date").ToString)
            If strActive > "" Then txtOtherDate31.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("Other4Date").ToString)
            If strActive > "" Then txtOtherDate41.Text = CDate(strActive)

            strActive = Trim(m_recSelect.Rows(0)("Remarks").ToString)
            If strActive > "" Then txtDebtorRemarks1.Text = strActive
            ' Unlike the name copies, m_strDebtor1Notes is taken from the box, not from strActive.
            ' With an empty Remarks column it holds whatever ClearDebtor1 left in
            ' txtDebtorRemarks1.
            m_strDebtor1Notes = txtDebtorRemarks1.Text

            chkDead_End1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Dead_End").ToString)
            If UCase(strActive) = "TRUE" Then chkDead_End1.Checked = True

            ' The four employment flags pair by digit with DoEmployment1 to DoEmployment4, and
            ' each uses the TRUE test.
            chkDoEmployment11.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("DoEmployment1").ToString)
            If UCase(strActive) = "TRUE" Then chkDoEmployment11.Checked = True

            chkDoEmployment21.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("DoEmployment2").ToString)
            If UCase(strActive) = "TRUE" Then chkDoEmployment21.Checked = True

            chkDoEmployment31.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("DoEmployment3").ToString)
            If UCase(strActive) = "TRUE" Then chkDoEmployment31.Checked = True

            chkDoEmployment41.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("DoEmployment4").ToString)
            If UCase(strActive) = "TRUE" Then chkDoEmployment41.Checked = True

            ' DoSubPrime, without a digit, feeds chkDoSubPrime11, and DoSubPrime2 feeds
            ' chkDoSubPrime21.
            chkDoSubPrime11.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("DoSubPrime").ToString)
            If UCase(strActive) = "TRUE" Then chkDoSubPrime11.Checked = True

            chkDoSubPrime21.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("DoSubPrime2").ToString)
            If UCase(strActive) = "TRUE" Then chkDoSubPrime21.Checked = True

            chkSSI1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("SSI").ToString)
            If UCase(strActive) = "TRUE" Then chkSSI1.Checked = True

            ' DoNotCall is tested against the text "1", not "TRUE" as the other flags are, so it
            ' is checked only when the column's text is exactly "1".
            strActive = Trim(m_recSelect.Rows(0)("DoNotCall").ToString)
            ' Unlike the other flags, chkDoNotCall1 is not unticked first. Any text other than
            ' "1", including "True" from a Boolean column, leaves the box as ClearDebtor1 left it.
            If strActive = "1" Then chkDoNotCall1.Checked = True

            ' From here to Search15, each search has a Needed flag using the TRUE test and a Date
            ' column with the 1900 sentinel check. Skiptrace comes first, then Search02 to
            ' Search15 in order.
            chkSkiptrace_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Skiptrace_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSkiptrace_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Skiptrace_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSkiptrace_Date1.Text = CDate(strActive)

            chkSearch02_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search02_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch02_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search02_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch02_Date1.Text = CDate(strActive)

            chkSearch03_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search03_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch03_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search03_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch03_Date1.Text = CDate(strActive)

            chkSearch04_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search04_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch04_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search04_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch04_Date1.Text = CDate(strActive)

            chkSearch05_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search05_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch05_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search05_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch05_Date1.Text = CDate(strActive)

            chkSearch06_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search06_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch06_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search06_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch06_Date1.Text = CDate(strActive)

            chkSearch07_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search07_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch07_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search07_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch07_Date1.Text = CDate(strActive)

            chkSearch08_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search08_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch08_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search08_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch08_Date1.Text = CDate(strActive)

            chkSearch09_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search09_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch09_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search09_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch09_Date1.Text = CDate(strActive)

            chkSearch10_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search10_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch10_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search10_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch10_Date1.Text = CDate(strActive)

            chkSearch11_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search11_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch11_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search11_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch11_Date1.Text = CDate(strActive)

            chkSearch12_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search12_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch12_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search12_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch12_Date1.Text = CDate(strActive)

            chkSearch13_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search13_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch13_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search13_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch13_Date1.Text = CDate(strActive)

            chkSearch14_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search14_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch14_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search14_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch14_Date1.Text = CDate(strActive)

            chkSearch15_Needed1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Search15_Needed").ToString)
            If UCase(strActive) = "TRUE" Then chkSearch15_Needed1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("Search15_Date").ToString)
            If strActive = "1/1/1900 12:00:00 AM" Then strActive = ""
            If strActive > "" Then txtSearch15_Date1.Text = CDate(strActive)

            ' These five status flags use the TRUE test. The judgment and collection boxes can
            ' still be overridden near the end of the sub by rdoJudgment or rdoCollection.
            chkActivePayment1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Active_Payment").ToString)
            If UCase(strActive) = "TRUE" Then chkActivePayment1.Checked = True

            chkActiveExecution1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Active_Execution").ToString)
            If UCase(strActive) = "TRUE" Then chkActiveExecution1.Checked = True

            chkPossExecution1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Poss_Execution").ToString)
            If UCase(strActive) = "TRUE" Then chkPossExecution1.Checked = True

            chkIsJudgment1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Judgment").ToString)
            ' Judgment and Collection are read independently here, so both boxes can end up ticked
            ' from the row when neither radio button is checked.
            If UCase(strActive) = "TRUE" Then chkIsJudgment1.Checked = True

            chkIsCollection1.Checked = False
            strActive = Trim(m_recSelect.Rows(0)("Collection").ToString)
            If UCase(strActive) = "TRUE" Then chkIsCollection1.Checked = True

            strActive = Trim(m_recSelect.Rows(0)("LastResult").ToString)
            ' The last result is written to the combo's Text only when non-empty; an empty column
            ' leaves the combo as ClearDebtor1 left it.
            If strActive > "" Then cboLastResult1.Text = strActive

            ' With no date of birth, the age label is blanked so it does not show the previous
            ' debtor's age.
            If txtD_DOB1.Text = "" Then lblAge1.Text = ""
            ' IsDate is checked before DateTime.Parse so that text which is not a date leaves the
            ' age label unchanged instead of throwing. DateDiff with DateInterval.Year counts the
            ' year boundaries crossed between the birth date and Today.
            If txtD_DOB1.Text > "" And IsDate(txtD_DOB1.Text) Then
                ' CDate, which wrote the box, and DateTime.Parse both use the current culture, so
                ' the text parses back to the same date.
                Dim BirthDate As DateTime = DateTime.Parse(txtD_DOB1.Text)
                Dim Age As Long
                Age = DateDiff(DateInterval.Year, BirthDate, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                ' The year count is one too high while this year's birthday has not yet come.
                ' Worked example: born in June, checked in March twenty-four calendar years later.
                ' DateDiff gives 24, and BirthDate.AddYears(24) falls in June, after Today, so Age
                ' becomes 23. On or after the birthday, the 24 stands.
                If Today < BirthDate.AddYears(CInt(Age)) Then Age = Age - 1
                ' Str puts a leading space before a non-negative number, for example " 23"; Trim
                ' removes it before display.
                lblAge1.Text = Trim(Str(Age))
            End If

            ' The id shown comes from m_strDebtor1ID, the value the query searched for, not from a
            ' column of the row.
            txtIdNumber1.Text = m_strDebtor1ID

            ' NameDebtorTab1 is called only for a found row, and only after every field, including
            ' the id box, has been set.
            NameDebtorTab1()

        End If

        ' The lock owner is read from the loaded row and upper-cased before the comparison below.
        ' That comparison with m_strUserId is an exact, case-sensitive match, so the user id has
        ' to be held in upper case for a user to be recognised as the owner of their own lock.
        m_strWhoOpenedD1 = ""
        ' DBNull becomes an empty string through ToString, so an unset WhoOpened counts as no
        ' owner. With no row at all the owner also stays empty, so the UPDATE and the sync-row
        ' writes below still run for this id, and the UPDATE matches no row.
        If m_recSelect.Rows.Count > 0 Then m_strWhoOpenedD1 = Trim(CStr(m_recSelect.Rows(0)("WhoOpened").ToString))
        m_strWhoOpenedD1 = UCase(m_strWhoOpenedD1)

        ' The lock flag is reset on every load, so a lock seen on the previous debtor does not
        ' carry over when this one has no other owner.
        m_shoIsLockedD1 = 0

        ' An empty owner skips the whole locking block. The inner test adds the comparison with
        ' m_strUserId, so a debtor the current user already holds stays editable.
        If m_strWhoOpenedD1 > "" Then
            ' Another user holds the debtor. Its text fields are made read-only and its Pick
            ' buttons disabled, and the panel names the holder. m_shoIsLockedD1 = 1 then stops
            ' this user from writing WhoOpened below.
            If m_strWhoOpenedD1 > "" And m_strWhoOpenedD1 <> m_strUserId Then

                ' The label shows the owner's id upper-cased, as prepared above.
                lblDebtor1.Text = "This debtor is locked by: " & m_strWhoOpenedD1
                ' Only this branch touches pnlD1, and only to show it; nothing in this sub hides
                ' it.
                pnlD1.Visible = True
                ' m_shoIsLockedD1 is set to 1 only here, so a debtor held by this same user, or by
                ' nobody, stays at 0.
                m_shoIsLockedD1 = 1

                ' Only text boxes and the fifteen Pick buttons are locked here. The check boxes,
                ' cboLastResult1 and txtIdNumber1 stay as they were.
                txtD_LAST_NAME1.ReadOnly = True
                txtD_FIRST_NAME1.ReadOnly = True
                txtD_MAILNAME1.ReadOnly = True
                txtD_ADDRESS1.ReadOnly = True
                txtD_CITY1.ReadOnly = True
                txtD_State1.ReadOnly = True
                txtD_Zip1.ReadOnly = True
                txtAddress_Date1.ReadOnly = True
                txtAddress_Verified_Date1.ReadOnly = True
                txtLandlor1.ReadOnly = True
                txtLandlor_Date1.ReadOnly = True
                txtCountyResidence1.ReadOnly = True
                txtD_PHONE11.ReadOnly = True
                txtPhone1Date1.ReadOnly = True
                txtD_PHONE21.ReadOnly = True
                txtPhone2Date1.ReadOnly = True
                txtD_SSN1.ReadOnly = True
                txtD_DOB1.ReadOnly = True
                txtSubPrimeDate11.ReadOnly = True
                txtSubPrimeDate21.ReadOnly = True
                txtSubSearchDate11.ReadOnly = True
                txtSubSearchDate21.ReadOnly = True
                txtESearchDate11.ReadOnly = True
                txtESearchDate21.ReadOnly = True
                txtESearchDate31.ReadOnly = True
                txtESearchDate41.ReadOnly = True
                txtD_EMAIL1.ReadOnly = True
                txtD_GENDER1.ReadOnly = True
                txtD_DL1.ReadOnly = True
                txtD_DL_STATE1.ReadOnly = True
                txtScore11.ReadOnly = True
                txtScore21.ReadOnly = True
                txtAKA1.ReadOnly = True
                txtD_SPOUSE_NAME1.ReadOnly = True
                txtD_SPOUSE_SSN1.ReadOnly = True
                txtD_SPOUSE_DOB1.ReadOnly = True
                txtD_SPOUSE_DL1.ReadOnly = True
                txtD_SPOUSE_DL_STATE1.ReadOnly = True
                txtENAME1.ReadOnly = True
                txtEADDRESS1.ReadOnly = True
                txtEPHONE1.ReadOnly = True
                txtEDATE1.ReadOnly = True
                txtEContact_Name1.ReadOnly = True
                txtBANKNAME11.ReadOnly = True
                txtBADDRESS11.ReadOnly = True
                txtBankPhone11.ReadOnly = True
                txtROUTINGNUMBER11.ReadOnly = True
                txtACCOUNT11.ReadOnly = True
                txtBANKDATE11.ReadOnly = True
                txtBANKNAME21.ReadOnly = True
                txtBADDRESS21.ReadOnly = True
                txtBankPhone21.ReadOnly = True
                txtROUTINGNUMBER21.ReadOnly = True
                txtACCOUNT21.ReadOnly = True
                txtBANKDATE21.ReadOnly = True
                txtASSETS11.ReadOnly = True
                txtASSETS21.ReadOnly = True
                txtASSETSDATE11.ReadOnly = True
                txtASSETSDATE21.ReadOnly = True
                txtOTHER11.ReadOnly = True
                txtOTHER21.ReadOnly = True
                txtOTHER31.ReadOnly = True
                txtOTHER41.ReadOnly = True
                txtOtherDate11.ReadOnly = True
                txtOtherDate21.ReadOnly = True
                txtOtherDate31.ReadOnly = True
                txtOtherDate41.ReadOnly = True
                txtSkiptrace_Date1.ReadOnly = True
                txtSearch02_Date1.ReadOnly = True
                txtSearch03_Date1.ReadOnly = True
                txtSearch04_Date1.ReadOnly = True
                txtSearch05_Date1.ReadOnly = True
                txtSearch06_Date1.ReadOnly = True
                txtSearch07_Date1.ReadOnly = True
                txtSearch08_Date1.ReadOnly = True
                txtSearch09_Date1.ReadOnly = True
                txtSearch10_Date1.ReadOnly = True
                txtSearch11_Date1.ReadOnly = True
                txtSearch12_Date1.ReadOnly = True
                txtSearch13_Date1.ReadOnly = True
                txtSearch14_Date1.ReadOnly = True
                txtSearch15_Date1.ReadOnly = True
                ' The Pick buttons are disabled through Enabled, while the text boxes use
                ' ReadOnly, so locked text can still be selected and copied.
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
                ' txtLetterName1 and txtNewNotes1 are not filled by this sub but are locked with
                ' the rest.
                txtLetterName1.ReadOnly = True
                txtDebtorRemarks1.ReadOnly = True
                txtNewNotes1.ReadOnly = True
                txtUserDefinedD11.ReadOnly = True
                txtUserDefinedD12.ReadOnly = True
                txtUserDefinedD13.ReadOnly = True
                txtUserDefinedD14.ReadOnly = True
                txtUserDefinedD15.ReadOnly = True
                txtUserDefinedD16.ReadOnly = True
                txtUserDefinedD17.ReadOnly = True
                txtUserDefinedD18.ReadOnly = True
                txtUserDefinedD19.ReadOnly = True
                txtUserDefinedD110.ReadOnly = True

            End If
        End If

        ' WhoOpened is written only when no other user holds the debtor. When the stored owner
        ' already equals m_strUserId, the same value is written again, and the sync rows below are
        ' still refreshed.
        If m_shoIsLockedD1 = 0 Then

            ' If an online database has no connection at this point, the sub returns before the
            ' lock is written. PopulateDocList, the m_shoDebtor1Changed reset, the
            ' Judgment/Collection sync and the pull routines are then skipped as well.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

            ' With p_shoMaster = 1, WhoOpened is set to an empty string, which leaves the debtor
            ' unclaimed. Every other user stamps their own id into it.
            If p_shoMaster = 1 Then
                strSQL = "UPDATE Debtors SET WhoOpened = ''"
            Else
                strSQL = "UPDATE Debtors SET WhoOpened = '" & Replace(m_strUserId, "'", "''") & "'"
            End If

            ' The WHERE clause uses the same escaped m_strDebtor1ID as the SELECT, and the same
            ' OnlineID filter for online databases, so the update targets the rows that were
            ' loaded.
            strSQL = strSQL + " WHERE IdNumber = '" & Replace(m_strDebtor1ID, "'", "''") & "'"
            If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"

            Select Case p_shoDataBase
                Case 1
                    strSQL = strSQL + ";"

                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' CommandText is replaced on a command object that is reused for each
                    ' statement, so it always holds the most recent SQL text, which the error
                    ' message also shows.
                    m_command.CommandText = strSQL
                    Try
                        ' The count of affected rows is not read, so an update that matches zero
                        ' rows is not treated as an error.
                        m_command.ExecuteNonQuery()
                    Catch ExceptionErr As Exception
                        ' Only three failure texts get a retry: a network error, a record
                        ' currently locked, and a timeout. They are matched case-insensitively,
                        ' because both sides are upper-cased. The retry happens once, after a
                        ' pause. Any other error, or a second failure, shows the message box and
                        ' leaves the whole sub. That skips the backup write, the sync rows,
                        ' PopulateDocList and the m_shoDebtor1Changed reset.
                        If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' Thread.Sleep takes milliseconds, so the pause is seven times
                            ' p_shoTimer. For example, a p_shoTimer of 100 pauses for 700 ms. The
                            ' pause runs on the calling thread, so the form does not respond while
                            ' it waits.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                ' The retry runs the same CommandText on the same command, and
                                ' GetConnection is not called again between the two attempts.
                                m_command.ExecuteNonQuery()
                            Catch ExceptionError2 As Exception
                                ' Err.Number is reported next to the exception's message, its
                                ' stack trace and the SQL text that failed.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                    ' The backup write runs only after the primary write has succeeded, because
                    ' every primary failure path exits first. It sends the identical SQL text
                    ' through m_command1 and uses the same retry rules.
                    If p_shoUseBK = 1 Then
                        ' The backup has its own connection, m_Connection1, and reopens it through
                        ' GetConnection1 under the same Closed-or-Broken rule as the primary.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        ' The backup receives the same strSQL, so for database 1 both stores get
                        ' an identical WHERE clause without an OnlineID filter.
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ExceptionErr As Exception
                            If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' With p_shoTimer at 0 the pause is zero and the retry follows at
                                ' once.
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ExceptionError2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Databases 2 to 5 each run the update through their own command and connection
                ' with the same single retry. None of them has a backup write: p_shoUseBK is read
                ' only in the database 1 case.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ExceptionErr As Exception
                        If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ExceptionError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ExceptionErr As Exception
                        If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ExceptionError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ExceptionErr As Exception
                        If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ExceptionError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ExceptionErr As Exception
                        If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ExceptionError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select

            ' The RPSyncLockID rows are kept for the local database only when p_shoHasOnline = 1,
            ' and always for online databases. Pass 1 deletes, then pass 2 inserts, so each open
            ' replaces this debtor's untagged row instead of adding another. Rows whose Tagged is
            ' not an empty string are left in place. In SQL, "= ''" does not match NULL either, so
            ' rows with a NULL Tagged also survive the delete.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' The internet flag is checked again before the sync rows, so an online database
                ' without a connection writes no RPSyncLockID rows.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub
                ' Pass 1 always runs before pass 2 within one call.
                For i = 1 To 2
                    Select Case i
                        Case 1
                            ' The delete and the insert both use the same escaped debtor id and
                            ' p_strOnlineID(p_shoDataBase), so the row inserted in pass 2 carries
                            ' the key that the delete in pass 1 matched.
                            strSQL = "DELETE FROM RPSyncLockID"
                            strSQL = strSQL & " WHERE IDNumber = '" & Replace(m_strDebtor1ID, "'", "''") & "'"
                            ' The OnlineID filter is applied here even for database 1, using
                            ' p_strOnlineID(1). The debtors query and the WhoOpened update add
                            ' that filter only for p_shoDataBase > 1.
                            strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                            ' Only untagged rows for this IDNumber and OnlineID are removed.
                            strSQL = strSQL & " AND Tagged = '';"
                        Case 2
                            ' The insert sets only IDNumber and OnlineID; every other column takes
                            ' its table default.
                            strSQL = "INSERT INTO RPSyncLockID (IDNumber, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            ' Worked example: a debtor id of AB'12 is written as 'AB''12', which
                            ' the database stores as AB'12.
                            strSQL = strSQL & "'" & Replace(m_strDebtor1ID, "'", "''") & "',"
                            strSQL = strSQL & " '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                            ' The closing ");" ends the insert for every database. In the SELECT
                            ' and the UPDATE, by contrast, where the semicolon comes from depends
                            ' on the case.
                            strSQL = strSQL & ");"
                    End Select
                    ' Each pass runs on the connection of the current database with the same retry
                    ' rules as the lock write. A failure in pass 1 exits the sub before pass 2, so
                    ' the insert never runs after a failed delete.
                    Select Case p_shoDataBase
                        Case 1
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_command.CommandText = strSQL
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ExceptionErr As Exception
                                If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command.ExecuteNonQuery()
                                    Catch ExceptionError2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End If
                            End Try
                            ' For the local database, each sync statement is repeated on the
                            ' backup right after the primary, so the backup receives the delete
                            ' and then the insert in the same order.
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                m_command1.CommandText = strSQL
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ExceptionErr As Exception
                                    If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            m_command1.ExecuteNonQuery()
                                        Catch ExceptionError2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                        Exit Sub
                                    End If
                                End Try
                            End If
                        ' Online databases write their sync rows only to the chosen database,
                        ' through its own command.
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_commandDB2.CommandText = strSQL
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ExceptionErr As Exception
                                If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ExceptionError2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End If
                            End Try
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_commandDB3.CommandText = strSQL
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ExceptionErr As Exception
                                If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ExceptionError2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End If
                            End Try
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_commandDB4.CommandText = strSQL
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ExceptionErr As Exception
                                If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ExceptionError2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End If
                            End Try
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_commandDB5.CommandText = strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ExceptionErr As Exception
                                If InStr(UCase(ExceptionErr.Message), "GENERAL NETWORK ERROR") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                        InStr(UCase(ExceptionErr.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ExceptionError2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionError2.Message + "   " + ExceptionError2.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) + "     " + ExceptionErr.Message + "   " + ExceptionErr.StackTrace + "     strSQL = " + strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                Next
            End If
        End If

        ' The document list is loaded whether or not the debtor is locked by someone else, but
        ' only when the lock writes above did not exit early.
        PopulateDocList()

        ' m_shoDebtor1Changed is cleared after every field assignment above, so the record counts
        ' as unchanged once it has been loaded.
        m_shoDebtor1Changed = 0

        ' The form-level Judgment or Collection choice overrides the flags read from the row and
        ' keeps the two check boxes mutually exclusive. Each box is set only when its state
        ' differs, and these changes come after the m_shoDebtor1Changed reset.
        If rdoJudgment.Checked = True Then
            ' Setting Checked to a different value raises the box's CheckedChanged event, so any
            ' handler of these boxes runs here, after m_shoDebtor1Changed has been reset.
            If chkIsJudgment1.Checked = False Then chkIsJudgment1.Checked = True
            If chkIsCollection1.Checked = True Then chkIsCollection1.Checked = False
        End If
        ' If both rdoJudgment and rdoCollection are checked, this block runs second and the
        ' collection state wins.
        If rdoCollection.Checked = True Then
            If chkIsJudgment1.Checked = True Then chkIsJudgment1.Checked = False
            If chkIsCollection1.Checked = False Then chkIsCollection1.Checked = True
        End If

        ' These run last, after the fields, the lock state and the Judgment/Collection boxes have
        ' all been set.
        PopDebtorPullAddress()
        ' PopDebtorPullName runs after PopDebtorPullAddress, as the last call before the cursor is
        ' restored.
        PopDebtorPullName()

        Cursor.Current = Cursors.Default

    End Sub

End Class
