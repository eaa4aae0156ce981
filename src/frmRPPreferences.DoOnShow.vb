Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports System.Management
Imports Microsoft.VisualBasic.ApplicationServices
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills the preferences form from the database chosen by p_shoDataBase (1–5) and from the
    ''' shared program settings. Controls are enabled according to online status, registration and
    ''' licence. If the database has no DefinedLabels row, one is created.
    ''' </summary>
    Private Sub DoOnShow()
        ' For the online ID equal to p_strBrisanixID, the host and RPS checkboxes are shown and the
        ' create and activate-process controls are enabled.
        If RecoveryModule.p_strOnlineID(p_shoDataBase) = RecoveryModule.p_strBrisanixID Then
            ' These assignments only switch things on. When the two IDs differ, nothing here hides
            ' or disables these controls, so they keep whatever state they already had. The two
            ' checkboxes made visible and the enabled chkActivateProcess keep their setting
            ' through the whole load. cmdCreate does not: it is switched off again by the block of
            ' disables further down and is not switched back on anywhere in this method, so its
            ' True here lasts only until that block runs.
            chkHostMibelio.Visible = True
            chkRPSData.Visible = True
            cmdCreate.Enabled = True
            chkActivateProcess.Enabled = True
        End If
        ' The Mibelio ID enables only the activate-process option.
        If RecoveryModule.p_strOnlineID(p_shoDataBase) = RecoveryModule.p_strMibelioID Then
            ' The two ID tests are separate Ifs rather than ElseIf, so each is judged on its own.
            ' If both shared IDs held the same text, both branches would run, and enabling
            ' chkActivateProcess a second time has no extra effect. Nothing later in the method
            ' disables chkActivateProcess, so once it is enabled here it stays enabled for the
            ' rest of the showing.
            chkActivateProcess.Enabled = True
        End If
        ' This keeps the user ID of the last slot, 1 to 5, whose online ID equals the current
        ' database's. If several slots share the ID, the highest index wins. If none match,
        ' m_strUserId keeps whatever it held before.
        For intCount As Short = 1 To 5
            ' The current database's own slot lies inside 1 to 5 whenever p_shoDataBase does, and
            ' that slot always equals itself. So at least one match exists and m_strUserId is
            ' always assigned in that case. It is left untouched only when p_shoDataBase lies
            ' outside 1 to 5. Example: with database 2 selected and slots 2 and 4 holding the same
            ' online ID, the loop first assigns slot 2's user ID and then overwrites it with slot
            ' 4's.
            If RecoveryModule.p_strOnlineID(intCount) =
                    RecoveryModule.p_strOnlineID(p_shoDataBase) Then m_strUserId = RecoveryModule.p_strUserID(intCount)
        Next intCount
        ' Without internet, every online-related panel is hidden.
        If RecoveryModule.p_shoHasInternet = 0 Then
            ' Panels are only ever hidden in this method, never shown, so when internet is
            ' available their visibility is whatever it was before DoOnShow ran. pnlSubPrime,
            ' pnlClientWatch and pnlOnlineDB are also hidden by the database test below. Because
            ' both blocks only set Visible to False, the order of the two blocks does not matter.
            pnlOnlineDB.Visible = False
            pnlClientWatch.Visible = False
            pnlRemote.Visible = False
            pnlSubPrime.Visible = False
        End If
        ' For databases 2–5, these setting panels are hidden, so those settings are changed only
        ' while database 1 is selected.
        If RecoveryModule.p_shoDataBase > 1 Then
            pnlSubPrime.Visible = False
            pnlClientWatch.Visible = False
            pnlOnlineDB.Visible = False
            pnlOtherScreens.Visible = False
            pnlOther.Visible = False
            pnlColors.Visible = False
        End If
        ' An online ID shorter than 20 characters, including an empty one, is treated as
        ' unregistered. The online and SubPrime panels are hidden in that case.
        If Len(RecoveryModule.p_strOnlineID(p_shoDataBase)) < 20 Then
            ' Label343 gets the message only in the unregistered case. For a registered ID its
            ' text is not touched here. Example: a 19-character ID hides both panels and shows the
            ' message, while a 20-character ID of any content passes this test untouched.
            Label343.Text = "You have to register RecoveryPro first!"
            pnlOnlineDB.Visible = False
            pnlSubPrime.Visible = False
        End If
        ' In the free version cmdNewUser is hidden. It stays hidden even though it is enabled at
        ' the end.
        If RecoveryModule.p_shoFreeVersion = 1 Then
            ' lblNotice is made visible only on this path. Nothing in the method hides it, so for
            ' installs that are not free, its visibility stays as it was before the form was
            ' shown.
            cmdNewUser.Visible = False
            lblNotice.Visible = True
        End If
        ' Buttons are disabled while the form loads and selectively re-enabled near the end.
        ' cmdLetterSave, cmdAdd, cmdDelete and cmdNamePath are disabled again at the end.
        ' cmdCreate, cmdRemove, cmdSave1, cmdSaveUser, cmdDeleteUser and cmdLogOut are not
        ' re-enabled anywhere in this method. cmdEnter and the creditor buttons return only for
        ' online installs or databases 2–5.
        cmdDeleteAccounts.Enabled = False
        cmdDeleteDebtors.Enabled = False
        cmdDeleteCreditors.Enabled = False
        cmdCloseIndy.Enabled = False
        cmdCreate.Enabled = False
        cmdSave.Enabled = False
        cmdRemove.Enabled = False
        cmdEnter.Enabled = False
        cmdSave1.Enabled = False
        cmdCreditorsWith.Enabled = False
        cmdCreditorsWithOut.Enabled = False
        cmdCancel.Enabled = False
        cmdSetRate.Enabled = False
        cmdDeleteRate.Enabled = False
        cmdPathMain.Enabled = False
        cmdPathBK.Enabled = False
        cmdLetterSave.Enabled = False
        cmdNew.Enabled = False
        cmdAdd.Enabled = False
        cmdDelete.Enabled = False
        cmdNamePath.Enabled = False
        cmdSaveUser.Enabled = False
        cmdNewUser.Enabled = False
        cmdDeleteUser.Enabled = False
        cmdLogOut.Enabled = False
        ' The wait cursor is reset to the default further down, once every table has been read.
        Cursor.Current = Cursors.WaitCursor
        ' The three database path boxes are always overwritten from RecoveryModule, with no
        ' emptiness test and no Trim, so an empty shared path empties the box. Values read from
        ' the tables below behave differently: they replace a control's text only when they are
        ' non-empty.
        txtDBPathMain.Text = RecoveryModule.p_strRecoveryProPath
        txtDBPathBackUp.Text = RecoveryModule.p_strRecoveryProPathBK
        txtDBPathUsers.Text = RecoveryModule.p_strUsersPath
        ' The backup option is on unless p_shoUseBK is exactly 0.
        chkUseBackUp.Checked = True
        ' Example: a p_shoUseBK of 1 or -1 leaves the box checked, and only 0 clears it. Setting
        ' Checked raises CheckedChanged when the value actually changes. Any handler reached from
        ' here still sees m_shoFirstThrough as the previous showing left it, because the flag is
        ' zeroed only on the next step.
        If RecoveryModule.p_shoUseBK = 0 Then chkUseBackUp.Checked = False
        ' m_shoFirstThrough stays 0 for the whole load and becomes 1 only after every preference
        ' table has been read. Anything that checks it while the controls are being filled sees 0.
        m_shoFirstThrough = 0
        ' The three letter lists are populated before the saved cboC, cboJ and cboS texts are
        ' applied below.
        PopCollectionLetter_2_11()
        PopJudgmentLetter_2_11()
        PopSolicitationLetter_2_11()
        ' For databases 2–5 the password box and its labels are hidden.
        If RecoveryModule.p_shoDataBase > 1 Then
            ' The box and its labels are hidden before the company data is read. The password is
            ' still copied into the hidden box later when a company row exists, so for databases
            ' 2–5 the box holds text the user cannot see.
            txtPassword.Visible = False
            Label174.Visible = False
            Label165.Visible = False
        End If
        ' Every CompanyInfo column is fetched, but only the named ones are read below.
        ' DataRow.Item with a column name throws ArgumentException when no such column exists, so
        ' each name read below must exist in the table for every database. A new column in the
        ' table needs no change to this query, only a matching read.
        Dim strSQL As String = "SELECT CompanyInfo.* FROM CompanyInfo"
        ' Databases 2–5 share tables and are told apart by OnlineID. Database 1 reads every row
        ' and uses row 0. Single quotes in the ID are doubled for the SQL literal, so O'Neil
        ' becomes O''Neil.
        If RecoveryModule.p_shoDataBase > 1 Then strSQL = strSQL + " WHERE OnlineID = '" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
        ' The WHERE clause, when there is one, goes in before the terminating semicolon. For
        ' database 1 the statement stays the plain SELECT with only the semicolon appended.
        strSQL = strSQL + ";"
        ' No Case matches a p_shoDataBase outside 1–5. In that case m_daDataAdapter_Company keeps
        ' whatever it held before and is filled from that.
        Select Case RecoveryModule.p_shoDataBase
            ' Each Case uses its own connection field, so the five databases never share a
            ' connection object here. DbDataAdapter.Fill opens a closed connection itself and
            ' closes it again afterwards, and it leaves an already open one open. The state test
            ' only decides whether the matching Get routine runs before the adapter is built.
            Case 1
                ' The connection is reopened only when it is Closed or Broken. A connection in any
                ' other state is used as it is.
                If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then GetConnection()
                ' The adapter is rebuilt on every showing, so m_daDataAdapter_Company always
                ' carries the SQL and connection of the latest load. It lives in a field rather
                ' than a local, so it remains available to other members of the form after this
                ' method ends.
                m_daDataAdapter_Company = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter_Company = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter_Company = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter_Company = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter_Company = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' Fill appends to the existing rows, so clearing first keeps rows from an earlier showing
        ' from piling up ahead of row 0.
        m_recSelect_Company.Clear()
        ' If the query fails, Fill throws and the exception leaves DoOnShow at this point. The
        ' wait cursor is then not reset, the buttons disabled above stay disabled and the timers
        ' near the end are not started. Every later Fill in the method has the same consequence.
        m_daDataAdapter_Company.Fill(m_recSelect_Company)
        Dim strItem As String
        ' With no matching row, the company fields keep their current contents.
        If m_recSelect_Company.Rows.Count > 0 Then
            ' ToString on a DBNull gives "", so after Trim a null, blank or space-only column
            ' counts as empty. The `> ""` test is true for any non-empty string. As a result,
            ' empty stored values never overwrite what a control already shows.
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Name").ToString)
            If strItem > "" Then txtCompanyName.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Contact").ToString)
            If strItem > "" Then txtCompanyContact.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Address1").ToString)
            If strItem > "" Then txtCompanyAddress1.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Address2").ToString)
            If strItem > "" Then txtCompanyAddress2.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Phone1").ToString)
            If strItem > "" Then txtCompanyPhone1.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Phone2").ToString)
            If strItem > "" Then txtCompanyPhone2.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Fax").ToString)
            If strItem > "" Then txtCompanyFax.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_Email").ToString)
            If strItem > "" Then txtCompanyEmail.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Company_WebSite").ToString)
            If strItem > "" Then txtCompanyWebSite.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("Affiliation").ToString)
            If strItem > "" Then txtAffiliation.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("ComputerName").ToString)
            ' ComputerName is handled like the address fields and is shown only when non-empty.
            ' This method does not compare it with the name of the machine it is running on.
            If strItem > "" Then txtComputerName.Text = strItem
            ' The password comes from RecoveryModule, not CompanyInfo. It is assigned even when
            ' empty, but only when a company row exists. For databases 2–5 the box is hidden
            ' above.
            txtPassword.Text = RecoveryModule.p_strPassword(p_shoDataBase)
            ' The agreement fields are copied as text with no numeric or range check, so an
            ' AgreeDays value of "abc" appears exactly as stored.
            strItem = Trim(m_recSelect_Company.Rows(0).Item("AgreeDays").ToString)
            If strItem > "" Then txtAgreeDays.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("AgreeCompany").ToString)
            If strItem > "" Then txtAgreeCompany.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("AgreeState").ToString)
            If strItem > "" Then txtAgreeState.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("AgreeType").ToString)
            If strItem > "" Then txtAgreeType.Text = strItem
            strItem = Trim(m_recSelect_Company.Rows(0).Item("DefaultHeader").ToString)
            ' The saved default header is kept in m_strDefaultHeader as well as shown in the
            ' combo.
            If strItem > "" Then
                ' m_strDefaultHeader changes only when a non-empty header is stored. When the
                ' column is empty, the field keeps its value from an earlier showing or its
                ' initial value, and cboDefaultHeader keeps its current text. The pool pair below
                ' follows the same rule.
                m_strDefaultHeader = strItem
                cboDefaultHeader.Text = strItem
            End If
            strItem = Trim(m_recSelect_Company.Rows(0).Item("DefaultPool").ToString)
            ' The saved default pool is kept in m_strDefaultPool as well as shown in the combo.
            If strItem > "" Then
                m_strDefaultPool = strItem
                cboDefaultPool.Text = strItem
            End If
        End If
        ' The header and pool editors always open on "Main", whatever default header or pool was
        ' loaded above. txtHeaderName and txtDebtPool are set before their Populate calls.
        txtHeaderName.Text = "Main"
        ' The header editor runs fields, enable and then list. The pool editor below runs fields
        ' and then list. All of these calls happen while m_shoFirstThrough is still 0, and each
        ' runs after its name box has been set to "Main".
        PopulateHeadersFields()
        EnableHeaderFields()
        PopulateHeadersList()
        txtDebtPool.Text = "Main"
        PopulatePoolFields()
        PopulatePoolList()
        ' Program settings come from m_Connection2 with no OnlineID filter, so every database
        ' shows the same mail and search settings. Column names such as SMPTPort must match the
        ' table exactly as written.
        strSQL = "SELECT OutEmail, OutMail, EmailPassword, ReplyTo,"
        strSQL = strSQL + " SMPTPort, ConnectString, ActivateSubPrime, ActivateSubPrime2,"
        strSQL = strSQL + " ActivateESearch1, ActivateESearch2, ActivateESearch3, ActivateESearch4,"
        strSQL = strSQL + " ESearchCount1, ESearchCount2, ESearchCount3, ESearchCount4"
        strSQL = strSQL + " FROM ProgramSettings;"
        If m_Connection2.State = ConnectionState.Closed Or
                    m_Connection2.State = ConnectionState.Broken Then GetConnection2()
        ' m_daDataAdapter is reassigned for each later table as well. After DoOnShow it refers to
        ' the last query built here, the DefinedLabels SELECT.
        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection2)
        ' Clear removes the rows left by any earlier use of m_recSelect, so Rows(0) below is this
        ' query's first row and not a leftover.
        m_recSelect.Clear()
        ' Only the first row is read. If ProgramSettings holds several rows, the rest are loaded
        ' into m_recSelect but never shown.
        m_daDataAdapter.Fill(m_recSelect)
        ' Each flag is cleared first and then set only when the stored text equals "TRUE" in any
        ' case. A Boolean column gives "True" and so checks the box. Values such as "-1", "1" or
        ' "Yes" leave it unchecked.
        chkActivateSubPrime.Checked = False
        ' This requires ProgramSettings to hold at least one row, because Rows(0) is read here
        ' without the row-count check the other tables get.
        strItem = Trim(m_recSelect.Rows(0).Item("ActivateSubPrime").ToString)
        ' Example: a stored " true " trims to "true", UCase gives "TRUE" and the box is checked. A
        ' stored "T" or "Y" leaves it unchecked.
        If UCase(strItem) = "TRUE" Then chkActivateSubPrime.Checked = True
        chkActivateSubPrime2.Checked = False
        strItem = Trim(m_recSelect.Rows(0).Item("ActivateSubPrime2").ToString)
        If UCase(strItem) = "TRUE" Then chkActivateSubPrime2.Checked = True
        chkActivateESearch1.Checked = False
        strItem = Trim(m_recSelect.Rows(0).Item("ActivateESearch1").ToString)
        If UCase(strItem) = "TRUE" Then chkActivateESearch1.Checked = True
        chkActivateESearch2.Checked = False
        strItem = Trim(m_recSelect.Rows(0).Item("ActivateESearch2").ToString)
        If UCase(strItem) = "TRUE" Then chkActivateESearch2.Checked = True
        chkActivateESearch3.Checked = False
        strItem = Trim(m_recSelect.Rows(0).Item("ActivateESearch3").ToString)
        If UCase(strItem) = "TRUE" Then chkActivateESearch3.Checked = True
        chkActivateESearch4.Checked = False
        strItem = Trim(m_recSelect.Rows(0).Item("ActivateESearch4").ToString)
        If UCase(strItem) = "TRUE" Then chkActivateESearch4.Checked = True
        strItem = Trim(m_recSelect.Rows(0).Item("ESearchCount1").ToString)
        ' The four search counts are copied as text without conversion. An empty column leaves the
        ' box's current text in place rather than writing 0.
        If strItem > "" Then txtESearchCount1.Text = strItem
        strItem = Trim(m_recSelect.Rows(0).Item("ESearchCount2").ToString)
        If strItem > "" Then txtESearchCount2.Text = strItem
        strItem = Trim(m_recSelect.Rows(0).Item("ESearchCount3").ToString)
        If strItem > "" Then txtESearchCount3.Text = strItem
        strItem = Trim(m_recSelect.Rows(0).Item("ESearchCount4").ToString)
        If strItem > "" Then txtESearchCount4.Text = strItem
        strItem = Trim(m_recSelect.Rows(0).Item("OutEmail").ToString)
        ' OutEmail and OutMail are two distinct columns feeding two distinct boxes, txtEmailOut
        ' and txtOutMail. The similar names do not mean they hold the same value.
        If strItem > "" Then txtEmailOut.Text = strItem
        strItem = Trim(m_recSelect.Rows(0).Item("OutMail").ToString)
        If strItem > "" Then txtOutMail.Text = strItem
        strItem = Trim(m_recSelect.Rows(0).Item("SMPTPort").ToString)
        ' ToString turns a numeric column into text, so a stored port of 25 appears as "25". The
        ' column name is used exactly as the table spells it.
        If strItem > "" Then txtSMPTPort.Text = strItem
        strItem = Trim(m_recSelect.Rows(0).Item("ReplyTo").ToString)
        If strItem > "" Then txtReplyTo.Text = strItem
        ' The stored mail password is never put in a control. A non-empty value only makes
        ' lblPassword visible.
        strItem = Trim(m_recSelect.Rows(0).Item("EmailPassword").ToString)
        ' lblPassword is only ever made visible here, never hidden. Once shown, it stays shown
        ' unless other code in the form hides it.
        If strItem > "" Then lblPassword.Visible = True
        strItem = Trim(m_recSelect.Rows(0).Item("ConnectString").ToString)
        ' Having a connection string also switches rdoToggle on.
        If strItem > "" Then
            txtConnectionString.Text = strItem
            ' On this path rdoToggle is only set, never cleared. With an empty connection string
            ' the radio keeps its prior state and txtConnectionString keeps its text.
            rdoToggle.Checked = True
        End If
        ' PreferencesOther goes into its own table and adapter, so its row stays available after
        ' m_recSelect is reused for the tables that follow.
        strSQL = "SELECT PreferencesOther.* FROM PreferencesOther"
        If RecoveryModule.p_shoDataBase > 1 Then strSQL = strSQL + " WHERE OnlineID = '" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL + ";"
        Select Case RecoveryModule.p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then GetConnection()
                ' Like the company adapter, m_daDataAdapter_Other is a separate field, so it
                ' survives the reuse of m_daDataAdapter for the later tables.
                m_daDataAdapter_Other = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter_Other = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter_Other = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter_Other = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter_Other = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        m_recSelect_Other.Clear()
        m_daDataAdapter_Other.Fill(m_recSelect_Other)
        ' When this table has no row, nothing below runs. The state boxes stay as they were and
        ' cboListDefault is not set. The colour fields m_strDefaultColor, m_strColor and
        ' m_strFontColor keep their earlier values instead of receiving the fallbacks "4", "4" and
        ' "5", and no colour button is marked.
        If m_recSelect_Other.Rows.Count > 0 Then
            ' The four state boxes read here also feed the end of the method, where their final
            ' texts fill cboStateName and the m_strState and m_strStateStart fields. A state
            ' stored empty drops out of that list unless its box already held text.
            strItem = Trim(m_recSelect_Other.Rows(0).Item("State1").ToString)
            If strItem > "" Then txtState1.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("State2").ToString)
            If strItem > "" Then txtState2.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("State3").ToString)
            If strItem > "" Then txtState3.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("State4").ToString)
            If strItem > "" Then txtState4.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("DefaultList").ToString)
            ' The saved list key is stored in lower case and translated to the text shown in
            ' cboListDefault. Empty and "arbitration" both fall back to the main list.
            If strItem = "" Or strItem = "arbitration" Then strItem = "main"
            If strItem = "pendingbk" Then strItem = "Pending BKs"
            If strItem = "pendingjudgment" Then strItem = "Pending Judgments"
            If strItem = "purged" Then strItem = "Purged"
            If strItem = "assigned" Then strItem = "Assigned"
            If strItem = "satisfied" Then strItem = "Satisfied"
            If strItem = "closed" Then strItem = "Closed"
            If strItem = "contractsout" Then strItem = "Contracts Out"
            If strItem = "judgment" Then strItem = "Judgments"
            If strItem = "solicitation" Then strItem = "Solicitations"
            If strItem = "collection" Then strItem = "Collections"
            If strItem = "userdefined1" Then strItem = "User Defined 1"
            If strItem = "userdefined2" Then strItem = "User Defined 2"
            If strItem = "userdefined3" Then strItem = "User Defined 3"
            ' This test must stay after the line that turns "" and "arbitration" into "main",
            ' because it finishes that two-step mapping. For example, a stored "" becomes "main"
            ' and then "Active Debtors / Creditors". The comparisons are case-sensitive. A value
            ' not listed, such as "Judgment" or text already in display form, passes to
            ' cboListDefault unchanged.
            If strItem = "main" Then strItem = "Active Debtors / Creditors"
            ' Unlike the neighbouring fields, cboListDefault.Text is written whenever a row
            ' exists, with no emptiness test, because the mapping above never leaves strItem
            ' empty. Example: a stored "pendingbk" arrives as "Pending BKs" and a stored
            ' "collection" as "Collections".
            cboListDefault.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("County_Prefix").ToString)
            ' Prefix, postfix, county, court and state are copied only when non-empty. txtState is
            ' a separate box from txtState1 to txtState4 above and does not join the state list
            ' built at the end.
            If strItem > "" Then txtPrefix.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("County_Postfix").ToString)
            If strItem > "" Then txtPostfix.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("County").ToString)
            If strItem > "" Then txtCounty.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("Court").ToString)
            If strItem > "" Then txtCourt.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("State").ToString)
            If strItem > "" Then txtState.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("MyJudgmentFee").ToString)
            ' The fee and SOL columns are copied as text with no numeric check, so the stored
            ' format, such as "33.3" or "33.30", is shown unchanged.
            If strItem > "" Then txtMyFee_J.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("MyCollectionFee").ToString)
            If strItem > "" Then txtMyFee_C.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JCJudgmentFee").ToString)
            If strItem > "" Then txtCreditorsPercent_J.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JCCollectionFee").ToString)
            If strItem > "" Then txtCreditorsPercent_C.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JudgmentSOL").ToString)
            If strItem > "" Then txtSOL_J.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("CollectionSOL").ToString)
            If strItem > "" Then txtSOL_C.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("FTPServer").ToString)
            ' The FTP server, user name and password go into text boxes exactly as stored. The
            ' mail password from ProgramSettings, by contrast, only makes lblPassword visible.
            If strItem > "" Then txtFTPServer.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("FTPUsername").ToString)
            If strItem > "" Then txtFTPUsername.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("FTPPassword").ToString)
            If strItem > "" Then txtFTPPassword.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedName1").ToString)
            ' User-defined names 1 to 3 pair slot by slot with the type codes that follow:
            ' UserDefinedName1 with UserDefinedType1, and so on.
            If strItem > "" Then txtUserDefinedName1.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedName2").ToString)
            If strItem > "" Then txtUserDefinedName2.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedName3").ToString)
            If strItem > "" Then txtUserDefinedName3.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedType1").ToString)
            ' Only "1" and "3" select a radio button. Any other type, including "2" or empty,
            ' leaves both radios as they were.
            If strItem = "1" Then rdoUDC1.Checked = True
            If strItem = "3" Then rdoUDS1.Checked = True
            strItem = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedType2").ToString)
            If strItem = "1" Then rdoUDC2.Checked = True
            If strItem = "3" Then rdoUDS2.Checked = True
            strItem = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedType3").ToString)
            If strItem = "1" Then rdoUDC3.Checked = True
            If strItem = "3" Then rdoUDS3.Checked = True
            strItem = Trim(m_recSelect_Other.Rows(0).Item("ColCaseNumberPrefix").ToString)
            If strItem > "" Then txtColCaseNumberPrefix.Text = strItem
            ' Missing colour codes fall back to "4" for the default and move colours and to "5"
            ' for the font colour. Val reads leading digits, so "3" gives 3, "12x" gives 12 and
            ' "abc" gives 0. Only 1 to 7 mark a button as "Selected"; anything else marks none. A
            ' stored number outside the Short range makes CShort throw.
            m_strDefaultColor = Trim(m_recSelect_Other.Rows(0).Item("DefaultColor").ToString)
            m_strColor = Trim(m_recSelect_Other.Rows(0).Item("MoveColor").ToString)
            m_strFontColor = Trim(m_recSelect_Other.Rows(0).Item("FontColor").ToString)
            ' Example: an empty DefaultColor becomes "4", so cmdDefault4 reads "Selected". An
            ' empty FontColor becomes "5" and marks cmdFont5. The string fields keep the fallback
            ' text, not a number.
            If m_strDefaultColor = "" Then m_strDefaultColor = "4"
            If m_strColor = "" Then m_strColor = "4"
            If m_strFontColor = "" Then m_strFontColor = "5"
            ' CShort rounds a fraction to the nearest whole number and, on an exact half, to the
            ' even one. So Val results of 2.5 give 2, 3.5 gives 4 and 6.6 gives 7. A stored "-1"
            ' yields -1 and matches no Case.
            Dim shoColor As Short = CShort(Val(m_strDefaultColor))
            Select Case shoColor
                Case 1
                    ' Only the matching button's text changes. No other default-colour button is
                    ' reset here, so a caption another button carried before this method ran stays
                    ' as it was.
                    cmdDefault1.Text = "Selected"
                Case 2
                    cmdDefault2.Text = "Selected"
                Case 3
                    cmdDefault3.Text = "Selected"
                Case 4
                    cmdDefault4.Text = "Selected"
                Case 5
                    cmdDefault5.Text = "Selected"
                Case 6
                    cmdDefault6.Text = "Selected"
                Case 7
                    cmdDefault7.Text = "Selected"
            End Select
            ' shoColor is reused for the move colour. Its earlier value plays no part, because it
            ' is overwritten before the Select. m_strColor itself stays a string for the rest of
            ' the form.
            shoColor = CShort(Val(m_strColor))
            Select Case shoColor
                Case 1
                    cmdColor1.Text = "Selected"
                Case 2
                    cmdColor2.Text = "Selected"
                Case 3
                    cmdColor3.Text = "Selected"
                Case 4
                    cmdColor4.Text = "Selected"
                Case 5
                    cmdColor5.Text = "Selected"
                Case 6
                    cmdColor6.Text = "Selected"
                Case 7
                    cmdColor7.Text = "Selected"
            End Select
            ' The font colour follows the same steps with its own fallback of "5". Example: a
            ' stored "7" marks cmdFont7, while a stored "8" marks none.
            shoColor = CShort(Val(m_strFontColor))
            Select Case shoColor
                Case 1
                    cmdFont1.Text = "Selected"
                Case 2
                    cmdFont2.Text = "Selected"
                Case 3
                    cmdFont3.Text = "Selected"
                Case 4
                    cmdFont4.Text = "Selected"
                Case 5
                    cmdFont5.Text = "Selected"
                Case 6
                    cmdFont6.Text = "Selected"
                Case 7
                    cmdFont7.Text = "Selected"
            End Select
            strItem = Trim(m_recSelect_Other.Rows(0).Item("AccountClosed").ToString)
            ' The closed and purged account fields and JDPurged are copied as text. No conversion
            ' to days or dates happens here.
            If strItem > "" Then txtAccountClosed.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("AccountPurged").ToString)
            If strItem > "" Then txtAccountPurged.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JDPurged").ToString)
            If strItem > "" Then txtJDPurged.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("VerifyDays").ToString)
            If strItem > "" Then txtVerifyDays.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("DontVerify").ToString)
            ' From here on, checkboxes are only ever set to checked and never cleared. They rely
            ' on starting unchecked when this method runs.
            If UCase(strItem) = "TRUE" Then chkDontVerify.Checked = True
            strItem = Trim(m_recSelect_Other.Rows(0).Item("ExpiringAgreement").ToString)
            ' ExpiringAgreement and ExpiringSOL are plain text copies, like the other
            ' numeric-looking settings above. Empty columns leave the boxes untouched.
            If strItem > "" Then txtExpiringAgreement.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("ExpiringSOL").ToString)
            If strItem > "" Then txtExpiringSOL.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("PayAsYouGo").ToString)
            ' The eight report settings from PayAsYouGo to JDMonthly are shown in labels, which
            ' the user cannot type into. The eight cbo-prefixed columns that follow fill the
            ' matching combos one to one, in the same order.
            If strItem > "" Then lblPayAsYouGo.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JCMonthlyStatement").ToString)
            If strItem > "" Then lblJCMonthlyStatement.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JCStatementOfAccount").ToString)
            If strItem > "" Then lblJCStatementofAccount.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JCStatusReport").ToString)
            If strItem > "" Then lblJCStatusReport.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JCPayments").ToString)
            If strItem > "" Then lblJCPayments.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JDStatementOfAccount").ToString)
            If strItem > "" Then lblJDStatementofAccount.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("GarnisheeMonthly").ToString)
            If strItem > "" Then lblGarnisheeMonthly.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("JDMonthly").ToString)
            If strItem > "" Then lblJDMonthly.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboPayAsYouGo").ToString)
            ' A combo left empty here, whether by a missing row or an empty column, is given
            ' "Statement - Style 1" near the end of the method. These reads therefore matter only
            ' when they carry text.
            If strItem > "" Then cboPayAsYouGo.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboJCMonthlyStatement").ToString)
            If strItem > "" Then cboJCMonthlyStatement.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboJCStatementOfAccount").ToString)
            If strItem > "" Then cboJCStatementofAccount.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboJCStatusReport").ToString)
            If strItem > "" Then cboJCStatusReport.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboJCPayments").ToString)
            If strItem > "" Then cboJCPayments.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboJDStatementOfAccount").ToString)
            If strItem > "" Then cboJDStatementofAccount.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboGarnisheeMonthly").ToString)
            If strItem > "" Then cboGarnisheeMonthly.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("cboJDMonthly").ToString)
            If strItem > "" Then cboJDMonthly.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("Settlement").ToString)
            If strItem > "" Then txtSettlement.Text = strItem
            ' The text box keeps its prior text when the column is empty. m_strStartCompanyUser
            ' always takes the loaded value, including "".
            strItem = Trim(m_recSelect_Other.Rows(0).Item("CompanyUser").ToString)
            If strItem > "" Then txtCompanyUser.Text = strItem
            m_strStartCompanyUser = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("AssignDeleted").ToString)
            ' AssignDeleted and AssignDefault go to labels, like the report settings above, and
            ' keep their prior text when the column is empty.
            If strItem > "" Then lblAssignDeleted.Text = strItem
            strItem = Trim(m_recSelect_Other.Rows(0).Item("AssignDefault").ToString)
            If strItem > "" Then lblAssignDefault.Text = strItem
        End If
        ' PreferencesCollections uses the same OnlineID filter and connection choice as the tables
        ' above. Its adapter is the shared m_daDataAdapter, which replaces the ProgramSettings
        ' adapter built earlier.
        strSQL = "SELECT PreferencesCollections.* FROM PreferencesCollections"
        If RecoveryModule.p_shoDataBase > 1 Then
            strSQL = strSQL + " WHERE OnlineID = '" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
        End If
        strSQL = strSQL + ";"
        Select Case RecoveryModule.p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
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
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                            m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                                m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' m_recSelect is reused for every table from here on. Clear removes its rows but keeps its
        ' columns, so the columns of each earlier query stay in the schema and Fill adds the new
        ' ones beside them. A name that two tables share, such as PayrollPath or OnlineID, maps to
        ' one column. Only Rows(0) of the current fill is read, so the extra empty columns are
        ' never consulted.
        m_recSelect.Clear()
        ' Only Rows(0) is read after this Fill. With no matching row, none of the collection
        ' controls are touched, and the defaults at the end of the method apply to slots 1, 12 and
        ' 13 wherever the path box is still empty.
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            ' Activation flags and letter names exist for slots 2 to 11. Days run 2 to 12, while
            ' combos, paths, paper flags and copies run 1 to 12.
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter2_C").ToString)
            ' Example: ActivateLetter2_C holding "True" checks chkActivateC2. "False", NULL or "0"
            ' leave the box as it was, which relies on the box starting unchecked.
            If UCase(strItem) = "TRUE" Then chkActivateC2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter3_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter4_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter5_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter6_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter7_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter8_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter9_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter10_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter11_C").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateC11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Letter2_C").ToString)
            ' Letter names exist only for slots 2 to 11, so txtNameC1 and txtNameC12 are not
            ' filled from this table.
            If strItem > "" Then txtNameC2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter3_C").ToString)
            If strItem > "" Then txtNameC3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter4_C").ToString)
            If strItem > "" Then txtNameC4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter5_C").ToString)
            If strItem > "" Then txtNameC5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter6_C").ToString)
            If strItem > "" Then txtNameC6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter7_C").ToString)
            If strItem > "" Then txtNameC7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter8_C").ToString)
            If strItem > "" Then txtNameC8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter9_C").ToString)
            If strItem > "" Then txtNameC9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter10_C").ToString)
            If strItem > "" Then txtNameC10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter11_C").ToString)
            If strItem > "" Then txtNameC11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter2C_Days").ToString)
            ' Day counts start at slot 2 and reach slot 12, one slot past the names. No day column
            ' is read for slot 1.
            If strItem > "" Then txtDaysC2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter3C_Days").ToString)
            If strItem > "" Then txtDaysC3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter4C_Days").ToString)
            If strItem > "" Then txtDaysC4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter5C_Days").ToString)
            If strItem > "" Then txtDaysC5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter6C_Days").ToString)
            If strItem > "" Then txtDaysC6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter7C_Days").ToString)
            If strItem > "" Then txtDaysC7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter8C_Days").ToString)
            If strItem > "" Then txtDaysC8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter9C_Days").ToString)
            If strItem > "" Then txtDaysC9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter10C_Days").ToString)
            If strItem > "" Then txtDaysC10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter11C_Days").ToString)
            If strItem > "" Then txtDaysC11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter12C_Days").ToString)
            If strItem > "" Then txtDaysC12.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC1").ToString)
            If strItem > "" Then cboC1.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC2").ToString)
            If strItem > "" Then cboC2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC3").ToString)
            If strItem > "" Then cboC3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC4").ToString)
            If strItem > "" Then cboC4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC5").ToString)
            If strItem > "" Then cboC5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC6").ToString)
            If strItem > "" Then cboC6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC7").ToString)
            If strItem > "" Then cboC7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC8").ToString)
            If strItem > "" Then cboC8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC9").ToString)
            If strItem > "" Then cboC9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC10").ToString)
            If strItem > "" Then cboC10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC11").ToString)
            If strItem > "" Then cboC11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboC12").ToString)
            If strItem > "" Then cboC12.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path1_C").ToString)
            ' An empty Path1_C or Path12_C leaves its box empty. At the end of the method, that
            ' empty box brings in the default report, which overwrites the matching combo as well,
            ' even when a cboC1 or cboC12 text was stored here.
            If strItem > "" Then txtPathC1.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path2_C").ToString)
            If strItem > "" Then txtPathC2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path3_C").ToString)
            If strItem > "" Then txtPathC3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path4_C").ToString)
            If strItem > "" Then txtPathC4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path5_C").ToString)
            If strItem > "" Then txtPathC5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path6_C").ToString)
            If strItem > "" Then txtPathC6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path7_C").ToString)
            If strItem > "" Then txtPathC7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path8_C").ToString)
            If strItem > "" Then txtPathC8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path9_C").ToString)
            If strItem > "" Then txtPathC9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path10_C").ToString)
            If strItem > "" Then txtPathC10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path11_C").ToString)
            If strItem > "" Then txtPathC11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path12_C").ToString)
            If strItem > "" Then txtPathC12.Text = strItem
            ' PayrollPath fills slot 13. The same column name is read again from
            ' PreferencesJudgments into txtPathJ13.
            strItem = Trim(m_recSelect.Rows(0).Item("PayrollPath").ToString)
            If strItem > "" Then txtPathC13.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_1").ToString)
            ' Perforated and other-paper flags can only check their boxes. A stored False leaves a
            ' box that was checked at an earlier showing still checked, and that box then also
            ' keeps the regular radio for its slot from being chosen below.
            If UCase(strItem) = "TRUE" Then chkPerfC1.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_2").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_3").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_4").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_5").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_6").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_7").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_8").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_9").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_10").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_11").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedC_12").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfC12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_1").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC1.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_2").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_3").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_4").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_5").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_6").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_7").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_8").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_9").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_10").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_11").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperC_12").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherC12.Checked = True
            ' These run only after both the perforated and the other-paper flags are set. The
            ' regular-paper radio is chosen only when neither flag is checked. If both flags are
            ' TRUE, both checkboxes stay checked and no regular radio is set. When the table has
            ' no row, none of these run.
            If chkPerfC1.Checked = False And chkOtherC1.Checked = False Then rdoRegC1.Checked = True
            If chkPerfC2.Checked = False And chkOtherC2.Checked = False Then rdoRegC2.Checked = True
            If chkPerfC3.Checked = False And chkOtherC3.Checked = False Then rdoRegC3.Checked = True
            If chkPerfC4.Checked = False And chkOtherC4.Checked = False Then rdoRegC4.Checked = True
            If chkPerfC5.Checked = False And chkOtherC5.Checked = False Then rdoRegC5.Checked = True
            If chkPerfC6.Checked = False And chkOtherC6.Checked = False Then rdoRegC6.Checked = True
            If chkPerfC7.Checked = False And chkOtherC7.Checked = False Then rdoRegC7.Checked = True
            If chkPerfC8.Checked = False And chkOtherC8.Checked = False Then rdoRegC8.Checked = True
            If chkPerfC9.Checked = False And chkOtherC9.Checked = False Then rdoRegC9.Checked = True
            If chkPerfC10.Checked = False And chkOtherC10.Checked = False Then rdoRegC10.Checked = True
            If chkPerfC11.Checked = False And chkOtherC11.Checked = False Then rdoRegC11.Checked = True
            If chkPerfC12.Checked = False And chkOtherC12.Checked = False Then rdoRegC12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC1").ToString)
            ' Copies are text copies for slots 1 to 12. Empty columns leave the box alone, and no
            ' default copy count is written anywhere in this method.
            If strItem > "" Then txtCopiesC1.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC2").ToString)
            If strItem > "" Then txtCopiesC2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC3").ToString)
            If strItem > "" Then txtCopiesC3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC4").ToString)
            If strItem > "" Then txtCopiesC4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC5").ToString)
            If strItem > "" Then txtCopiesC5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC6").ToString)
            If strItem > "" Then txtCopiesC6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC7").ToString)
            If strItem > "" Then txtCopiesC7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC8").ToString)
            If strItem > "" Then txtCopiesC8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC9").ToString)
            If strItem > "" Then txtCopiesC9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC10").ToString)
            If strItem > "" Then txtCopiesC10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC11").ToString)
            If strItem > "" Then txtCopiesC11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesC12").ToString)
            If strItem > "" Then txtCopiesC12.Text = strItem
        End If
        ' Judgments follow the collections layout: activation flags and names for 2 to 11, days
        ' for 2 to 12, combos, paths, paper flags and copies for 1 to 12, and PayrollPath for slot
        ' 13.
        strSQL = "SELECT PreferencesJudgments.* FROM PreferencesJudgments"
        If RecoveryModule.p_shoDataBase > 1 Then strSQL = strSQL + " WHERE OnlineID = '" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL + ";"
        Select Case RecoveryModule.p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        m_recSelect.Clear()
        ' Each table's row count is checked on its own, so a missing judgments row does not affect
        ' the collection values already shown, and the reverse.
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter2_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter3_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter4_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter5_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter6_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter7_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter8_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter9_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter10_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter11_J").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateJ11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Letter2_J").ToString)
            If strItem > "" Then txtNameJ2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter3_J").ToString)
            If strItem > "" Then txtNameJ3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter4_J").ToString)
            If strItem > "" Then txtNameJ4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter5_J").ToString)
            If strItem > "" Then txtNameJ5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter6_J").ToString)
            If strItem > "" Then txtNameJ6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter7_J").ToString)
            If strItem > "" Then txtNameJ7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter8_J").ToString)
            If strItem > "" Then txtNameJ8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter9_J").ToString)
            If strItem > "" Then txtNameJ9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter10_J").ToString)
            If strItem > "" Then txtNameJ10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter11_J").ToString)
            If strItem > "" Then txtNameJ11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter2J_Days").ToString)
            If strItem > "" Then txtDaysJ2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter3J_Days").ToString)
            If strItem > "" Then txtDaysJ3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter4J_Days").ToString)
            If strItem > "" Then txtDaysJ4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter5J_Days").ToString)
            If strItem > "" Then txtDaysJ5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter6J_Days").ToString)
            If strItem > "" Then txtDaysJ6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter7J_Days").ToString)
            If strItem > "" Then txtDaysJ7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter8J_Days").ToString)
            If strItem > "" Then txtDaysJ8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter9J_Days").ToString)
            If strItem > "" Then txtDaysJ9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter10J_Days").ToString)
            If strItem > "" Then txtDaysJ10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter11J_Days").ToString)
            If strItem > "" Then txtDaysJ11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter12J_Days").ToString)
            If strItem > "" Then txtDaysJ12.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ1").ToString)
            If strItem > "" Then cboJ1.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ2").ToString)
            If strItem > "" Then cboJ2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ3").ToString)
            If strItem > "" Then cboJ3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ4").ToString)
            If strItem > "" Then cboJ4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ5").ToString)
            If strItem > "" Then cboJ5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ6").ToString)
            If strItem > "" Then cboJ6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ7").ToString)
            If strItem > "" Then cboJ7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ8").ToString)
            If strItem > "" Then cboJ8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ9").ToString)
            If strItem > "" Then cboJ9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ10").ToString)
            If strItem > "" Then cboJ10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ11").ToString)
            If strItem > "" Then cboJ11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboJ12").ToString)
            If strItem > "" Then cboJ12.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path1_J").ToString)
            If strItem > "" Then txtPathJ1.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path2_J").ToString)
            If strItem > "" Then txtPathJ2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path3_J").ToString)
            If strItem > "" Then txtPathJ3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path4_J").ToString)
            If strItem > "" Then txtPathJ4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path5_J").ToString)
            If strItem > "" Then txtPathJ5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path6_J").ToString)
            If strItem > "" Then txtPathJ6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path7_J").ToString)
            If strItem > "" Then txtPathJ7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path8_J").ToString)
            If strItem > "" Then txtPathJ8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path9_J").ToString)
            If strItem > "" Then txtPathJ9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path10_J").ToString)
            If strItem > "" Then txtPathJ10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path11_J").ToString)
            If strItem > "" Then txtPathJ11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path12_J").ToString)
            If strItem > "" Then txtPathJ12.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("PayrollPath").ToString)
            ' Clear keeps the PayrollPath column created by the collections fill, so this read
            ' gets the judgments row's value, not the collections one. An empty value leaves
            ' txtPathJ13 for the default at the end.
            If strItem > "" Then txtPathJ13.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_1").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ1.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_2").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_3").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_4").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_5").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_6").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_7").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_8").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_9").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_10").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_11").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedJ_12").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfJ12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_1").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ1.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_2").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_3").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_4").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_5").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_6").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_7").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_8").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_9").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_10").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_11").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_12").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherJ12.Checked = True
            ' The regular-paper rule matches the collections one: a slot with neither flag checked
            ' gets its regular radio. Example: PerforatedJ_3 True with OtherPaperJ_3 False leaves
            ' rdoRegJ3 unchanged.
            If chkPerfJ1.Checked = False And chkOtherJ1.Checked = False Then rdoRegJ1.Checked = True
            If chkPerfJ2.Checked = False And chkOtherJ2.Checked = False Then rdoRegJ2.Checked = True
            If chkPerfJ3.Checked = False And chkOtherJ3.Checked = False Then rdoRegJ3.Checked = True
            If chkPerfJ4.Checked = False And chkOtherJ4.Checked = False Then rdoRegJ4.Checked = True
            If chkPerfJ5.Checked = False And chkOtherJ5.Checked = False Then rdoRegJ5.Checked = True
            If chkPerfJ6.Checked = False And chkOtherJ6.Checked = False Then rdoRegJ6.Checked = True
            If chkPerfJ7.Checked = False And chkOtherJ7.Checked = False Then rdoRegJ7.Checked = True
            If chkPerfJ8.Checked = False And chkOtherJ8.Checked = False Then rdoRegJ8.Checked = True
            If chkPerfJ9.Checked = False And chkOtherJ9.Checked = False Then rdoRegJ9.Checked = True
            If chkPerfJ10.Checked = False And chkOtherJ10.Checked = False Then rdoRegJ10.Checked = True
            If chkPerfJ11.Checked = False And chkOtherJ11.Checked = False Then rdoRegJ11.Checked = True
            If chkPerfJ12.Checked = False And chkOtherJ12.Checked = False Then rdoRegJ12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ1").ToString)
            If strItem > "" Then txtCopiesJ1.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ2").ToString)
            If strItem > "" Then txtCopiesJ2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ3").ToString)
            If strItem > "" Then txtCopiesJ3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ4").ToString)
            If strItem > "" Then txtCopiesJ4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ5").ToString)
            If strItem > "" Then txtCopiesJ5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ6").ToString)
            If strItem > "" Then txtCopiesJ6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ7").ToString)
            If strItem > "" Then txtCopiesJ7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ8").ToString)
            If strItem > "" Then txtCopiesJ8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ9").ToString)
            If strItem > "" Then txtCopiesJ9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ10").ToString)
            If strItem > "" Then txtCopiesJ10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ11").ToString)
            If strItem > "" Then txtCopiesJ11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesJ12").ToString)
            If strItem > "" Then txtCopiesJ12.Text = strItem
        End If
        ' Search names and days run 02 to 15; SkipTrace_Days stands in the first days slot. The
        ' criteria flags that follow run 01 to 15.
        strSQL = "SELECT PreferencesSearches.* FROM PreferencesSearches"
        If RecoveryModule.p_shoDataBase > 1 Then
            strSQL = strSQL + " WHERE OnlineID = '" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
        End If
        strSQL = strSQL + ";"
        Select Case RecoveryModule.p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or
                            m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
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
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                                m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        m_recSelect.Clear()
        ' With no PreferencesSearches row, every search name, day count and criteria box below
        ' keeps the state it had before the method ran.
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            strItem = Trim(m_recSelect.Rows(0).Item("Search02").ToString)
            ' Fourteen search names, Search02 to Search15, fill the matching boxes. An empty name
            ' leaves its box's text as it was.
            If strItem > "" Then txtSearch02.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search03").ToString)
            If strItem > "" Then txtSearch03.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search04").ToString)
            If strItem > "" Then txtSearch04.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search05").ToString)
            If strItem > "" Then txtSearch05.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search06").ToString)
            If strItem > "" Then txtSearch06.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search07").ToString)
            If strItem > "" Then txtSearch07.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search08").ToString)
            If strItem > "" Then txtSearch08.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search09").ToString)
            If strItem > "" Then txtSearch09.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search10").ToString)
            If strItem > "" Then txtSearch10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search11").ToString)
            If strItem > "" Then txtSearch11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search12").ToString)
            If strItem > "" Then txtSearch12.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search13").ToString)
            If strItem > "" Then txtSearch13.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search14").ToString)
            If strItem > "" Then txtSearch14.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search15").ToString)
            If strItem > "" Then txtSearch15.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("SkipTrace_Days").ToString)
            If strItem > "" Then txtSkipTrace_Days.Text = strItem
            ' The days are text copies. Search02_Days to Search15_Days line up with the names
            ' above by their two-digit suffix.
            strItem = Trim(m_recSelect.Rows(0).Item("Search02_Days").ToString)
            If strItem > "" Then txtSearch02_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search03_Days").ToString)
            If strItem > "" Then txtSearch03_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search04_Days").ToString)
            If strItem > "" Then txtSearch04_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search05_Days").ToString)
            If strItem > "" Then txtSearch05_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search06_Days").ToString)
            If strItem > "" Then txtSearch06_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search07_Days").ToString)
            If strItem > "" Then txtSearch07_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search08_Days").ToString)
            If strItem > "" Then txtSearch08_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search09_Days").ToString)
            If strItem > "" Then txtSearch09_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search10_Days").ToString)
            If strItem > "" Then txtSearch10_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search11_Days").ToString)
            If strItem > "" Then txtSearch11_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search12_Days").ToString)
            If strItem > "" Then txtSearch12_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search13_Days").ToString)
            If strItem > "" Then txtSearch13_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search14_Days").ToString)
            If strItem > "" Then txtSearch14_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Search15_Days").ToString)
            If strItem > "" Then txtSearch15_Days.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment01").ToString)
            ' Seven criteria groups follow, each with fifteen flags from 01 to 15: Judgment,
            ' Collection, AddressKnown, PaymentsMade, ActiveExecution, OnWelfare and IsDeadEnd.
            ' Flag nn in each group shares its suffix with Search nn and Search nn_Days, and each
            ' flag is read under the TRUE-only rule.
            If UCase(strItem) = "TRUE" Then chkJudgment01.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment02").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment02.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment03").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment03.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment04").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment04.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment05").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment05.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment06").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment06.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment07").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment07.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment08").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment08.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment09").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment09.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment10").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment11").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment12").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment13").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment13.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment14").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment14.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Judgment15").ToString)
            If UCase(strItem) = "TRUE" Then chkJudgment15.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection01").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection01.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection02").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection02.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection03").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection03.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection04").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection04.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection05").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection05.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection06").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection06.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection07").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection07.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection08").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection08.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection09").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection09.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection10").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection11").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection12").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection13").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection13.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection14").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection14.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Collection15").ToString)
            If UCase(strItem) = "TRUE" Then chkCollection15.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown01").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown01.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown02").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown02.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown03").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown03.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown04").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown04.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown05").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown05.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown06").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown06.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown07").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown07.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown08").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown08.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown09").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown09.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown10").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown11").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown12").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown13").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown13.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown14").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown14.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("AddressKnown15").ToString)
            If UCase(strItem) = "TRUE" Then chkAddressKnown15.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade01").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade01.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade02").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade02.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade03").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade03.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade04").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade04.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade05").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade05.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade06").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade06.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade07").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade07.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade08").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade08.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade09").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade09.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade10").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade11").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade12").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade13").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade13.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade14").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade14.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PaymentsMade15").ToString)
            If UCase(strItem) = "TRUE" Then chkPaymentsMade15.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution01").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution01.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution02").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution02.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution03").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution03.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution04").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution04.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution05").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution05.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution06").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution06.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution07").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution07.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution08").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution08.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution09").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution09.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution10").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution11").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution12").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution13").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution13.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution14").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution14.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActiveExecution15").ToString)
            If UCase(strItem) = "TRUE" Then chkActiveExecution15.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare01").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare01.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare02").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare02.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare03").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare03.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare04").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare04.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare05").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare05.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare06").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare06.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare07").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare07.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare08").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare08.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare09").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare09.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare10").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare11").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare12").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare13").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare13.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare14").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare14.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OnWelfare15").ToString)
            If UCase(strItem) = "TRUE" Then chkOnWelfare15.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd01").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd01.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd02").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd02.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd03").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd03.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd04").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd04.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd05").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd05.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd06").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd06.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd07").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd07.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd08").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd08.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd09").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd09.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd10").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd11").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd12").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd12.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd13").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd13.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd14").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd14.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("IsDeadEnd15").ToString)
            If UCase(strItem) = "TRUE" Then chkIsDeadEnd15.Checked = True
        End If
        ' Solicitation letters use slots 2 to 11 only and have no day counts.
        strSQL = "SELECT PreferencesSolicitations.* FROM PreferencesSolicitations"
        If RecoveryModule.p_shoDataBase > 1 Then strSQL = strSQL + " WHERE OnlineID = '" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL + ";"
        Select Case RecoveryModule.p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        m_recSelect.Clear()
        ' Every solicitation field covers slots 2 to 11. No cboS1, cboS12 or slot-13 path is read,
        ' and the defaults at the end of the method do not cover solicitations, so an empty
        ' Path2_S to Path11_S stays empty.
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter2_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter3_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter4_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter5_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter6_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter7_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter8_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter9_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter10_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("ActivateLetter11_S").ToString)
            If UCase(strItem) = "TRUE" Then chkActivateS11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("Letter2_S").ToString)
            If strItem > "" Then txtNameS2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter3_S").ToString)
            If strItem > "" Then txtNameS3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter4_S").ToString)
            If strItem > "" Then txtNameS4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter5_S").ToString)
            If strItem > "" Then txtNameS5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter6_S").ToString)
            If strItem > "" Then txtNameS6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter7_S").ToString)
            If strItem > "" Then txtNameS7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter8_S").ToString)
            If strItem > "" Then txtNameS8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter9_S").ToString)
            If strItem > "" Then txtNameS9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter10_S").ToString)
            If strItem > "" Then txtNameS10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Letter11_S").ToString)
            If strItem > "" Then txtNameS11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS2").ToString)
            If strItem > "" Then cboS2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS3").ToString)
            If strItem > "" Then cboS3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS4").ToString)
            If strItem > "" Then cboS4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS5").ToString)
            If strItem > "" Then cboS5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS6").ToString)
            If strItem > "" Then cboS6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS7").ToString)
            If strItem > "" Then cboS7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS8").ToString)
            If strItem > "" Then cboS8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS9").ToString)
            If strItem > "" Then cboS9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS10").ToString)
            If strItem > "" Then cboS10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("cboS11").ToString)
            If strItem > "" Then cboS11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path2_S").ToString)
            If strItem > "" Then txtPathS2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path3_S").ToString)
            If strItem > "" Then txtPathS3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path4_S").ToString)
            If strItem > "" Then txtPathS4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path5_S").ToString)
            If strItem > "" Then txtPathS5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path6_S").ToString)
            If strItem > "" Then txtPathS6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path7_S").ToString)
            If strItem > "" Then txtPathS7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path8_S").ToString)
            If strItem > "" Then txtPathS8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path9_S").ToString)
            If strItem > "" Then txtPathS9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path10_S").ToString)
            If strItem > "" Then txtPathS10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("Path11_S").ToString)
            If strItem > "" Then txtPathS11.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_2").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_3").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_4").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_5").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_6").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_7").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_8").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_9").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_10").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("PerforatedS_11").ToString)
            If UCase(strItem) = "TRUE" Then chkPerfS11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_2").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS2.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_3").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS3.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_4").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS4.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_5").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS5.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_6").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS6.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_7").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS7.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_8").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS8.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_9").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS9.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_10").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS10.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("OtherPaperS_11").ToString)
            If UCase(strItem) = "TRUE" Then chkOtherS11.Checked = True
            ' The regular-paper rule is the same as for the other letter kinds, applied to slots 2
            ' to 11 only.
            If chkPerfS2.Checked = False And chkOtherS2.Checked = False Then rdoRegS2.Checked = True
            If chkPerfS3.Checked = False And chkOtherS3.Checked = False Then rdoRegS3.Checked = True
            If chkPerfS4.Checked = False And chkOtherS4.Checked = False Then rdoRegS4.Checked = True
            If chkPerfS5.Checked = False And chkOtherS5.Checked = False Then rdoRegS5.Checked = True
            If chkPerfS6.Checked = False And chkOtherS6.Checked = False Then rdoRegS6.Checked = True
            If chkPerfS7.Checked = False And chkOtherS7.Checked = False Then rdoRegS7.Checked = True
            If chkPerfS8.Checked = False And chkOtherS8.Checked = False Then rdoRegS8.Checked = True
            If chkPerfS9.Checked = False And chkOtherS9.Checked = False Then rdoRegS9.Checked = True
            If chkPerfS10.Checked = False And chkOtherS10.Checked = False Then rdoRegS10.Checked = True
            If chkPerfS11.Checked = False And chkOtherS11.Checked = False Then rdoRegS11.Checked = True
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS2").ToString)
            If strItem > "" Then txtCopiesS2.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS3").ToString)
            If strItem > "" Then txtCopiesS3.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS4").ToString)
            If strItem > "" Then txtCopiesS4.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS5").ToString)
            If strItem > "" Then txtCopiesS5.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS6").ToString)
            If strItem > "" Then txtCopiesS6.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS7").ToString)
            If strItem > "" Then txtCopiesS7.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS8").ToString)
            If strItem > "" Then txtCopiesS8.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS9").ToString)
            If strItem > "" Then txtCopiesS9.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS10").ToString)
            If strItem > "" Then txtCopiesS10.Text = strItem
            strItem = Trim(m_recSelect.Rows(0).Item("CopiesS11").ToString)
            If strItem > "" Then txtCopiesS11.Text = strItem
        End If
        strSQL = "SELECT DefinedLabels.* FROM DefinedLabels"
        If RecoveryModule.p_shoDataBase > 1 Then strSQL = strSQL + " WHERE OnlineID = '" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL + ";"
        Select Case RecoveryModule.p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        m_recSelect.Clear()
        ' DefinedLabels is the only table where an empty result leads to a write. The Else branch
        ' below inserts a row instead of leaving the controls alone.
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            ' Unlike the other blocks, the labels are assigned without an emptiness test. Here an
            ' empty or null column clears the text box instead of leaving its earlier text.
            txtUserDefined1.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL1").ToString)
            txtUserDefined2.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL2").ToString)
            txtUserDefined3.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL3").ToString)
            txtUserDefined4.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL4").ToString)
            txtUserDefined5.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL5").ToString)
            txtUserDefined6.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL6").ToString)
            txtUserDefined7.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL7").ToString)
            txtUserDefined8.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL8").ToString)
            txtUserDefined9.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL9").ToString)
            txtUserDefined10.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL10").ToString)
            txtUserDefined11.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL11").ToString)
            txtUserDefined12.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL12").ToString)
            txtUserDefined13.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL13").ToString)
            txtUserDefined14.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL14").ToString)
            txtUserDefined15.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL15").ToString)
            txtUserDefined16.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL16").ToString)
            txtUserDefined17.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL17").ToString)
            txtUserDefined18.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL18").ToString)
            txtUserDefined19.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL19").ToString)
            txtUserDefined20.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL20").ToString)
            txtUserDefined21.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL21").ToString)
            txtUserDefined22.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL22").ToString)
            txtUserDefined23.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL23").ToString)
            txtUserDefined24.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL24").ToString)
            txtUserDefined25.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL25").ToString)
            txtUserDefined26.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL26").ToString)
            txtUserDefined27.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL27").ToString)
            txtUserDefined28.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL28").ToString)
            txtUserDefined29.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL29").ToString)
            txtUserDefined30.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedDL30").ToString)
            ' Besides the thirty DL labels, ten D labels and eight G labels are loaded in the same
            ' unconditional way, forty-eight boxes in all.
            txtUserDefinedD1.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD1").ToString)
            txtUserDefinedD2.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD2").ToString)
            txtUserDefinedD3.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD3").ToString)
            txtUserDefinedD4.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD4").ToString)
            txtUserDefinedD5.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD5").ToString)
            txtUserDefinedD6.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD6").ToString)
            txtUserDefinedD7.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD7").ToString)
            txtUserDefinedD8.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD8").ToString)
            txtUserDefinedD9.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD9").ToString)
            txtUserDefinedD10.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedD10").ToString)
            txtUserDefinedG1.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG1").ToString)
            txtUserDefinedG2.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG2").ToString)
            txtUserDefinedG3.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG3").ToString)
            txtUserDefinedG4.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG4").ToString)
            txtUserDefinedG5.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG5").ToString)
            txtUserDefinedG6.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG6").ToString)
            txtUserDefinedG7.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG7").ToString)
            txtUserDefinedG8.Text = Trim(m_recSelect.Rows(0).Item("UserDefinedG8").ToString)
        Else
            ' No DefinedLabels row exists for this OnlineID, so an empty one keyed by it is
            ' inserted. For database 1 the query above is unfiltered, so this happens only when
            ' the whole table is empty. Single quotes are doubled the same way as in the SELECTs.
            strSQL = "INSERT INTO DefinedLabels (OnlineID) VALUES ('"
            ' The inserted row carries only OnlineID; the statement sets no other column. The
            ' label controls are not cleared on this path, so they keep whatever text they had.
            strSQL = strSQL & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "');"
            ' The statement reaches DatabaseWrite through the m_strWrite field, not as an
            ' argument, so m_strWrite must be set just before each call. It is overwritten again
            ' before the sync insert.
            m_strWrite = strSQL
            ' m_shoReturn is zeroed before the write, so the sync insert below runs only when it
            ' comes back above 0 after DatabaseWrite. The second DatabaseWrite does not reset it.
            m_shoReturn = 0
            DatabaseWrite()
            ' A sync row in RPSyncSingle is queued only for online installs or databases 2–5, and
            ' only after the label insert reported success. This is the same condition that
            ' enables the remote controls further down.
            If RecoveryModule.p_shoHasOnline = 1 Or RecoveryModule.p_shoDataBase > 1 Then
                If m_shoReturn > 0 Then
                    ' The sync row holds only the OnlineID, built with the same quote doubling.
                    ' Example: an ID with no quotes is copied unchanged between the two quotes of
                    ' the literal.
                    strSQL = "INSERT INTO RPSyncSingle (OnlineID"
                    strSQL = strSQL + ") VALUES ("
                    strSQL = strSQL & "'" & Replace(RecoveryModule.p_strOnlineID(RecoveryModule.p_shoDataBase), "'", "''") & "'"
                    strSQL = strSQL + ");"
                    m_strWrite = strSQL
                    DatabaseWrite()
                End If
            End If
        End If
        ' The flag is raised after all table data is in the controls but before the state list,
        ' name, user and report lists are populated.
        m_shoFirstThrough = 1
        ' PopulateStateAPRHistory runs with m_shoFirstThrough already 1, before cboStateName is
        ' cleared and refilled from the state boxes.
        PopulateStateAPRHistory()
        ' The list is cleared before it is rebuilt, so repeated showings do not add duplicates.
        ' Empty state boxes are skipped.
        cboStateName.Items.Clear()
        ' Example: state boxes holding "NY", "", "TX" and "" produce a two-item list, NY then TX,
        ' in box order. The test is against "" only, so a box whose earlier text was just spaces
        ' is still added, since only values from the table were trimmed.
        If txtState1.Text > "" Then cboStateName.Items.Add(txtState1.Text)
        If txtState2.Text > "" Then cboStateName.Items.Add(txtState2.Text)
        If txtState3.Text > "" Then cboStateName.Items.Add(txtState3.Text)
        If txtState4.Text > "" Then cboStateName.Items.Add(txtState4.Text)
        ' Each current and starting state value begins equal. This records what the four states
        ' were when the form loaded.
        m_strState1 = txtState1.Text
        m_strStateStart1 = txtState1.Text
        m_strState2 = txtState2.Text
        m_strStateStart2 = txtState2.Text
        m_strState3 = txtState3.Text
        m_strStateStart3 = txtState3.Text
        m_strState4 = txtState4.Text
        m_strStateStart4 = txtState4.Text
        ' These four lists are built after the flag is raised, so any code they reach that tests
        ' m_shoFirstThrough sees 1.
        PopulateNameList()
        PopulateUsersList()
        PopulateMrptList()
        PopulateStatusList()
        ' txtCompanyId is always written, even when the online ID is empty, and it is set before
        ' PopulateOnlineBox runs.
        txtCompanyId.Text = RecoveryModule.p_strOnlineID(p_shoDataBase)
        PopulateOnlineBox()
        ' With an online install the option is locked on. Otherwise a warning about remote use is
        ' shown.
        If RecoveryModule.p_shoHasOnline = 1 Then
            ' Disabled and checked, the box cannot be changed by the user. In the Else branch
            ' chkHasOnline is neither enabled nor checked here, so it keeps its prior state.
            chkHasOnline.Enabled = False
            chkHasOnline.Checked = True
        Else
            ' The warning is only made visible, never hidden, so on online installs it keeps
            ' whatever visibility it had before.
            lblRemoteWarning.Visible = True
        End If
        ' The cursor is reset after every read and the optional DefinedLabels insert, but before
        ' any button is switched back on.
        Cursor.Current = Cursors.Default
        ' SetCommandColors runs while every button disabled at the start is still disabled. Close,
        ' save, the remote group and the main group are all enabled after it.
        SetCommandColors()
        ' Close and save are enabled on every path that reaches this point, whatever the database,
        ' internet or registration state.
        cmdCloseIndy.Enabled = True
        cmdSave.Enabled = True
        ' Remote and creditor-sync controls open only for online installs or databases 2–5.
        If RecoveryModule.p_shoHasOnline = 1 Or RecoveryModule.p_shoDataBase > 1 Then
            cmdEnter.Enabled = True
            ' lstRemote and txtNewID are not disabled anywhere in this method, so on other
            ' installs they keep their state from before the showing.
            lstRemote.Enabled = True
            txtNewID.Enabled = True
            cmdCreditorsWith.Enabled = True
            cmdCreditorsWithOut.Enabled = True
        End If
        ' Built-in report defaults apply only when a path is still empty after the load. This
        ' covers a missing row, an empty column, or the table not being read. Slots 13 are filled
        ' only here: no saved cboC13 or cboJ13 value is read, and the payroll path comes from the
        ' PayrollPath column.
        If txtPathC1.Text = "" Then
            ' The default paths are absolute paths on drive C, written without checking that the
            ' file exists. The combo is set together with the path, so a stored cboC1 text is
            ' replaced whenever Path1_C was empty. Example: a stored cboC1 of "Demand - Style 2"
            ' with an empty Path1_C ends as "Demand - Style 1".
            txtPathC1.Text = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandC1.rpt"
            cboC1.Text = "Demand - Style 1"
        End If
        If txtPathC12.Text = "" Then
            txtPathC12.Text = "C:\RecoveryPro\Letters\Scheduled Letters\SrptStatementC1.rpt"
            cboC12.Text = "Payment Statement - Style 1"
        End If
        If txtPathC13.Text = "" Then
            ' Slot 13 of collections and of judgments default to the same payroll report file and
            ' the same combo text. cboC13 and cboJ13 are written only in these two blocks.
            txtPathC13.Text = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeduction2.rpt"
            cboC13.Text = "Payroll Deduction - Style 2"
        End If
        If txtPathJ1.Text = "" Then
            ' The judgment defaults mirror the collection ones, using J-suffixed report files for
            ' slots 1 and 12.
            txtPathJ1.Text = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJ1.rpt"
            cboJ1.Text = "Demand - Style 1"
        End If
        If txtPathJ12.Text = "" Then
            txtPathJ12.Text = "C:\RecoveryPro\Letters\Scheduled Letters\SrptStatementJ1.rpt"
            cboJ12.Text = "Payment Statement - Style 1"
        End If
        If txtPathJ13.Text = "" Then
            txtPathJ13.Text = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeduction2.rpt"
            cboJ13.Text = "Payroll Deduction - Style 2"
        End If
        ' Statement report combos that are still empty default to style 1.
        If cboPayAsYouGo.Text = "" Then cboPayAsYouGo.Text = "Statement - Style 1"
        If cboJCMonthlyStatement.Text = "" Then cboJCMonthlyStatement.Text = "Statement - Style 1"
        If cboJCStatementofAccount.Text = "" Then cboJCStatementofAccount.Text = "Statement - Style 1"
        If cboJCStatusReport.Text = "" Then cboJCStatusReport.Text = "Statement - Style 1"
        If cboJCPayments.Text = "" Then cboJCPayments.Text = "Statement - Style 1"
        If cboJDStatementofAccount.Text = "" Then cboJDStatementofAccount.Text = "Statement - Style 1"
        If cboGarnisheeMonthly.Text = "" Then cboGarnisheeMonthly.Text = "Statement - Style 1"
        If cboJDMonthly.Text = "" Then cboJDMonthly.Text = "Statement - Style 1"
        ' The add-on flags always read slot 1, whatever database is selected. They can only check
        ' these boxes, never uncheck them.
        If RecoveryModule.p_shoHasLoanMod(1) = 1 Then chkActivateLoanMod.Checked = True
        If RecoveryModule.p_shoHasPICases(1) = 1 Then chkActivatePI.Checked = True
        ' chkActivateProcess may already have been enabled at the top. This line only sets its
        ' check state, and only ever to checked.
        If RecoveryModule.p_shoHasProcessServe(1) = 1 Then chkActivateProcess.Checked = True
        ' These buttons come back on every path, unlike the remote group above, which depends on
        ' online status or database.
        cmdDeleteAccounts.Enabled = True
        cmdDeleteDebtors.Enabled = True
        cmdDeleteCreditors.Enabled = True
        cmdCancel.Enabled = True
        cmdSetRate.Enabled = True
        cmdDeleteRate.Enabled = True
        cmdPathMain.Enabled = True
        cmdPathBK.Enabled = True
        cmdNew.Enabled = True
        ' lstUsers is never disabled in this method. It is enabled here together with cmdNewUser.
        lstUsers.Enabled = True
        cmdNewUser.Enabled = True
        ' These four stay disabled after loading, regardless of what was read.
        cmdLetterSave.Enabled = False
        cmdAdd.Enabled = False
        cmdDelete.Enabled = False
        cmdNamePath.Enabled = False
        ' m_shoAccessChanged is reset after all load-time changes to the controls, so it starts at
        ' 0 for this showing.
        m_shoAccessChanged = 0
        ' The timers start only after the form is fully loaded.
        TimerUser.Enabled = True
        TimerSync.Enabled = True
        ' Connections are closed at the end. Each later query reopens its connection because it
        ' checks for Closed before use.
        CloseConnections()
    End Sub
End Class
