Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the second debtor, identified by m_strDebtor2ID, from the database chosen by
    ''' p_shoDataBase into the Debtor 2 controls. Value 1 uses the local connection, which can be
    ''' mirrored to a backup. Values 2 to 5 each use their own online connection, with rows filtered
    ''' by OnlineID. If another user holds the record, the fields are made read-only. Otherwise the
    ''' record is stamped in WhoOpened and a row is written to RPSyncLockID. Any early Exit Sub
    ''' skips everything after it, including PopulateDocList, the m_shoDebtor2Changed reset and the
    ''' cursor reset at the end.
    ''' </summary>
    Private Sub PopulateDebtor2()

        ' The wait cursor stays set through every database call below, including any retry pause,
        ' because all of this work runs inside this one call.
        Cursor.Current = Cursors.WaitCursor

        ' Runs before the connectivity check, so it still runs when the method then leaves early
        ' for lack of internet.
        ClearDebtor2()
        ' Only values above 1 go through the internet check. Value 1, and any value of zero or
        ' below, skips it, and those other values then match no Select Case branch below.
        If p_shoDataBase > 1 Then
            ' The timer is off while CheckInternet runs and is switched back on only when a
            ' connection is found. On the offline exit below it stays disabled and the wait cursor
            ' is not reset here.
            TimerInternet.Enabled = False
            ' The test right after this call reads p_shoHasInternet, so whatever value that field
            ' holds when CheckInternet returns decides whether the load goes on.
            CheckInternet()
            ' Only zero counts as offline. Any other value, including a negative one, counts as
            ' connected and lets the load continue.
            If p_shoHasInternet = 0 Then
                ' Leaving here means no query runs, and the Debtor 2 controls stay exactly as
                ' ClearDebtor2 left them.
                Exit Sub
            End If
            ' The timer was off for the whole check and is switched back on only once a connection
            ' is confirmed.
            TimerInternet.Enabled = True
        End If

        ' strTemp is reused for every column below. Each read overwrites it before its test, so no
        ' value carries over from one column to the next.
        Dim strTemp As String = ""

        ' Single quotes are doubled so the ID stays inside the SQL literal. For example, O'Neil
        ' becomes 'O''Neil'.
        Dim strSQL As String = "SELECT Debtors.* FROM Debtors " & _
        "WHERE idnumber = '" & Replace(m_strDebtor2ID, "'", "''") & "'"
        ' Online databases also match on OnlineID and end the statement here. The local case adds
        ' its semicolon at 45, so both forms end with exactly one.
        If p_shoDataBase > 1 Then
            ' p_strOnlineID is indexed by the database number, so entries 2 to 5 must exist for
            ' the online databases. The OnlineID is escaped the same way as the ID. For example,
            ' database 3 with OnlineID ABC ends the statement with AND OnlineID = 'ABC';
            strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
        End If

        ' Only values 1 to 5 assign an adapter. Any other value leaves m_daDataAdapter as it
        ' already was, so Fill runs whatever query that adapter holds.
        Select Case p_shoDataBase

            ' The local database filters on idnumber alone, with no OnlineID clause.
            Case 1
                strSQL = strSQL & ";"
                ' A new connection is made only when the state is Closed or Broken. Any other
                ' state is used as it stands.
                If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then
                    ' If m_Connection is still closed when Fill runs, the data adapter opens it
                    ' for the fill and closes it again, which is standard DbDataAdapter behaviour.
                    GetConnection()
                End If
                ' A new adapter replaces the previous one in m_daDataAdapter on every call. This
                ' SELECT is its select command.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            ' Each online database pairs its own connection field with its own GetConnectionDBn
            ' method. The four online cases differ only in which pair they use.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                ' This is the same pattern as database 2, applied to the third connection.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                ' This is the same pattern again, applied to the fourth connection.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                ' This is the last online connection. No branch covers a value above 5.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

        End Select
        ' Fill adds rows to a table that already has rows. Without this Clear, a previous debtor's
        ' row could remain at Rows(0).
        m_recSelect.Clear()
        ' Fill runs the SELECT and adds the matching rows to m_recSelect. Only Rows(0) is read
        ' below, so any extra row with the same ID (and OnlineID) is ignored. A failing query
        ' throws here, and nothing in this method catches it.
        m_daDataAdapter.Fill(m_recSelect)

        ' Used only as the counter of the delete-then-insert loop at 1228.
        Dim I As Short
        ' When no row is found, every field is left as ClearDebtor2 set it. WhoOpened then reads
        ' as empty, so the record counts as unlocked and the UPDATE and sync-lock writes below
        ' still run. The UPDATE then matches no row.
        If m_recSelect.Rows.Count > 0 Then
            ' EnableDebtor2 runs before any value is written, so the controls are enabled whenever
            ' a row exists, even if the record is then found to be locked by someone else. The
            ' lock block below makes text boxes read-only instead of disabling them.
            EnableDebtor2()
            ' Any found row marks the debtor active. No column is read for this box.
            chkActiveDebtor2.Checked = True
            ' Each flag checkbox is cleared first because the test after it can only set True. A
            ' NULL column gives "" from ToString, so it leaves the box unchecked.
            chkUpLowD2.Checked = False

            ' Flags are compared as text. A Boolean column gives "True" from ToString, and UCase
            ' turns that into "TRUE".
            strTemp = Trim(m_recSelect.Rows(0).Item("UpLow").ToString)
            ' Values such as "true" or " True " also match, because Trim and UCase normalise them.
            ' Values such as "1", "Yes" or "-1" do not match and leave the box unchecked.
            If UCase(strTemp) = "TRUE" Then
                chkUpLowD2.Checked = True
            End If

            chkMarkDebtor2.Checked = False

            ' Marked is tested the same way as UpLow: cleared first, then set only on the text
            ' TRUE.
            strTemp = Trim(m_recSelect.Rows(0).Item("Marked").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkMarkDebtor2.Checked = True
            End If
            strTemp = Trim(m_recSelect.Rows(0).Item("D_LAST_NAME").ToString)
            ' A string compared with > "" is true for any non-empty value. An empty column never
            ' overwrites the text box, so the box keeps what it held before.
            If strTemp > "" Then
                txtD_LAST_NAME2.Text = strTemp
            End If
            ' Set even when the column is empty, unlike the text box, so it holds the stored last
            ' name exactly as loaded.
            m_strDebtor2LastNameChanged = strTemp
            ' The first name follows the last-name rule. The box keeps its cleared value when the
            ' column is empty, while the Changed field takes the empty text.
            strTemp = Trim(m_recSelect.Rows(0).Item("D_FIRST_NAME").ToString)
            If strTemp > "" Then
                txtD_FIRST_NAME2.Text = strTemp
            End If
            ' Set even when empty, as with the last name at 102.
            m_strDebtor2FirstNameChanged = strTemp
            ' D_MAILNAME fills only the text box. Unlike the first and last names, no copy of it
            ' is kept in a field.
            strTemp = Trim(m_recSelect.Rows(0).Item("D_MAILNAME").ToString)
            If strTemp > "" Then
                txtD_MAILNAME2.Text = strTemp
            End If

            ' Address, city, state and zip are all loaded before the history address is built,
            ' because that string is read back from these four boxes.
            strTemp = Trim(m_recSelect.Rows(0).Item("D_ADDRESS").ToString)
            If strTemp > "" Then
                txtD_ADDRESS2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_CITY").ToString)
            If strTemp > "" Then
                txtD_CITY2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_State").ToString)
            If strTemp > "" Then
                txtD_State2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_Zip").ToString)
            If strTemp > "" Then
                txtD_Zip2.Text = strTemp
            End If
            ' Built from the text boxes rather than the row, so it reflects what is displayed. For
            ' example: "12 Main St, Springfield, IL, 62701". If a box is empty, the separators
            ' still appear, as in "12 Main St, , IL, 62701".
            m_strHistoryAddressD2 = txtD_ADDRESS2.Text & ", " & txtD_CITY2.Text
            m_strHistoryAddressD2 = m_strHistoryAddressD2 & ", " & txtD_State2.Text
            m_strHistoryAddressD2 = m_strHistoryAddressD2 & ", " & txtD_Zip2.Text

            ' A NULL or blank column gives an empty string and is skipped, so CDate is never asked
            ' to convert an empty value.
            strTemp = Trim(m_recSelect.Rows(0).Item("Address_Date").ToString)
            If strTemp > "" Then
                ' CStr(CDate()) rewrites the stored value in the current culture's date format. A
                ' value that is not a date throws InvalidCastException, and nothing here catches
                ' it. The same holds for every CStr(CDate()) below.
                txtAddress_Date2.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Address_Verified_Date").ToString)
            If strTemp > "" Then
                txtAddress_Verified_Date2.Text = CStr(CDate(strTemp))
            End If

            ' The box is cleared first, so the colour choice below depends only on this row's
            ' VerifiedAddress value.
            chkVerifiedAddress2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("VerifiedAddress").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkVerifiedAddress2.Checked = True
            End If

            ' A verified address takes the back colour of txtAddress_Date1. Otherwise it takes the
            ' colour of txtBackColor. Both colours come from designer controls, so changing those
            ' controls restyles these fields.
            If chkVerifiedAddress2.Checked = True Then
                ' Only the four address parts are recoloured. The mailing name and the two address
                ' date boxes keep their own colours.
                txtD_ADDRESS2.BackColor = txtAddress_Date1.BackColor
                txtD_CITY2.BackColor = txtAddress_Date1.BackColor
                txtD_State2.BackColor = txtAddress_Date1.BackColor
                txtD_Zip2.BackColor = txtAddress_Date1.BackColor
            Else
                txtD_ADDRESS2.BackColor = txtBackColor.BackColor
                txtD_CITY2.BackColor = txtBackColor.BackColor
                txtD_State2.BackColor = txtBackColor.BackColor
                txtD_Zip2.BackColor = txtBackColor.BackColor
            End If

            ' The Landlord column fills txtLandlor2, and Landlord_Date below fills
            ' txtLandlor_Date2.
            strTemp = Trim(m_recSelect.Rows(0).Item("Landlord").ToString)
            If strTemp > "" Then
                txtLandlor2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Landlord_Date").ToString)
            ' This exact text is treated as "no date" for Landlord_Date, Skiptrace_Date and the
            ' Search02 to Search15 dates only. Other date columns holding that value are shown as
            ' is. The match is against the current culture's text for the value, so it only
            ' succeeds where DateTime.ToString produces this form, as with en-US.
            If strTemp = "1/1/1900 12:00:00 AM" Then
                ' Blanking the text lets the shared empty-string test skip the box, so the date
                ' box keeps its cleared value.
                strTemp = ""
            End If
            If strTemp > "" Then
                txtLandlor_Date2.Text = CStr(CDate(strTemp))
            End If

            ' CountyResidence is plain text and is shown as stored, apart from trimming.
            strTemp = Trim(m_recSelect.Rows(0).Item("CountyResidence").ToString)
            If strTemp > "" Then
                txtCountyResidence2.Text = strTemp
            End If

            ' Phone numbers are copied as stored with no formatting, while each phone date below
            ' is reformatted through CDate.
            strTemp = Trim(m_recSelect.Rows(0).Item("D_PHONE1").ToString)
            If strTemp > "" Then
                txtD_PHONE12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Phone1Date").ToString)
            If strTemp > "" Then
                txtPhone1Date2.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_PHONE2").ToString)
            If strTemp > "" Then
                txtD_PHONE22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Phone2Date").ToString)
            If strTemp > "" Then
                txtPhone2Date2.Text = CStr(CDate(strTemp))
            End If

            ' D_SSN is copied as trimmed text. This method applies no mask or formatting to it.
            strTemp = Trim(m_recSelect.Rows(0).Item("D_SSN").ToString)
            If strTemp > "" Then
                txtD_SSN2.Text = strTemp
            End If

            ' The reformatted DOB text in this box is read back at the end of the row block to
            ' compute lblAge2, so the age comes from this text and not from the raw column.
            strTemp = Trim(m_recSelect.Rows(0).Item("D_DOB").ToString)
            If strTemp > "" Then
                txtD_DOB2.Text = CStr(CDate(strTemp))
            End If

            ' From here through EResultsDate4, each date column is reformatted by CDate when it is
            ' non-empty. None of them gets the 1/1/1900 check that Landlord_Date has.
            strTemp = Trim(m_recSelect.Rows(0).Item("SubPrimeDate").ToString)
            If strTemp > "" Then
                txtSubPrimeDate12.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("SubPrimeDate2").ToString)
            If strTemp > "" Then
                txtSubPrimeDate22.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("SubSearchDate").ToString)
            If strTemp > "" Then
                txtSubSearchDate12.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("SubSearchDate2").ToString)
            If strTemp > "" Then
                txtSubSearchDate22.Text = CStr(CDate(strTemp))
            End If

            ' ESearchDate1 to ESearchDate4 map in order to txtESearchDate12 through
            ' txtESearchDate42, and the EResultsDate columns below follow the same numbering.
            strTemp = Trim(m_recSelect.Rows(0).Item("ESearchDate1").ToString)
            If strTemp > "" Then
                txtESearchDate12.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ESearchDate2").ToString)
            If strTemp > "" Then
                txtESearchDate22.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ESearchDate3").ToString)
            If strTemp > "" Then
                txtESearchDate32.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ESearchDate4").ToString)
            If strTemp > "" Then
                txtESearchDate42.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EResultsDate1").ToString)
            If strTemp > "" Then
                txtEResultsDate12.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EResultsDate2").ToString)
            If strTemp > "" Then
                txtEResultsDate22.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EResultsDate3").ToString)
            If strTemp > "" Then
                txtEResultsDate32.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EResultsDate4").ToString)
            If strTemp > "" Then
                txtEResultsDate42.Text = CStr(CDate(strTemp))
            End If

            ' D_EMAIL, D_GENDER, D_DL and D_DL_STATE are copied as trimmed text, with no check on
            ' their format.
            strTemp = Trim(m_recSelect.Rows(0).Item("D_EMAIL").ToString)
            If strTemp > "" Then
                txtD_EMAIL2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_GENDER").ToString)
            If strTemp > "" Then
                txtD_GENDER2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_DL").ToString)
            If strTemp > "" Then
                txtD_DL2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_DL_STATE").ToString)
            If strTemp > "" Then
                txtD_DL_STATE2.Text = strTemp
            End If


            ' Score1 and Score2 go into text boxes as they appear after ToString, so a numeric
            ' column is shown in its default text form.
            strTemp = Trim(m_recSelect.Rows(0).Item("Score1").ToString)
            If strTemp > "" Then
                txtScore12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Score2").ToString)
            If strTemp > "" Then
                txtScore22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("AKA").ToString)
            If strTemp > "" Then
                txtAKA2.Text = strTemp
            End If

            ' UserDefinedD1 to UserDefinedD10 fill txtUserDefinedD21 to txtUserDefinedD210 in
            ' order. All ten are made read-only together in the lock block.
            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD1").ToString)
            If strTemp > "" Then
                txtUserDefinedD21.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD2").ToString)
            If strTemp > "" Then
                txtUserDefinedD22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD3").ToString)
            If strTemp > "" Then
                txtUserDefinedD23.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD4").ToString)
            If strTemp > "" Then
                txtUserDefinedD24.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD5").ToString)
            If strTemp > "" Then
                txtUserDefinedD25.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD6").ToString)
            If strTemp > "" Then
                txtUserDefinedD26.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD7").ToString)
            If strTemp > "" Then
                txtUserDefinedD27.Text = strTemp
            End If


            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD8").ToString)
            If strTemp > "" Then
                txtUserDefinedD28.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD9").ToString)
            If strTemp > "" Then
                txtUserDefinedD29.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("UserDefinedD10").ToString)
            If strTemp > "" Then
                txtUserDefinedD210.Text = strTemp
            End If

            'Spouse section
            strTemp = Trim(m_recSelect.Rows(0).Item("D_SPOUSE_NAME").ToString)
            ' The spouse fields follow the same rules: text is copied when it is non-empty, and
            ' only the DOB goes through CDate.
            If strTemp > "" Then
                txtD_SPOUSE_NAME2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_SPOUSE_SSN").ToString)
            If strTemp > "" Then
                txtD_SPOUSE_SSN2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_SPOUSE_DOB").ToString)
            If strTemp > "" Then
                ' Unlike txtD_DOB2, the spouse DOB is not used for any age calculation.
                txtD_SPOUSE_DOB2.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_SPOUSE_DL").ToString)
            If strTemp > "" Then
                txtD_SPOUSE_DL2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("D_SPOUSE_DL_STATE").ToString)
            If strTemp > "" Then
                txtD_SPOUSE_DL_STATE2.Text = strTemp
            End If

            ' The ENAME group fills one set of boxes. EDATE is the only date in that group and is
            ' the only one reformatted.
            strTemp = Trim(m_recSelect.Rows(0).Item("ENAME").ToString)
            If strTemp > "" Then
                txtENAME2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EADDRESS").ToString)
            If strTemp > "" Then
                txtEADDRESS2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EPHONE").ToString)
            If strTemp > "" Then
                txtEPHONE2.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EDATE").ToString)
            If strTemp > "" Then
                txtEDATE2.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("EContact_Name").ToString)
            If strTemp > "" Then
                txtEContact_Name2.Text = strTemp
            End If

            ' The first bank's columns fill boxes ending in 12. The second bank's columns, which
            ' end in 2, fill boxes ending in 22.
            strTemp = Trim(m_recSelect.Rows(0).Item("BANKNAME").ToString)
            If strTemp > "" Then
                txtBANKNAME12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("BADDRESS").ToString)
            If strTemp > "" Then
                txtBADDRESS12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("BankPhone").ToString)
            If strTemp > "" Then
                txtBankPhone12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ROUTINGNUMBER").ToString)
            If strTemp > "" Then
                ' Routing and account numbers are kept as text, so leading zeros stored in a text
                ' column reach the box unchanged.
                txtROUTINGNUMBER12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ACCOUNT").ToString)
            If strTemp > "" Then
                txtACCOUNT12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("BANKDATE").ToString)
            If strTemp > "" Then
                txtBANKDATE12.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("BANKNAME2").ToString)
            If strTemp > "" Then
                txtBANKNAME22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("BADDRESS2").ToString)
            If strTemp > "" Then
                txtBADDRESS22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("BankPhone2").ToString)
            If strTemp > "" Then
                txtBankPhone22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ROUTINGNUMBER2").ToString)
            If strTemp > "" Then
                txtROUTINGNUMBER22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ACCOUNT2").ToString)
            If strTemp > "" Then
                txtACCOUNT22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("BANKDATE2").ToString)
            If strTemp > "" Then
                txtBANKDATE22.Text = CStr(CDate(strTemp))
            End If

            ' The asset column names are irregular. ASSETS and ASSETSDATE feed the first pair, and
            ' ASSET2 and ASSET2DATE feed txtASSETS22 and txtASSETSDATE22.
            strTemp = Trim(m_recSelect.Rows(0).Item("ASSETS").ToString)
            If strTemp > "" Then
                txtASSETS12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ASSETSDATE").ToString)
            If strTemp > "" Then
                txtASSETSDATE12.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ASSET2").ToString)
            If strTemp > "" Then
                txtASSETS22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("ASSET2DATE").ToString)
            If strTemp > "" Then
                txtASSETSDATE22.Text = CStr(CDate(strTemp))
            End If

            ' OTHER1 to OTHER4 and Other1Date to Other4Date map in order to txtOTHER12 to
            ' txtOTHER42 and txtOtherDate12 to txtOtherDate42.
            strTemp = Trim(m_recSelect.Rows(0).Item("OTHER1").ToString)
            If strTemp > "" Then
                txtOTHER12.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("OTHER2").ToString)
            If strTemp > "" Then
                txtOTHER22.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("OTHER3").ToString)
            If strTemp > "" Then
                txtOTHER32.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("OTHER4").ToString)
            If strTemp > "" Then
                txtOTHER42.Text = strTemp
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Other1Date").ToString)
            If strTemp > "" Then
                txtOtherDate12.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Other2Date").ToString)
            If strTemp > "" Then
                txtOtherDate22.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Other3Date").ToString)
            If strTemp > "" Then
                txtOtherDate32.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Other4Date").ToString)
            If strTemp > "" Then
                txtOtherDate42.Text = CStr(CDate(strTemp))
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Remarks").ToString)
            If strTemp > "" Then
                txtDebtorRemarks2.Text = strTemp
            End If
            ' Taken from the text box after the load, so an empty Remarks column yields whatever
            ' the box already held.
            m_strDebtor2Notes = txtDebtorRemarks2.Text

            ' Dead_End and the DoEmployment, DoSubPrime and SSI flags below all use the UpLow
            ' pattern: clear the box, then set it only when the trimmed, uppercased text is TRUE.
            chkDead_End2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Dead_End").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkDead_End2.Checked = True
            End If

            chkDoEmployment12.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("DoEmployment1").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkDoEmployment12.Checked = True
            End If

            chkDoEmployment22.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("DoEmployment2").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkDoEmployment22.Checked = True
            End If

            chkDoEmployment32.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("DoEmployment3").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkDoEmployment32.Checked = True
            End If

            chkDoEmployment42.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("DoEmployment4").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkDoEmployment42.Checked = True
            End If

            chkDoSubPrime12.Checked = False

            ' The first sub-prime flag reads the column DoSubPrime, which has no digit, and sets
            ' chkDoSubPrime12.
            strTemp = Trim(m_recSelect.Rows(0).Item("DoSubPrime").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkDoSubPrime12.Checked = True
            End If

            chkDoSubPrime22.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("DoSubPrime2").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkDoSubPrime22.Checked = True
            End If

            chkSSI2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("SSI").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSSI2.Checked = True
            End If

            ' Unlike the other flags, this one is compared with "1" and is not cleared first. A
            ' Boolean column gives "True", which does not match. When the column is not "1",
            ' chkDoNotCall2 keeps its prior state.
            strTemp = Trim(m_recSelect.Rows(0).Item("DoNotCall").ToString)
            If strTemp = "1" Then
                chkDoNotCall2.Checked = True
            End If

            ' From here, each search has a Needed flag and a Date. The flag is cleared and then
            ' tested. The date is blanked when it matches the 1/1/1900 text, and then it passes
            ' the usual empty test.
            chkSkiptrace_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Skiptrace_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSkiptrace_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Skiptrace_Date").ToString)
            ' Same "no date" rule as at 171.
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSkiptrace_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch02_Needed2.Checked = False

            ' Search02 to Search15 repeat the Skiptrace pattern exactly, with one checkbox and one
            ' date box each, fourteen pairs in all.
            strTemp = Trim(m_recSelect.Rows(0).Item("Search02_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch02_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search02_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch02_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch03_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search03_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch03_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search03_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch03_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch04_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search04_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch04_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search04_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch04_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch05_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search05_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch05_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search05_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch05_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch06_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search06_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch06_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search06_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch06_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch07_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search07_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch07_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search07_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch07_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch08_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search08_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch08_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search08_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch08_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch09_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search09_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch09_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search09_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch09_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch10_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search10_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch10_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search10_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch10_Date2.Text = CStr(CDate(strTemp))
            End If


            ' This is the same pattern for Search11. A date stored as the 1/1/1900 text is blanked
            ' before the CDate conversion.
            chkSearch11_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search11_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch11_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search11_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch11_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch12_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search12_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch12_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search12_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch12_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch13_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search13_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch13_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search13_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch13_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch14_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search14_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch14_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search14_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch14_Date2.Text = CStr(CDate(strTemp))
            End If

            chkSearch15_Needed2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Search15_Needed").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkSearch15_Needed2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("Search15_Date").ToString)
            If strTemp = "1/1/1900 12:00:00 AM" Then
                strTemp = ""
            End If
            If strTemp > "" Then
                txtSearch15_Date2.Text = CStr(CDate(strTemp))
            End If

            ' Active_Payment, Active_Execution, Poss_Execution, Judgment and Collection use the
            ' same text test. Judgment and Collection can be overridden at the end by the account
            ' radio buttons.
            chkActivePayment2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Active_Payment").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkActivePayment2.Checked = True
            End If

            chkActiveExecution2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Active_Execution").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkActiveExecution2.Checked = True
            End If

            chkPossExecution2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Poss_Execution").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkPossExecution2.Checked = True
            End If

            chkIsJudgment2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Judgment").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkIsJudgment2.Checked = True
            End If

            chkIsCollection2.Checked = False

            strTemp = Trim(m_recSelect.Rows(0).Item("Collection").ToString)
            If UCase(strTemp) = "TRUE" Then
                chkIsCollection2.Checked = True
            End If

            strTemp = Trim(m_recSelect.Rows(0).Item("LastResult").ToString)
            If strTemp > "" Then
               ' LastResult is written to the combo's Text property, not chosen by index.
               cboLastResult2.Text = strTemp
            End If

            ' An empty DOB blanks the age. A DOB that is not a valid date leaves lblAge2
            ' unchanged.
            If txtD_DOB2.Text = "" Then
                lblAge2.Text = ""
            End If
            ' And evaluates both sides, so IsDate also runs on an empty box. IsDate of an empty
            ' string is False, so the result is the same.
            If txtD_DOB2.Text > "" And IsDate(txtD_DOB2.Text) Then
                ' Date.Parse reads the text in the current culture, the same culture CStr(CDate())
                ' used to write it into the box.
                Dim dtmD_DOB As Date = Date.Parse(txtD_DOB2.Text)
                ' DateDiff counts year boundaries crossed, not completed years. For example, a DOB
                ' of 12/31/1990 gives 30 on 1/1/2020, although the person is 29.
                Dim shoAge As Int64 = DateDiff(DateInterval.Year, dtmD_DOB, Today)
                ' The age is reduced by one when this year's birthday has not yet passed. In the
                ' 12/31/1990 example on 1/1/2020, DateDiff gives 30, and 12/31/2020 is later than
                ' today, so the age becomes 29.
                If dtmD_DOB.AddYears(CInt(shoAge)) > Today Then
                    shoAge = shoAge - 1
                End If
                ' Str puts a leading space before a positive number, and Trim removes it. For
                ' example, Str(34) gives " 34" and the label shows "34".
                lblAge2.Text = Trim(Str(shoAge))
            End If

            ' Taken from the requested ID, not from the row, so it is set even if the row's
            ' idnumber differs in case or spacing.
            Me.txtIdNumber2.Text = m_strDebtor2ID
            ' NameDebtorTab2 runs only when a row was found, after every field and the ID box are
            ' loaded.
            NameDebtorTab2()

        End If

        ' The lock owner is read from the same row. With no row, it is treated as not opened by
        ' anyone.
        If m_recSelect.Rows.Count > 0 Then
            m_strWhoOpenedD2 = Trim(m_recSelect.Rows(0).Item("WhoOpened").ToString)
        Else
            m_strWhoOpenedD2 = ""
        End If
        ' Only WhoOpened is uppercased here. m_strUserId is compared as stored, so it must already
        ' be uppercase for the user's own earlier claim to be recognised as theirs.
        m_strWhoOpenedD2 = UCase(m_strWhoOpenedD2)
        ' Reset before the test so a lock from the previously loaded debtor does not carry over.
        m_shoIsLockedD2 = 0

        ' Another user's name in WhoOpened makes the record read-only and skips every database
        ' write below. The list covers text boxes, the Pick buttons and the notes boxes.
        ' Checkboxes and cboLastResult2 are not changed here. A field
        ' added to the form must be added here to be protected for a locked debtor.
        If m_strWhoOpenedD2 > "" And m_strWhoOpenedD2 <> m_strUserId Then
            ' Shows the uppercased value of WhoOpened.
            lblDebtor2.Text = "This debtor is locked by: " & m_strWhoOpenedD2
            ' PnlD2 is made visible only in the locked case. Nothing in this method sets it back
            ' to hidden for an unlocked debtor.
            PnlD2.Visible = True
            ' The value 1 in m_shoIsLockedD2 is what skips every database write below.
            m_shoIsLockedD2 = 1

            ' ReadOnly text boxes still let the user select and copy their text. They only stop
            ' edits.
            txtD_LAST_NAME2.ReadOnly = True
            txtD_FIRST_NAME2.ReadOnly = True
            txtD_MAILNAME2.ReadOnly = True
            txtD_ADDRESS2.ReadOnly = True
            txtD_CITY2.ReadOnly = True
            txtD_State2.ReadOnly = True
            txtD_Zip2.ReadOnly = True
            txtAddress_Date2.ReadOnly = True
            txtAddress_Verified_Date2.ReadOnly = True
            txtLandlor2.ReadOnly = True
            txtLandlor_Date2.ReadOnly = True
            txtCountyResidence2.ReadOnly = True
            txtD_PHONE12.ReadOnly = True
            txtPhone1Date2.ReadOnly = True
            txtD_PHONE22.ReadOnly = True
            txtPhone2Date2.ReadOnly = True
            txtD_SSN2.ReadOnly = True
            txtD_DOB2.ReadOnly = True
            txtSubPrimeDate12.ReadOnly = True
            txtSubPrimeDate22.ReadOnly = True
            txtSubSearchDate12.ReadOnly = True
            txtSubSearchDate22.ReadOnly = True
            txtESearchDate12.ReadOnly = True
            txtESearchDate22.ReadOnly = True
            txtESearchDate32.ReadOnly = True
            txtESearchDate42.ReadOnly = True
            txtD_EMAIL2.ReadOnly = True
            txtD_GENDER2.ReadOnly = True
            txtD_DL2.ReadOnly = True
            txtD_DL_STATE2.ReadOnly = True
            txtScore12.ReadOnly = True
            txtScore22.ReadOnly = True
            txtAKA2.ReadOnly = True
            txtD_SPOUSE_NAME2.ReadOnly = True
            txtD_SPOUSE_SSN2.ReadOnly = True
            txtD_SPOUSE_DOB2.ReadOnly = True
            txtD_SPOUSE_DL2.ReadOnly = True
            txtD_SPOUSE_DL_STATE2.ReadOnly = True
            txtENAME2.ReadOnly = True
            txtEADDRESS2.ReadOnly = True
            txtEPHONE2.ReadOnly = True
            txtEDATE2.ReadOnly = True
            txtEContact_Name2.ReadOnly = True
            txtBANKNAME12.ReadOnly = True
            txtBankPhone12.ReadOnly = True
            txtBADDRESS12.ReadOnly = True
            txtROUTINGNUMBER12.ReadOnly = True
            txtACCOUNT12.ReadOnly = True
            txtBANKDATE12.ReadOnly = True
            txtBANKNAME22.ReadOnly = True
            txtBankPhone22.ReadOnly = True
            txtBADDRESS22.ReadOnly = True
            txtROUTINGNUMBER22.ReadOnly = True
            txtACCOUNT22.ReadOnly = True
            txtBANKDATE22.ReadOnly = True
            txtASSETS12.ReadOnly = True
            txtASSETS22.ReadOnly = True
            txtASSETSDATE12.ReadOnly = True
            txtASSETSDATE22.ReadOnly = True
            txtOTHER12.ReadOnly = True
            txtOTHER22.ReadOnly = True
            txtOTHER32.ReadOnly = True
            txtOTHER42.ReadOnly = True
            txtOtherDate12.ReadOnly = True
            txtOtherDate22.ReadOnly = True
            txtOtherDate32.ReadOnly = True
            txtOtherDate42.ReadOnly = True
            txtSkiptrace_Date2.ReadOnly = True
            txtSearch02_Date2.ReadOnly = True
            txtSearch03_Date2.ReadOnly = True
            txtSearch04_Date2.ReadOnly = True
            txtSearch05_Date2.ReadOnly = True
            txtSearch06_Date2.ReadOnly = True
            txtSearch07_Date2.ReadOnly = True
            txtSearch08_Date2.ReadOnly = True
            txtSearch09_Date2.ReadOnly = True
            txtSearch10_Date2.ReadOnly = True
            txtSearch11_Date2.ReadOnly = True
            txtSearch12_Date2.ReadOnly = True
            txtSearch13_Date2.ReadOnly = True
            txtSearch14_Date2.ReadOnly = True
            txtSearch15_Date2.ReadOnly = True
            ' The fifteen Pick buttons are disabled instead, because buttons have no ReadOnly
            ' property.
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
            ' Both the stored remarks and the new-notes box are locked, so no note can be typed
            ' for a debtor that is locked by someone else.
            txtDebtorRemarks2.ReadOnly = True
            txtNewNotes2.ReadOnly = True
            txtUserDefinedD21.ReadOnly = True
            txtUserDefinedD22.ReadOnly = True
            txtUserDefinedD23.ReadOnly = True
            txtUserDefinedD24.ReadOnly = True
            txtUserDefinedD25.ReadOnly = True
            txtUserDefinedD26.ReadOnly = True
            txtUserDefinedD27.ReadOnly = True
            txtUserDefinedD28.ReadOnly = True
            txtUserDefinedD29.ReadOnly = True
            txtUserDefinedD210.ReadOnly = True
        End If

        ' An unlocked debtor reaches this block, and so does a lookup that found no row.
        If m_shoIsLockedD2 = 0 Then
            ' Checked again before writing. If an online database has no connection at this point,
            ' the debtor stays displayed but is not marked opened, and the rest of the method is
            ' skipped.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Exit Sub
            End If
            ' This point is reached only when WhoOpened is empty or already holds this user. With
            ' p_shoMaster = 1 the field is cleared instead of claimed, so such a user leaves no
            ' mark on the record.
            If p_shoMaster = 1 Then
                strSQL = "UPDATE Debtors SET WhoOpened = ''"
            Else
                ' The user ID is escaped with doubled quotes. For example, JO'B becomes 'JO''B'.
                strSQL = "UPDATE Debtors SET WhoOpened = '" & Replace(m_strUserId, "'", "''") & "'"
            End If
            ' The same escaped ID is used as in the SELECT, so the UPDATE targets the row that was
            ' just read.
            strSQL = strSQL & " WHERE IdNumber = '" & Replace(m_strDebtor2ID, "'", "''") & "'"
            ' Online databases restrict the UPDATE to the matching OnlineID, the same as the
            ' SELECT at 38.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            End If

            ' Each database has its own connection and command, and the statement is sent to the
            ' one chosen by p_shoDataBase. Only the local database, value 1, is also written to
            ' the backup connection.
            Select Case p_shoDataBase
                Case 1
                    ' The local form gets its trailing semicolon here. Online forms already end
                    ' with one from 1011.
                    strSQL = strSQL & ";"
                    ' The connection is checked again before the write. As with the SELECT, only
                    ' the Closed and Broken states trigger GetConnection.
                    If m_Connection.State = ConnectionState.Closed Or
                            m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' The command is reused, and only its CommandText changes between statements.
                    m_command.CommandText = strSQL
                    Try
                        ' The count of affected rows is not read, so an UPDATE that matches no row
                        ' still counts as success and the method goes on.
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Only errors whose message contains one of these three texts, compared in
                        ' upper case, are retried. Each is retried once, after
                        ' Thread.Sleep(p_shoTimer * 7) milliseconds. For example, p_shoTimer = 500
                        ' waits 3500 ms and blocks the calling thread. Any other error shows the
                        ' message and leaves the method.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            ' The retry reuses the same command. The connection state is not
                            ' checked again between the two attempts.
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' The message joins the error number, the exception text, the
                                ' stack trace and the SQL. Trim(Str()) drops the leading space
                                ' that Str puts before the number.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                & "   " & ex2.StackTrace & "     strSQL = " _
                                & strSQL & "     Please contact support at support@helpdesk.example. " _
                                & "Send error message and what you were doing at the time of the error. " _
                                & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                ' A failed retry leaves the method. The backup write, the sync
                                ' lock, PopulateDocList, the change-flag reset and the cursor
                                ' reset do not run.
                                Exit Sub
                            End Try
                        Else
                            ' An error that contains none of the three retry texts is reported at
                            ' once, with no wait and no retry.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                & "   " & ex.StackTrace & "     strSQL = " _
                                & strSQL & "     Please contact support at support@helpdesk.example. " _
                                & "Send error message and what you were doing at the time of the error. " _
                                & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            ' Leaving here skips the backup write, the sync lock and everything
                            ' else that follows.
                            Exit Sub
                        End If
                    End Try
                    ' The backup write follows the primary write and uses the same statement. If
                    ' it fails, the primary database has already been updated.
                    If p_shoUseBK = 1 Then
                        ' m_Connection1 and m_command1 serve the backup the way m_Connection and
                        ' m_command serve the primary, with the same Closed or Broken check.
                        If m_Connection1.State = ConnectionState.Closed Or
                                m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        ' The backup command gets the exact statement the primary just ran,
                        ' including the WhoOpened value and the trailing semicolon.
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Same retry rule as at 1025, applied to the backup connection.
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                    & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                    & "   " & ex2.StackTrace & "     strSQL = " _
                                    & strSQL & "     Please contact support at support@helpdesk.example. " _
                                    & "Send error message and what you were doing at the time of the error. " _
                                    & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    ' Exiting here skips the sync-lock writes and PopulateDocList,
                                    ' while WhoOpened is already set on the primary.
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                    & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                    & "   " & ex.StackTrace & "     strSQL = " _
                                    & strSQL & "     Please contact support at support@helpdesk.example. " _
                                    & "Send error message and what you were doing at the time of the error. " _
                                    & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If

                ' Online databases 2 to 5 have no backup write. Each case follows the same
                ' one-retry rule as at 1025.
                Case 2
                    ' Database 2 uses m_ConnectionDB2 and m_commandDB2. The statement already
                    ' carries its OnlineID clause and semicolon.
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                            m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                       & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                       & "   " & ex2.StackTrace & "     strSQL = " _
                                       & strSQL & "     Please contact support at support@helpdesk.example. " _
                                       & "Send error message and what you were doing at the time of the error. " _
                                       & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                   & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                   & "   " & ex.StackTrace & "     strSQL = " _
                                   & strSQL & "     Please contact support at support@helpdesk.example. " _
                                   & "Send error message and what you were doing at the time of the error. " _
                                   & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 3 follows the same steps on m_ConnectionDB3 and m_commandDB3.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                            m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                        & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                        & "   " & ex2.StackTrace & "     strSQL = " _
                                        & strSQL & "     Please contact support at support@helpdesk.example. " _
                                        & "Send error message and what you were doing at the time of the error. " _
                                        & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                         & "   " & ex.StackTrace & "     strSQL = " _
                                         & strSQL & "     Please contact support at support@helpdesk.example. " _
                                         & "Send error message and what you were doing at the time of the error. " _
                                         & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 4 follows the same steps on m_ConnectionDB4 and m_commandDB4.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                            m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                         & "   " & ex2.StackTrace & "     strSQL = " _
                                         & strSQL & "     Please contact support at support@helpdesk.example. " _
                                         & "Send error message and what you were doing at the time of the error. " _
                                         & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                             & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                             & "   " & ex.StackTrace & "     strSQL = " _
                                             & strSQL & "     Please contact support at support@helpdesk.example. " _
                                             & "Send error message and what you were doing at the time of the error. " _
                                             & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' This is the last branch. A p_shoDataBase value outside 1 to 5 matches no branch,
                ' so no UPDATE is sent and the method continues.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                            m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                             & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                             & "   " & ex2.StackTrace & "     strSQL = " _
                                             & strSQL & "     Please contact support at support@helpdesk.example. " _
                                             & "Send error message and what you were doing at the time of the error. " _
                                             & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                                 & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                                 & "   " & ex.StackTrace & "     strSQL = " _
                                                 & strSQL & "     Please contact support at support@helpdesk.example. " _
                                                 & "Send error message and what you were doing at the time of the error. " _
                                                 & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

            ' A sync lock is registered for any online database, and also for the local database
            ' when p_shoHasOnline = 1. In the local case the OnlineID comes from p_strOnlineID(1),
            ' so that entry must exist.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' Connectivity is checked a third time before the sync-lock writes. An exit here
                ' leaves WhoOpened already set without a sync-lock row.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Exit Sub
                End If
                ' The DELETE runs first and the INSERT second. If the INSERT fails, the old
                ' untagged row has already been deleted. If the DELETE fails, the method exits
                ' before the INSERT.
                For I = 1 To 2

                    Select Case I
                        Case 1
                            ' The DELETE always includes the OnlineID clause, even for the local
                            ' database, where p_strOnlineID(1) supplies the value.
                            strSQL = "DELETE FROM RPSyncLockID"
                            strSQL = strSQL & " WHERE IDNumber = '" & Replace(m_strDebtor2ID, "'", "''") & "'"
                            strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                            ' Only untagged rows are deleted, so rows with a non-empty Tagged
                            ' value survive, and the new row is added beside them. The INSERT
                            ' leaves Tagged to the column default. Repeated opens collapse to a
                            ' single row only when that default is an empty string.
                            strSQL = strSQL & " AND Tagged = '';"
                        Case 2
                            ' Only IDNumber and OnlineID are named, so every other RPSyncLockID
                            ' column takes whatever default the table defines.
                            strSQL = "INSERT INTO RPSyncLockID (IDNumber, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            strSQL = strSQL & "'" & Replace(m_strDebtor2ID, "'", "''") & "',"
                            ' The INSERT uses the same doubled-quote escaping as the DELETE, so
                            ' both statements target the same ID and OnlineID pair.
                            strSQL = strSQL & " '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                            ' This closes the VALUES list and ends the statement with its
                            ' semicolon.
                            strSQL = strSQL & ");"
                    End Select

                    ' The connection is chosen the same way as for the UPDATE at 1014, and the
                    ' local database again mirrors to the backup. Both statements already end in a
                    ' semicolon, so none is added here.
                    Select Case p_shoDataBase
                        Case 1
                            If m_Connection.State = ConnectionState.Closed Or
                                    m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            ' m_command is reused for both passes. Setting CommandText replaces
                            ' the previous statement each time.
                            m_command.CommandText = strSQL
                            Try
                                ' A DELETE that removes no rows is not an error, so on a first
                                ' open the loop goes straight on to the INSERT.
                                m_command.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    ' Same retry rule as at 1025, applied to each of the two
                                    ' sync-lock statements in turn.
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                            & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                            & "   " & ex2.StackTrace & "     strSQL = " _
                                            & strSQL & "     Please contact support at support@helpdesk.example. " _
                                            & "Send error message and what you were doing at the time of the error. " _
                                            & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        ' Leaving during the DELETE pass skips the INSERT. Leaving
                                        ' during the INSERT pass keeps the completed DELETE.
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                        & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                        & "   " & ex.StackTrace & "     strSQL = " _
                                        & strSQL & "     Please contact support at support@helpdesk.example. " _
                                        & "Send error message and what you were doing at the time of the error. " _
                                        & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                            ' The backup receives both the DELETE and the INSERT, each right after
                            ' the primary succeeds.
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or
                                m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                ' The backup gets the same DELETE or INSERT text that the primary
                                ' just ran.
                                m_command1.CommandText = strSQL
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            m_command1.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                                & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                                & "   " & ex2.StackTrace & "     strSQL = " _
                                                & strSQL & "     Please contact support at support@helpdesk.example. " _
                                                & "Send error message and what you were doing at the time of the error. " _
                                                & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                            & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                            & "   " & ex.StackTrace & "     strSQL = " _
                                            & strSQL & "     Please contact support at support@helpdesk.example. " _
                                            & "Send error message and what you were doing at the time of the error. " _
                                            & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            End If

                        ' Each online database sends both sync-lock statements only to its own
                        ' connection. There is no backup write for these databases.
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or
                            m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_commandDB2.CommandText = strSQL
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                        & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                        & "   " & ex2.StackTrace & "     strSQL = " _
                                        & strSQL & "     Please contact support at support@helpdesk.example. " _
                                        & "Send error message and what you were doing at the time of the error. " _
                                        & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                    & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                    & "   " & ex.StackTrace & "     strSQL = " _
                                    & strSQL & "     Please contact support at support@helpdesk.example. " _
                                    & "Send error message and what you were doing at the time of the error. " _
                                    & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        ' Database 3 runs the sync-lock statements on m_commandDB3, with the same
                        ' one-retry rule.
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or
                            m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_commandDB3.CommandText = strSQL
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                            & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                            & "   " & ex2.StackTrace & "     strSQL = " _
                                            & strSQL & "     Please contact support at support@helpdesk.example. " _
                                            & "Send error message and what you were doing at the time of the error. " _
                                            & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                        & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                        & "   " & ex.StackTrace & "     strSQL = " _
                                        & strSQL & "     Please contact support at support@helpdesk.example. " _
                                        & "Send error message and what you were doing at the time of the error. " _
                                        & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Database 4 runs them on m_commandDB4.
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or
                            m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_commandDB4.CommandText = strSQL
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                            & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                            & "   " & ex2.StackTrace & "     strSQL = " _
                                            & strSQL & "     Please contact support at support@helpdesk.example. " _
                                            & "Send error message and what you were doing at the time of the error. " _
                                            & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                        & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                        & "   " & ex.StackTrace & "     strSQL = " _
                                        & strSQL & "     Please contact support at support@helpdesk.example. " _
                                        & "Send error message and what you were doing at the time of the error. " _
                                        & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Database 5 runs them on m_commandDB5. Any other value sends neither
                        ' statement.
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or
                            m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_commandDB5.CommandText = strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                            & Trim(Str(Err.Number)) & " " & "    " & ex2.Message _
                                            & "   " & ex2.StackTrace & "     strSQL = " _
                                            & strSQL & "     Please contact support at support@helpdesk.example. " _
                                            & "Send error message and what you were doing at the time of the error. " _
                                            & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " _
                                        & Trim(Str(Err.Number)) & " " & "    " & ex.Message _
                                        & "   " & ex.StackTrace & "     strSQL = " _
                                        & strSQL & "     Please contact support at support@helpdesk.example. " _
                                        & "Send error message and what you were doing at the time of the error. " _
                                        & "You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                Next
            End If
        End If
        ' Runs for both locked and unlocked debtors, but not after any early exit above.
        PopulateDocList()
        ' Cleared after the load, so filling the controls does not itself count as an edit. The
        ' judgment and collection adjustments below come after this reset, so a change flag raised
        ' by any handler of theirs is kept.
        m_shoDebtor2Changed = 0
        ' The account-level radio buttons override the debtor's stored Judgment and Collection
        ' flags, so the two checkboxes always agree with the radio and never both stay checked.
        ' This also applies to a debtor locked by another user.
        If rdoJudgment.Checked = True Then
            ' A box is written only when it disagrees with the radio button, so a box that already
            ' matches is left untouched.
            If chkIsJudgment2.Checked = False Then
                chkIsJudgment2.Checked = True
            End If
            If chkIsCollection2.Checked = True Then
                chkIsCollection2.Checked = False
            End If
        End If
        ' This is the mirror of the judgment case. With neither radio checked, the stored flags
        ' are left as loaded.
        If rdoCollection.Checked = True Then
            ' When rdoCollection is checked, the judgment box is cleared and the collection box is
            ' set.
            If chkIsJudgment2.Checked = True Then
                chkIsJudgment2.Checked = False
            End If
            If chkIsCollection2.Checked = False Then
                chkIsCollection2.Checked = True
            End If
        End If
        ' PopDebtorPullAddress and PopDebtorPullName run last, after the lock state, the judgment
        ' and collection flags and the change reset are all settled.
        PopDebtorPullAddress()
        PopDebtorPullName()
        ' The cursor is restored only on this full path. Every Exit Sub above leaves
        ' Cursor.Current as the wait cursor.
        Cursor.Current = Cursors.Default
    End Sub

End Class
