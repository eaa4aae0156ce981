Partial Public Class frmRPPreferences
    Inherits Form

    ''' <summary>
    ''' Copies every preference on the form into member fields and globals, then writes them out in
    ''' a fixed order: CompanyInfo, PreferencesOther, the Save* calls, Path on m_command3, the
    ''' changed password on m_command2 and possibly DB1, ProgramSettings on m_command2, the
    ''' assignment labels, RPSyncSingle, and finally RPSUsers on m_command4. Each step runs only
    ''' after the steps before it have finished. If a password write fails three times, or a
    ''' required company field is blank in the online block, SaveAll exits at that point. The writes
    ''' already made stay in place and the later ones never run.
    ''' </summary>
    Private Sub SaveAll()
        Dim strPathMain As String = ""
        Dim strPathBK As String = ""
        Dim strUsersPath1 As String = ""
        Dim i As Short
        Dim j As Short
        Dim strSQL As String
        Dim strValue As String = ""
        Dim strInitialDirectoryMain As String = ""
        Dim strInitialDirectoryBK As String = ""
        Dim strInitialDirectoryUsers As String = ""

        Cursor.Current = Cursors.WaitCursor

        'default header color
        If cmdDefault1.Text = "Selected" Then m_strDefaultColor = "1"
        ' These checks run in order and later ones overwrite earlier ones, so if several buttons
        ' read "Selected", the highest number wins. If none does, m_strDefaultColor keeps whatever
        ' it held before this call.
        If cmdDefault2.Text = "Selected" Then m_strDefaultColor = "2"
        If cmdDefault3.Text = "Selected" Then m_strDefaultColor = "3"
        If cmdDefault4.Text = "Selected" Then m_strDefaultColor = "4"
        If cmdDefault5.Text = "Selected" Then m_strDefaultColor = "5"
        If cmdDefault6.Text = "Selected" Then m_strDefaultColor = "6"
        If cmdDefault7.Text = "Selected" Then m_strDefaultColor = "7"
        ' The fallback "4" applies only when no button was selected and the member was still empty
        ' on entry.
        If m_strDefaultColor = "" Then m_strDefaultColor = "4"
        ' The move color follows the same rule: the highest selected button wins, and an empty
        ' value falls back to "4".
        If cmdColor1.Text = "Selected" Then m_strColor = "1"
        If cmdColor2.Text = "Selected" Then m_strColor = "2"
        If cmdColor3.Text = "Selected" Then m_strColor = "3"
        If cmdColor4.Text = "Selected" Then m_strColor = "4"
        If cmdColor5.Text = "Selected" Then m_strColor = "5"
        If cmdColor6.Text = "Selected" Then m_strColor = "6"
        If cmdColor7.Text = "Selected" Then m_strColor = "7"
        If m_strColor = "" Then m_strColor = "4"

        ' Font color uses the same scheme, but its fallback is "5" rather than "4".
        If cmdFont1.Text = "Selected" Then m_strFontColor = "1"
        If cmdFont2.Text = "Selected" Then m_strFontColor = "2"
        If cmdFont3.Text = "Selected" Then m_strFontColor = "3"
        If cmdFont4.Text = "Selected" Then m_strFontColor = "4"
        If cmdFont5.Text = "Selected" Then m_strFontColor = "5"
        If cmdFont6.Text = "Selected" Then m_strFontColor = "6"
        If cmdFont7.Text = "Selected" Then m_strFontColor = "7"
        If m_strFontColor = "" Then m_strFontColor = "5"

        ' The m_strCompany_ members are filled from the trimmed text boxes before
        ' MainHeaderToCompany, CheckCompany and the CompanyInfo UPDATE read them.
        m_strCompany_Name = Trim(txtCompanyName.Text)
        m_strCompany_Contact = Trim(txtCompanyContact.Text)
        m_strCompany_Address1 = Trim(txtCompanyAddress1.Text)
        m_strCompany_Address2 = Trim(txtCompanyAddress2.Text)
        m_strCompany_Phone1 = Trim(txtCompanyPhone1.Text)
        m_strCompany_Phone2 = Trim(txtCompanyPhone2.Text)
        m_strCompany_Fax = Trim(txtCompanyFax.Text)
        m_strCompany_WebSite = Trim(txtCompanyWebSite.Text)
        m_strCompany_Email = Trim(txtCompanyEmail.Text)

        m_strAgreeCompany = Trim(txtAgreeCompany.Text)
        m_strAgreeState = Trim(txtAgreeState.Text)
        m_strAgreeType = Trim(txtAgreeType.Text)
        m_strAgreeDays = Trim(txtAgreeDays.Text)
        m_strAffiliation = Trim(txtAffiliation.Text)

        m_strComputerName = Trim(txtComputerName.Text)
        MainHeaderToCompany()
        CheckCompany()
        strSQL = "UPDATE CompanyInfo SET"
        strSQL = strSQL & " Company_Name = '" & m_strCompany_Name & "'"
        strSQL = strSQL & ", Company_Contact = '" & m_strCompany_Contact & "'"
        strSQL = strSQL & ", Company_Address1 = '" & m_strCompany_Address1 & "'"
        strSQL = strSQL & ", Company_Address2 = '" & m_strCompany_Address2 & "'"
        strSQL = strSQL & ", Company_Phone1 = '" & m_strCompany_Phone1 & "'"
        strSQL = strSQL & ", Company_Phone2 = '" & m_strCompany_Phone2 & "'"
        strSQL = strSQL & ", Company_Fax = '" & m_strCompany_Fax & "'"
        strSQL = strSQL & ", Company_WebSite = '" & m_strCompany_WebSite & "'"
        strSQL = strSQL & ", AgreeCompany = '" & m_strAgreeCompany & "'"
        strSQL = strSQL & ", AgreeState = '" & m_strAgreeState & "'"
        strSQL = strSQL & ", AgreeStateUpperCase = '" & UCase(m_strAgreeState) & "'"
        strSQL = strSQL & ", AgreeType = '" & m_strAgreeType & "'"
        strSQL = strSQL & ", AgreeDays = '" & m_strAgreeDays & "'"
        strSQL = strSQL & ", EnvelopeReturnName = '" & m_strEnvelopeReturnName & "'"
        strSQL = strSQL & ", Affiliation = '" & m_strAffiliation & "'"
        strSQL = strSQL & ", ComputerName = '" & m_strComputerName & "'"
        strSQL = strSQL & ", Company_Email = '" & m_strCompany_Email & "'"
        strSQL = strSQL & ", CoNameLH = '" & m_strCoNameLH & "'"
        strSQL = strSQL & ", ContactLH = '" & m_strContactLH & "'"
        strSQL = strSQL & ", Address1LH = '" & m_strAddress1LH & "'"
        strSQL = strSQL & ", Address2LH = '" & m_strAddress2LH & "'"
        strSQL = strSQL & ", PhoneLH = '" & m_strPhoneLH & "'"
        strSQL = strSQL & ", WebsiteLH = '" & m_strWebsiteLH & "'"
        strSQL = strSQL & ", DefaultHeader = '" & m_strDefaultHeader & "'"
        strSQL = strSQL & ", DefaultPool = '" & m_strDefaultPool & "'"
        ' With p_shoDataBase 1, the statement runs first on m_commandW with no WHERE clause, so it
        ' updates every CompanyInfo row on that connection. It is then sent again through
        ' DatabaseWrite.
        If p_shoDataBase = 1 Then
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
            m_commandW.CommandText = strSQL & ";"
            m_commandW.ExecuteNonQuery()
        End If
        ' The WHERE clause is added only after the m_commandW write, and only for p_shoDataBase
        ' above 1. It limits the DatabaseWrite update to the row whose OnlineID is the current
        ' database's ID.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = " & "'" & p_strOnlineID(p_shoDataBase) & "'"
        End If
        ' DatabaseWrite takes no arguments, and each call here is preceded by setting m_strWrite,
        ' which carries the statement to it.
        m_strWrite = strSQL & ";"
        DatabaseWrite()

        ' This maps the display text of the list combo to a stored key. strValue starts as "", so
        ' text that matches none of these fourteen entries saves an empty DefaultList.
        If cboListDefault.Text = "Pending BKs" Then strValue = "pendingbk"
        If cboListDefault.Text = "Pending Judgments" Then strValue = "pendingjudgment"
        If cboListDefault.Text = "Purged" Then strValue = "purged"
        If cboListDefault.Text = "Assigned" Then strValue = "assigned"
        If cboListDefault.Text = "Satisfied" Then strValue = "satisfied"
        If cboListDefault.Text = "Closed" Then strValue = "closed"
        If cboListDefault.Text = "Contracts Out" Then strValue = "contractsout"
        If cboListDefault.Text = "Judgments" Then strValue = "judgment"
        If cboListDefault.Text = "Solicitations" Then strValue = "solicitation"
        If cboListDefault.Text = "Collections" Then strValue = "collection"
        If cboListDefault.Text = "User Defined 1" Then strValue = "userdefined1"
        If cboListDefault.Text = "User Defined 2" Then strValue = "userdefined2"
        If cboListDefault.Text = "User Defined 3" Then strValue = "userdefined3"
        If cboListDefault.Text = "Active Debtors / Creditors" Then strValue = "main"
        p_strLastList = strValue

        'FTP
        strValue = Trim(txtFTPServer.Text)
        ' When the value contains a quote, each character is copied one at a time with Mid
        ' (1-based), and an extra quote is added before every quote. For example, "O'Brien"
        ' becomes "O''Brien", the same result as Replace(value, "'", "''") used elsewhere. A value
        ' without quotes is copied as it is.
        Dim strValueFTPServer As String = strValue
        If InStr(strValue, "'") > 0 Then
            Dim strA1 As String = ""
            Dim strPath As String
            For i = 1 To Len(strValue)
                strPath = Mid(strValue, i, 1)
                If strPath = "'" Then strA1 = strA1 & "'"
                strA1 = strA1 & strPath
            Next
            strValueFTPServer = strA1
        End If

        ' The FTP username is quote-doubled the same way.
        strValue = Trim(txtFTPUsername.Text)
        Dim strValueFTPUsername As String = strValue
        If InStr(strValue, "'") > 0 Then
            Dim strA1 As String = ""
            Dim strPath As String
            For i = 1 To Len(strValue)
                strPath = Mid(strValue, i, 1)
                If strPath = "'" Then strA1 = strA1 & "'"
                strA1 = strA1 & strPath
            Next
            strValueFTPUsername = strA1
        End If

        ' The FTP password is quote-doubled the same way, and the result goes into FTPPassword.
        strValue = Trim(txtFTPPassword.Text)
        Dim strValueFTPPassword As String = strValue
        If InStr(strValue, "'") > 0 Then
            Dim strA1 As String = ""
            Dim strPath As String
            For i = 1 To Len(strValue)
                strPath = Mid(strValue, i, 1)
                If strPath = "'" Then strA1 = strA1 & "'"
                strA1 = strA1 & strPath
            Next
            strValueFTPPassword = strA1
        End If

        'User Defined
        strValue = Trim(txtUserDefinedName1.Text)
        ' The three user-defined names get the same quote doubling. The doubled names are also
        ' what the type codes below test for blankness.
        Dim strValueUserDefinedName1 As String = strValue
        If InStr(strValue, "'") > 0 Then
            Dim strA1 As String = ""
            Dim strPath As String
            For i = 1 To Len(strValue)
                strPath = Mid(strValue, i, 1)
                If strPath = "'" Then strA1 = strA1 & "'"
                strA1 = strA1 & strPath
            Next
            strValueUserDefinedName1 = strA1
        End If

        strValue = Trim(txtUserDefinedName2.Text)
        Dim strValueUserDefinedName2 As String = strValue
        If InStr(strValue, "'") > 0 Then
            Dim strA1 As String = ""
            Dim strPath As String
            For i = 1 To Len(strValue)
                strPath = Mid(strValue, i, 1)
                If strPath = "'" Then strA1 = strA1 & "'"
                strA1 = strA1 & strPath
            Next
            strValueUserDefinedName2 = strA1
        End If

        strValue = Trim(txtUserDefinedName3.Text)
        Dim strValueUserDefinedName3 As String = strValue
        If InStr(strValue, "'") > 0 Then
            Dim strA1 As String = ""
            Dim strPath As String
            For i = 1 To Len(strValue)
                strPath = Mid(strValue, i, 1)
                If strPath = "'" Then strA1 = strA1 & "'"
                strA1 = strA1 & strPath
            Next
            strValueUserDefinedName3 = strA1
        End If
        ' The type code defaults to "0", becomes "1" when rdoUDC is checked and "3" when rdoUDS is
        ' checked. The S check comes later, so it wins if both are checked. A blank name overrides
        ' both and saves "" as the type.
        Dim strUD1 As String = "0"
        If rdoUDC1.Checked = True Then strUD1 = "1"
        If rdoUDS1.Checked = True Then strUD1 = "3"
        If strValueUserDefinedName1 = "" Then strUD1 = ""
        Dim strUD2 As String = "0"
        If rdoUDC2.Checked = True Then strUD2 = "1"
        If rdoUDS2.Checked = True Then strUD2 = "3"
        If strValueUserDefinedName2 = "" Then strUD2 = ""
        Dim strUD3 As String = "0"
        If rdoUDC3.Checked = True Then strUD3 = "1"
        If rdoUDS3.Checked = True Then strUD3 = "3"
        If strValueUserDefinedName3 = "" Then strUD3 = ""

        ' Empty statement combos are set on the form itself to "Statement - Style 1" before the
        ' UPDATE. The saved cbo columns are therefore never empty, and the form shows the default
        ' afterwards.
        If cboPayAsYouGo.Text = "" Then cboPayAsYouGo.Text = "Statement - Style 1"
        If cboJCMonthlyStatement.Text = "" Then cboJCMonthlyStatement.Text = "Statement - Style 1"
        If cboJCStatementofAccount.Text = "" Then cboJCStatementofAccount.Text = "Statement - Style 1"
        If cboJCStatusReport.Text = "" Then cboJCStatusReport.Text = "Statement - Style 1"
        If cboJCPayments.Text = "" Then cboJCPayments.Text = "Statement - Style 1"
        If cboJDStatementofAccount.Text = "" Then cboJDStatementofAccount.Text = "Statement - Style 1"
        If cboGarnisheeMonthly.Text = "" Then cboGarnisheeMonthly.Text = "Statement - Style 1"
        If cboJDMonthly.Text = "" Then cboJDMonthly.Text = "Statement - Style 1"

        ' Each free-text value is trimmed and has its quotes doubled inline with Replace. The
        ' report columns take their values from the lbl labels, while the matching cbo columns
        ' store the combo text untrimmed.
        strSQL = "UPDATE PreferencesOther SET"
        strSQL = strSQL & " State1 = '" & Replace(Trim(txtState1.Text), "'", "''") & "'"
        strSQL = strSQL & ", State2 = '" & Replace(Trim(txtState2.Text), "'", "''") & "'"
        strSQL = strSQL & ", State3 = '" & Replace(Trim(txtState3.Text), "'", "''") & "'"
        strSQL = strSQL & ", State4 = '" & Replace(Trim(txtState4.Text), "'", "''") & "'"
        strSQL = strSQL & ", County_Prefix = '" & Replace(Trim(txtPrefix.Text), "'", "''") & "'"
        strSQL = strSQL & ", County_Postfix = '" & Replace(Trim(txtPostfix.Text), "'", "''") & "'"
        strSQL = strSQL & ", County = '" & Replace(Trim(txtCounty.Text), "'", "''") & "'"
        strSQL = strSQL & ", Court = '" & Replace(Trim(txtCourt.Text), "'", "''") & "'"
        strSQL = strSQL & ", State = '" & Replace(Trim(txtState.Text), "'", "''") & "'"
        strSQL = strSQL & ", MyJudgmentFee = '" & Replace(Trim(txtMyFee_J.Text), "'", "''") & "'"
        strSQL = strSQL & ", MyCollectionFee = '" & Replace(Trim(txtMyFee_C.Text), "'", "''") & "'"
        strSQL = strSQL & ", JCJudgmentFee = '" & Replace(Trim(txtCreditorsPercent_J.Text), "'", "''") & "'"
        strSQL = strSQL & ", JCCollectionFee = '" & Replace(Trim(txtCreditorsPercent_C.Text), "'", "''") & "'"
        strSQL = strSQL & ", JudgmentSOL = '" & Replace(Trim(txtSOL_J.Text), "'", "''") & "'"
        strSQL = strSQL & ", CollectionSOL = '" & Replace(Trim(txtSOL_C.Text), "'", "''") & "'"
        strSQL = strSQL & ", ColCaseNumberPrefix = '" & Replace(Trim(txtColCaseNumberPrefix.Text), "'", "''") & "'"
        strSQL = strSQL & ", DefaultColor = '" & m_strDefaultColor & "'"
        strSQL = strSQL & ", MoveColor = '" & m_strColor & "'"
        strSQL = strSQL & ", FontColor = '" & m_strFontColor & "'"
        strSQL = strSQL & ", AccountClosed = '" & Replace(Trim(txtAccountClosed.Text), "'", "''") & "'"
        strSQL = strSQL & ", AccountPurged = '" & Replace(Trim(txtAccountPurged.Text), "'", "''") & "'"
        strSQL = strSQL & ", JDPurged = '" & Replace(Trim(txtJDPurged.Text), "'", "''") & "'"
        strSQL = strSQL & ", VerifyDays = '" & Replace(Trim(txtVerifyDays.Text), "'", "''") & "'"
        ' The Boolean is concatenated without quotes, so VB's string conversion puts a bare True
        ' or False into the SQL.
        strSQL = strSQL & ", DontVerify = " & chkDontVerify.Checked
        strSQL = strSQL & ", ExpiringAgreement = '" & Replace(Trim(txtExpiringAgreement.Text), "'", "''") & "'"
        strSQL = strSQL & ", ExpiringSOL = '" & Replace(Trim(txtExpiringSOL.Text), "'", "''") & "'"
        strSQL = strSQL & ", PayAsYouGo = '" & Replace(Trim(lblPayAsYouGo.Text), "'", "''") & "'"
        strSQL = strSQL & ", JCMonthlyStatement = '" & Replace(Trim(lblJCMonthlyStatement.Text), "'", "''") & "'"
        strSQL = strSQL & ", JCStatementOfAccount = '" & Replace(Trim(lblJCStatementofAccount.Text), "'", "''") & "'"
        strSQL = strSQL & ", JCStatusReport = '" & Replace(Trim(lblJCStatusReport.Text), "'", "''") & "'"
        strSQL = strSQL & ", JCPayments = '" & Replace(Trim(lblJCPayments.Text), "'", "''") & "'"
        strSQL = strSQL & ", JDStatementOfAccount = '" & Replace(Trim(lblJDStatementofAccount.Text), "'", "''") & "'"
        strSQL = strSQL & ", GarnisheeMonthly = '" & Replace(Trim(lblGarnisheeMonthly.Text), "'", "''") & "'"
        strSQL = strSQL & ", JDMonthly = '" & Replace(Trim(lblJDMonthly.Text), "'", "''") & "'"
        strSQL = strSQL & ", cboPayAsYouGo = '" & Replace(cboPayAsYouGo.Text, "'", "''") & "'"
        strSQL = strSQL & ", cboJCMonthlyStatement = '" & Replace(cboJCMonthlyStatement.Text, "'", "''") & "'"
        strSQL = strSQL & ", cboJCStatementOfAccount = '" & Replace(cboJCStatementofAccount.Text, "'", "''") & "'"
        strSQL = strSQL & ", cboJCStatusReport = '" & Replace(cboJCStatusReport.Text, "'", "''") & "'"
        strSQL = strSQL & ", cboJCPayments = '" & Replace(cboJCPayments.Text, "'", "''") & "'"
        strSQL = strSQL & ", cboJDStatementOfAccount = '" & Replace(cboJDStatementofAccount.Text, "'", "''") & "'"
        strSQL = strSQL & ", cboGarnisheeMonthly = '" & Replace(cboGarnisheeMonthly.Text, "'", "''") & "'"
        strSQL = strSQL & ", cboJDMonthly = '" & Replace(cboJDMonthly.Text, "'", "''") & "'"
        strSQL = strSQL & ", Settlement = '" & Replace(txtSettlement.Text, "'", "''") & "'"
        ' DefaultList takes p_strLastList, which was just set from the list combo mapping.
        strSQL = strSQL & ", DefaultList = '" & p_strLastList & "'"
        ' The FTP and user-defined values were already quote-doubled above, so they are inserted
        ' without Replace.
        strSQL = strSQL & ", FTPServer = '" & strValueFTPServer & "'"
        strSQL = strSQL & ", FTPUsername = '" & strValueFTPUsername & "'"
        strSQL = strSQL & ", FTPPassword = '" & strValueFTPPassword & "'"
        strSQL = strSQL & ", UserDefinedName1 = '" & strValueUserDefinedName1 & "'"
        strSQL = strSQL & ", UserDefinedName2 = '" & strValueUserDefinedName2 & "'"
        strSQL = strSQL & ", UserDefinedName3 = '" & strValueUserDefinedName3 & "'"
        strSQL = strSQL & ", UserDefinedType1 = '" & strUD1 & "'"
        strSQL = strSQL & ", UserDefinedType2 = '" & strUD2 & "'"
        strSQL = strSQL & ", UserDefinedType3 = '" & strUD3 & "'"
        ' As with CompanyInfo, the WHERE clause is added only when p_shoDataBase is above 1. With
        ' database 1, every PreferencesOther row is updated.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = " & "'" & p_strOnlineID(p_shoDataBase) & "'"
        End If
        m_strWrite = strSQL & ";"
        DatabaseWrite()

        ' Each inactive J, C and S slot has its path box and combo text cleared before
        ' SaveCollections, SaveJudgments and the rest run, so those later calls find these
        ' controls empty. Slot 1 of each group is never cleared here.
        If chkActivateJ2.Checked = False Then
            txtPathJ2.Text = ""
            cboJ2.Text = ""
        End If

        If chkActivateJ3.Checked = False Then
            txtPathJ3.Text = ""
            cboJ3.Text = ""
        End If

        If chkActivateJ4.Checked = False Then
            txtPathJ4.Text = ""
            cboJ4.Text = ""
        End If

        If chkActivateJ5.Checked = False Then
            txtPathJ5.Text = ""
            cboJ5.Text = ""
        End If

        If chkActivateJ6.Checked = False Then
            txtPathJ6.Text = ""
            cboJ6.Text = ""
        End If

        If chkActivateJ7.Checked = False Then
            txtPathJ7.Text = ""
            cboJ7.Text = ""
        End If

        If chkActivateJ8.Checked = False Then
            txtPathJ8.Text = ""
            cboJ8.Text = ""
        End If

        If chkActivateJ9.Checked = False Then
            txtPathJ9.Text = ""
            cboJ9.Text = ""
        End If

        If chkActivateJ10.Checked = False Then
            txtPathJ10.Text = ""
            cboJ10.Text = ""
        End If

        If chkActivateJ11.Checked = False Then
            txtPathJ11.Text = ""
            cboJ11.Text = ""
        End If

        ' When clearing the text empties the selection of cboC2 to cboC6, their
        ' SelectedIndexChanged handlers see empty Text and clear the same path box, so the result
        ' does not change.
        If chkActivateC2.Checked = False Then
            txtPathC2.Text = ""
            cboC2.Text = ""
        End If

        If chkActivateC3.Checked = False Then
            txtPathC3.Text = ""
            cboC3.Text = ""
        End If

        If chkActivateC4.Checked = False Then
            txtPathC4.Text = ""
            cboC4.Text = ""
        End If

        If chkActivateC5.Checked = False Then
            txtPathC5.Text = ""
            cboC5.Text = ""
        End If

        If chkActivateC6.Checked = False Then
            txtPathC6.Text = ""
            cboC6.Text = ""
        End If

        If chkActivateC7.Checked = False Then
            txtPathC7.Text = ""
            cboC7.Text = ""
        End If

        If chkActivateC8.Checked = False Then
            txtPathC8.Text = ""
            cboC8.Text = ""
        End If

        If chkActivateC9.Checked = False Then
            txtPathC9.Text = ""
            cboC9.Text = ""
        End If

        If chkActivateC10.Checked = False Then
            txtPathC10.Text = ""
            cboC10.Text = ""
        End If

        If chkActivateC11.Checked = False Then
            txtPathC11.Text = ""
            cboC11.Text = ""
        End If

        If chkActivateS2.Checked = False Then
            txtPathS2.Text = ""
            cboS2.Text = ""
        End If

        If chkActivateS3.Checked = False Then
            txtPathS3.Text = ""
            cboS3.Text = ""
        End If

        If chkActivateS4.Checked = False Then
            txtPathS4.Text = ""
            cboS4.Text = ""
        End If

        If chkActivateS5.Checked = False Then
            txtPathS5.Text = ""
            cboS5.Text = ""
        End If

        If chkActivateS6.Checked = False Then
            txtPathS6.Text = ""
            cboS6.Text = ""
        End If

        If chkActivateS7.Checked = False Then
            txtPathS7.Text = ""
            cboS7.Text = ""
        End If

        If chkActivateS8.Checked = False Then
            txtPathS8.Text = ""
            cboS8.Text = ""
        End If

        If chkActivateS9.Checked = False Then
            txtPathS9.Text = ""
            cboS9.Text = ""
        End If

        If chkActivateS10.Checked = False Then
            txtPathS10.Text = ""
            cboS10.Text = ""
        End If

        If chkActivateS11.Checked = False Then
            txtPathS11.Text = ""
            cboS11.Text = ""
        End If

        ' Val returns 0 for blank, non-numeric or "0" text, and all of these become "1". Text with
        ' a leading number such as "2x" gives 2 and is kept as typed. C and J run from 1 to 12,
        ' and S from 2 to 11.
        If Val(txtCopiesC1.Text) = 0 Then txtCopiesC1.Text = "1"
        If Val(txtCopiesC2.Text) = 0 Then txtCopiesC2.Text = "1"
        If Val(txtCopiesC3.Text) = 0 Then txtCopiesC3.Text = "1"
        If Val(txtCopiesC4.Text) = 0 Then txtCopiesC4.Text = "1"
        If Val(txtCopiesC5.Text) = 0 Then txtCopiesC5.Text = "1"
        If Val(txtCopiesC6.Text) = 0 Then txtCopiesC6.Text = "1"
        If Val(txtCopiesC7.Text) = 0 Then txtCopiesC7.Text = "1"
        If Val(txtCopiesC8.Text) = 0 Then txtCopiesC8.Text = "1"
        If Val(txtCopiesC9.Text) = 0 Then txtCopiesC9.Text = "1"
        If Val(txtCopiesC10.Text) = 0 Then txtCopiesC10.Text = "1"
        If Val(txtCopiesC11.Text) = 0 Then txtCopiesC11.Text = "1"
        If Val(txtCopiesC12.Text) = 0 Then txtCopiesC12.Text = "1"
        If Val(txtCopiesJ1.Text) = 0 Then txtCopiesJ1.Text = "1"
        If Val(txtCopiesJ2.Text) = 0 Then txtCopiesJ2.Text = "1"
        If Val(txtCopiesJ3.Text) = 0 Then txtCopiesJ3.Text = "1"
        If Val(txtCopiesJ4.Text) = 0 Then txtCopiesJ4.Text = "1"
        If Val(txtCopiesJ5.Text) = 0 Then txtCopiesJ5.Text = "1"
        If Val(txtCopiesJ6.Text) = 0 Then txtCopiesJ6.Text = "1"
        If Val(txtCopiesJ7.Text) = 0 Then txtCopiesJ7.Text = "1"
        If Val(txtCopiesJ8.Text) = 0 Then txtCopiesJ8.Text = "1"
        If Val(txtCopiesJ9.Text) = 0 Then txtCopiesJ9.Text = "1"
        If Val(txtCopiesJ10.Text) = 0 Then txtCopiesJ10.Text = "1"
        If Val(txtCopiesJ11.Text) = 0 Then txtCopiesJ11.Text = "1"
        If Val(txtCopiesJ12.Text) = 0 Then txtCopiesJ12.Text = "1"
        If Val(txtCopiesS2.Text) = 0 Then txtCopiesS2.Text = "1"
        If Val(txtCopiesS3.Text) = 0 Then txtCopiesS3.Text = "1"
        If Val(txtCopiesS4.Text) = 0 Then txtCopiesS4.Text = "1"
        If Val(txtCopiesS5.Text) = 0 Then txtCopiesS5.Text = "1"
        If Val(txtCopiesS6.Text) = 0 Then txtCopiesS6.Text = "1"
        If Val(txtCopiesS7.Text) = 0 Then txtCopiesS7.Text = "1"
        If Val(txtCopiesS8.Text) = 0 Then txtCopiesS8.Text = "1"
        If Val(txtCopiesS9.Text) = 0 Then txtCopiesS9.Text = "1"
        If Val(txtCopiesS10.Text) = 0 Then txtCopiesS10.Text = "1"
        If Val(txtCopiesS11.Text) = 0 Then txtCopiesS11.Text = "1"

        '******************************
        '
        ' SEARCHES (and Com Bureau)
        '

        '******************************
        '
        ' COLLECTIONS
        '
        SaveCollections()

        '******************************
        '
        ' JUDGMENTS
        '
        SaveJudgments()

        '******************************
        '
        ' SEARCHES
        '
        SaveSearches()

        '******************************
        '
        ' SOLICITATIONS
        '
        SaveSolicitations()

        '******************************
        '
        ' USER DEFINED
        '
        SaveUserDefined()

        '******************************
        '
        ' PATH
        '
        strValue = Trim(txtDBPathMain.Text) : strValue = Strings.Left(strValue, Math.Max(0, Len(strValue) - p_shoNameLengthMain))
        ' The initial directory is the trimmed path with the last p_shoNameLengthMain characters
        ' cut off. For example, "C:\Data\main.mdb" (16 characters) with a name length of 8 gives
        ' "C:\Data\". Math.Max keeps the count at 0 or more, so a name length longer than the path
        ' gives "".
        p_strInitialDirectoryMain = strValue
        strValue = Trim(txtDBPathBackUp.Text) : strValue = Strings.Left(strValue, Math.Max(0, Len(strValue) - p_shoNameLengthBK))
        ' The backup and users directories are cut the same way, using their own name lengths.
        p_strInitialDirectoryBK = strValue
        strValue = Trim(txtDBPathUsers.Text) : strValue = Strings.Left(strValue, Math.Max(0, Len(strValue) - p_shoNameLengthUsers))
        p_strInitialDirectoryUsers = strValue

        ' The globals keep the raw trimmed paths with single quotes. Only the local copies built
        ' in the loop below are quote-doubled for the SQL.
        p_strRecoveryProPath = Trim(txtDBPathMain.Text)
        p_strRecoveryProPathBK = Trim(txtDBPathBackUp.Text)
        p_strUsersPath = Trim(txtDBPathUsers.Text)
        ' Each pass selects one of six values, doubles its quotes, and stores it back by the same
        ' j. The two Select Case blocks must keep the same order of j values, or paths would land
        ' in the wrong columns.
        For j = 1 To 6
            Select Case j
                Case 1 : strValue = p_strRecoveryProPath
                Case 2 : strValue = p_strRecoveryProPathBK
                Case 3 : strValue = p_strInitialDirectoryMain
                Case 4 : strValue = p_strInitialDirectoryBK
                Case 5 : strValue = p_strUsersPath
                Case 6 : strValue = p_strInitialDirectoryUsers
            End Select
            If InStr(strValue, "'") > 0 Then
                Dim strA1 As String = ""
                Dim strPath As String
                For i = 1 To Len(strValue)
                    strPath = Mid(strValue, i, 1)
                    If strPath = "'" Then strA1 = strA1 & "'"
                    strA1 = strA1 & strPath
                Next
                strValue = strA1
            End If
            Select Case j
                Case 1 : strPathMain = strValue
                Case 2 : strPathBK = strValue
                Case 3 : strInitialDirectoryMain = strValue
                Case 4 : strInitialDirectoryBK = strValue
                Case 5 : strUsersPath1 = strValue
                Case 6 : strInitialDirectoryUsers = strValue
            End Select
        Next

        ' The Path UPDATE has no WHERE clause, so it sets these six columns on every row of Path,
        ' using the m_command3 connection.
        strSQL = "UPDATE Path SET PathMain = '" & strPathMain & "'"
        strSQL = strSQL & ", PathBK = '" & strPathBK & "'"
        strSQL = strSQL & ", InitialDirectoryMain = '" & strInitialDirectoryMain & "'"
        strSQL = strSQL & ", InitialDirectoryBK = '" & strInitialDirectoryBK & "'"
        strSQL = strSQL & ", PathUsers = '" & strUsersPath1 & "'"
        strSQL = strSQL & ", InitialDirectoryUsers = '" & strInitialDirectoryUsers & "'"
        strSQL = strSQL & ";"

        If m_Connection3.State = ConnectionState.Closed Or m_Connection3.State = ConnectionState.Broken Then GetConnection3()
        m_command3.CommandText = strSQL
        m_command3.ExecuteNonQuery()

        ' strValue is reused here as the "1"/"0" UseBackUp flag. p_shoUseBK is set in memory
        ' before ProgramSettings is written.
        strValue = "1"
        p_shoUseBK = 1
        If chkUseBackUp.Checked = False Then
            p_shoUseBK = 0
            strValue = "0"
        End If

        '******************************
        '
        ' Second Connection needed for Passwords and Backup
        '
        If p_strPassword(p_shoDataBase) <> Trim(txtPassword.Text) Then
            ' The password is written only when it differs from the value in memory. Memory is
            ' updated first, so if all three tries fail and SaveAll exits, memory holds the new
            ' password while the Users table does not.
            p_strPassword(p_shoDataBase) = Trim(txtPassword.Text)

            strSQL = "UPDATE Users SET PreferencePassword = '" & Replace(Trim(txtPassword.Text), "'", "''") & "'"
            ' This row is matched on p_strCompanyID, not on p_strOnlineID like the other updates.
            strSQL = strSQL & " WHERE OnlineID = '" & p_strCompanyID & "';"
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            ' There are up to three tries. Before the second and third tries, the code sleeps
            ' p_shoTimer * 3 milliseconds and reopens the connection if it is Closed or Broken.
            ' For example, a p_shoTimer of 500 waits 1500 ms between tries.
            Try
                m_command2.CommandText = strSQL
                m_command2.ExecuteNonQuery()
            Catch ex As Exception
                Threading.Thread.Sleep(p_shoTimer * 3)
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                Try
                    m_command2.CommandText = strSQL
                    m_command2.ExecuteNonQuery()
                Catch ex1 As Exception
                    Threading.Thread.Sleep(p_shoTimer * 3)
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    Try
                        m_command2.CommandText = strSQL
                        m_command2.ExecuteNonQuery()
                    Catch ex2 As Exception
                        MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "        Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        ' After the third failure, m_shoWhereToGo is set to 0 and SaveAll returns,
                        ' so ProgramSettings, the assignment labels, the sync rows and the online
                        ' update are skipped.
                        m_shoWhereToGo = 0
                        Exit Sub
                    End Try
                End Try
            End Try

            ' The same password UPDATE is sent to the DB1 connection only when both p_shoHasOnline
            ' and p_shoHasInternet are 1. It uses the same three-try pattern and the same exit on
            ' final failure.
            If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                Try
                    m_commandDB1.CommandText = strSQL
                    m_commandDB1.ExecuteNonQuery()
                Catch ex As Exception
                    Threading.Thread.Sleep(p_shoTimer * 3)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                    Try
                        m_commandDB1.CommandText = strSQL
                        m_commandDB1.ExecuteNonQuery()
                    Catch ex1 As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                        Try
                            m_commandDB1.CommandText = strSQL
                            m_commandDB1.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "        Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            m_shoWhereToGo = 0
                            Exit Sub
                        End Try
                    End Try
                End Try
            End If
        End If

        ' EmailPassword is added only when the trimmed box holds text, so a blank box leaves the
        ' stored email password unchanged. ProgramSettings has no WHERE clause and no retry.
        strSQL = "UPDATE ProgramSettings SET UseBackUp = " & "'" & strValue & "'"
        If Trim(txtEmailPassword.Text) > "" Then
            strSQL = strSQL & ", EmailPassword = '" & Replace(Trim(txtEmailPassword.Text), "'", "''") & "'"
        End If
        strSQL = strSQL & ", OutMail = '" & Replace(Trim(txtOutMail.Text), "'", "''") & "'"
        strSQL = strSQL & ", SMPTPort = '" & Replace(Trim(txtSMPTPort.Text), "'", "''") & "'"
        strSQL = strSQL & ", ReplyTo = '" & Replace(Trim(txtReplyTo.Text), "'", "''") & "'"
        strSQL = strSQL & ", ConnectString = '" & Replace(Trim(txtConnectionString.Text), "'", "''") & "'"
        strSQL = strSQL & ", OutEmail = '" & Replace(Trim(txtEmailOut.Text), "'", "''") & "';"
        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
        m_command2.CommandText = strSQL
        m_command2.ExecuteNonQuery()

        ' The two assignment labels are saved by a second PreferencesOther update, which follows
        ' the same WHERE rule as the first one.
        strSQL = "UPDATE PreferencesOther SET"
        strSQL = strSQL & " AssignDeleted = '" & Replace(Trim(lblAssignDeleted.Text), "'", "''") & "'"
        strSQL = strSQL & ", AssignDefault = '" & Replace(Trim(lblAssignDefault.Text), "'", "''") & "'"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = " & "'" & p_strOnlineID(p_shoDataBase) & "'"
        End If
        strSQL = strSQL & ";"
        m_strWrite = strSQL
        DatabaseWrite()

        ' A sync row holding the current OnlineID is inserted when online is on or a database
        ' above 1 is in use. The same INSERT is issued again at the end of SaveAll.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strSQL = "INSERT INTO RPSyncSingle (OnlineID"
            strSQL = strSQL & ") VALUES ("
            strSQL = strSQL & "'" & p_strOnlineID(p_shoDataBase) & "'"
            strSQL = strSQL & ");"
            m_strWrite = strSQL
            DatabaseWrite()
        End If

        'Update online company info (not users)

        If m_shoCompanyChanged = 1 And Len(p_strOnlineID(p_shoDataBase)) > 15 Then
            ' The online update runs only when m_shoCompanyChanged is 1 and the online ID is
            ' longer than 15 characters. It opens the connection with GetConnection4A and then
            ' skips the whole block when the connection is still not Open.
            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then GetConnection4A()

            If m_Connection4.State = ConnectionState.Open Then
                ' These are the m_strCompany members without underscores, separate from the
                ' m_strCompany_ fields used for CompanyInfo.
                m_strCompanyName = Trim(txtCompanyName.Text)
                m_strCompanyContact = Trim(txtCompanyContact.Text)
                m_strCompanyAddress1 = Trim(txtCompanyAddress1.Text)
                m_strCompanyAddress2 = Trim(txtCompanyAddress2.Text)
                m_strCompanyPhone = Trim(txtCompanyPhone1.Text)
                m_strCompanyEmail = Trim(txtCompanyEmail.Text)
                m_strComputerName = Trim(txtComputerName.Text)

                ' Each required-field check shows a message, focuses the box and leaves SaveAll.
                ' By then every local write above has already been made, and only RPSUsers and the
                ' final sync insert are skipped.
                If Trim(txtCompanyName.Text) = "" Then
                    MsgBox("You need to enter your business/company name!", MsgBoxStyle.Critical)
                    txtCompanyName.Focus()
                    Exit Sub
                End If

                If Trim(txtCompanyContact.Text) = "" Then
                    MsgBox("You need to enter your contact name!", MsgBoxStyle.Critical)
                    txtCompanyContact.Focus()
                    Exit Sub
                End If

                If Trim(txtCompanyAddress1.Text) = "" Then
                    MsgBox("You need to enter your mailing address!", MsgBoxStyle.Critical)
                    txtCompanyAddress1.Focus()
                    Exit Sub
                End If

                ' The city, state and zip line needs at least 11 characters after trimming.
                ' "Austin, TX" has 10 and is rejected, while "Austin TX 78701" has 15 and passes.
                If Len(Trim(txtCompanyAddress2.Text)) < 11 Then
                    MsgBox("You need to enter your city, state, zip!", MsgBoxStyle.Critical)
                    txtCompanyAddress2.Focus()
                    Exit Sub
                End If

                If Trim(txtCompanyPhone1.Text) = "" Then
                    MsgBox("You need to enter your phone number!", MsgBoxStyle.Critical)
                    txtCompanyPhone1.Focus()
                    Exit Sub
                End If

                If Trim(txtCompanyEmail.Text) = "" Then
                    MsgBox("You need to enter your email address!", MsgBoxStyle.Critical)
                    txtCompanyEmail.Focus()
                    Exit Sub
                End If

                Cursor.Current = Cursors.WaitCursor

                ' CheckFields runs after the members are filled and before they are concatenated
                ' into the RPSUsers statement.
                CheckFields()

                strSQL = "UPDATE RPSUsers SET"
                strSQL = strSQL & " CompanyName = '" & m_strCompanyName & "'"
                strSQL = strSQL & ", CompanyContact = '" & m_strCompanyContact & "'"
                strSQL = strSQL & ", CompanyAddress1 = '" & m_strCompanyAddress1 & "'"
                strSQL = strSQL & ", CompanyAddress2 = '" & m_strCompanyAddress2 & "'"
                strSQL = strSQL & ", CompanyPhone = '" & m_strCompanyPhone & "'"
                strSQL = strSQL & ", CompanyEmail = '" & m_strCompanyEmail & "'"
                strSQL = strSQL & ", ComputerName = '" & m_strComputerName & "'"
                strSQL = strSQL & ", AssignDefault = '" & Replace(Trim(lblAssignDefault.Text), "'", "''") & "'"
                strSQL = strSQL & ", InfoChanged = 'Y'"
                ' The row is keyed by CompanyID, which here holds our own online ID.
                strSQL = strSQL & " WHERE CompanyID = '" & p_strOnlineID(p_shoDataBase) & "';"

                ' Internet access is checked only at this point, after validation. With
                ' p_shoHasInternet 0, the fields are still validated but nothing is sent.
                If p_shoHasInternet = 1 Then
                    If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then GetConnection4A()
                    m_command4.CommandText = strSQL
                    m_command4.ExecuteNonQuery()
                End If
            End If
        End If

        ' This second sync INSERT runs whether or not the online block above ran, as long as the
        ' same condition holds.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strSQL = "INSERT INTO RPSyncSingle (OnlineID"
            strSQL = strSQL & ") VALUES ("
            strSQL = strSQL & "'" & p_strOnlineID(p_shoDataBase) & "'"
            strSQL = strSQL & ");"
            m_strWrite = strSQL
            DatabaseWrite()
        End If

        ' The default cursor is restored only on this path. The early returns above leave the
        ' cursor as it was.
        Cursor.Current = Cursors.Default
    End Sub
End Class
