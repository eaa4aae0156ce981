' Writes the preference screen's search and solicitation settings back to the database by
' assembling SQL UPDATE statements as text from the form's controls. Every text value passes
' through SqlQuote before it is wrapped in single quotes, while checkbox states are appended as
' Boolean text. Each finished statement is stored in the shared field m_strWrite, and then
' DatabaseWrite is called, so the field must be set immediately before each call. Both save
' routines add a WHERE OnlineID filter only when p_shoDataBase exceeds 1. Otherwise the tables are
' updated without a filter.
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a single-quoted SQL literal: it's
    ''' becomes it''s, which the database reads back as it's. Other characters pass through
    ''' unchanged, and the caller adds the surrounding quotes.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal strValue As String) As String
        Return Replace(strValue, "'", "''")
    End Function

    ''' <summary>
    ''' Saves the search tab as two separate UPDATE statements on PreferencesSearches. The first
    ''' carries the search names Search02 to Search15, their day counts and the Judgment and
    ''' Collection flags. The second carries the AddressKnown, PaymentsMade, ActiveExecution,
    ''' OnWelfare and IsDeadEnd flags. Each statement is sent through DatabaseWrite before the next
    ''' is built, because both reuse m_strWrite.
    ''' </summary>
    Private Sub SaveSearches()
        ' Shows the wait cursor while the statements are built and written; the default cursor is
        ' set again at the end of the method.
        Cursor.Current = Cursors.WaitCursor
        ' Holds the statement under construction; it is copied to m_strWrite only once the column
        ' list and optional filter are complete.
        Dim strWrite As String
        ' The first column added below has no leading comma, and every later column starts with ",
        ' ", so the list stays valid only while Search02 remains first.
        strWrite = "UPDATE PreferencesSearches SET"

        ' Text values are trimmed of leading and trailing spaces, quote-escaped, then wrapped in
        ' single quotes, so a box holding " it's " is written as 'it''s'.
        strWrite = strWrite & " Search02 = '" & SqlQuote(Trim(txtSearch02.Text)) & "'"
        strWrite = strWrite & ", Search03 = '" & SqlQuote(Trim(txtSearch03.Text)) & "'"
        strWrite = strWrite & ", Search04 = '" & SqlQuote(Trim(txtSearch04.Text)) & "'"
        strWrite = strWrite & ", Search05 = '" & SqlQuote(Trim(txtSearch05.Text)) & "'"
        strWrite = strWrite & ", Search06 = '" & SqlQuote(Trim(txtSearch06.Text)) & "'"
        strWrite = strWrite & ", Search07 = '" & SqlQuote(Trim(txtSearch07.Text)) & "'"
        strWrite = strWrite & ", Search08 = '" & SqlQuote(Trim(txtSearch08.Text)) & "'"
        strWrite = strWrite & ", Search09 = '" & SqlQuote(Trim(txtSearch09.Text)) & "'"
        strWrite = strWrite & ", Search10 = '" & SqlQuote(Trim(txtSearch10.Text)) & "'"
        strWrite = strWrite & ", Search11 = '" & SqlQuote(Trim(txtSearch11.Text)) & "'"
        strWrite = strWrite & ", Search12 = '" & SqlQuote(Trim(txtSearch12.Text)) & "'"
        strWrite = strWrite & ", Search13 = '" & SqlQuote(Trim(txtSearch13.Text)) & "'"
        strWrite = strWrite & ", Search14 = '" & SqlQuote(Trim(txtSearch14.Text)) & "'"
        strWrite = strWrite & ", Search15 = '" & SqlQuote(Trim(txtSearch15.Text)) & "'"

        ' The day counts are written as quoted text rather than numbers, so whatever is typed,
        ' including non-digits, reaches the database as a string literal after trimming. The list
        ' starts with SkipTrace_Days and then continues with Search02_Days to Search15_Days,
        ' matching the name columns above.
        strWrite = strWrite & ", SkipTrace_Days = '" & SqlQuote(Trim(txtSkipTrace_Days.Text)) & "'"
        strWrite = strWrite & ", Search02_Days = '" & SqlQuote(Trim(txtSearch02_Days.Text)) & "'"
        strWrite = strWrite & ", Search03_Days = '" & SqlQuote(Trim(txtSearch03_Days.Text)) & "'"
        strWrite = strWrite & ", Search04_Days = '" & SqlQuote(Trim(txtSearch04_Days.Text)) & "'"
        strWrite = strWrite & ", Search05_Days = '" & SqlQuote(Trim(txtSearch05_Days.Text)) & "'"
        strWrite = strWrite & ", Search06_Days = '" & SqlQuote(Trim(txtSearch06_Days.Text)) & "'"
        strWrite = strWrite & ", Search07_Days = '" & SqlQuote(Trim(txtSearch07_Days.Text)) & "'"
        strWrite = strWrite & ", Search08_Days = '" & SqlQuote(Trim(txtSearch08_Days.Text)) & "'"
        strWrite = strWrite & ", Search09_Days = '" & SqlQuote(Trim(txtSearch09_Days.Text)) & "'"
        strWrite = strWrite & ", Search10_Days = '" & SqlQuote(Trim(txtSearch10_Days.Text)) & "'"
        strWrite = strWrite & ", Search11_Days = '" & SqlQuote(Trim(txtSearch11_Days.Text)) & "'"
        strWrite = strWrite & ", Search12_Days = '" & SqlQuote(Trim(txtSearch12_Days.Text)) & "'"
        strWrite = strWrite & ", Search13_Days = '" & SqlQuote(Trim(txtSearch13_Days.Text)) & "'"
        strWrite = strWrite & ", Search14_Days = '" & SqlQuote(Trim(txtSearch14_Days.Text)) & "'"
        strWrite = strWrite & ", Search15_Days = '" & SqlQuote(Trim(txtSearch15_Days.Text)) & "'"

        ' Concatenating a Boolean converts it to the text True or False, so each flag appears in
        ' the SQL without quotes, for example Judgment01 = True.
        strWrite = strWrite & ", Judgment01 = " & chkJudgment01.Checked
        strWrite = strWrite & ", Judgment02 = " & chkJudgment02.Checked
        strWrite = strWrite & ", Judgment03 = " & chkJudgment03.Checked
        strWrite = strWrite & ", Judgment04 = " & chkJudgment04.Checked
        strWrite = strWrite & ", Judgment05 = " & chkJudgment05.Checked
        strWrite = strWrite & ", Judgment06 = " & chkJudgment06.Checked
        strWrite = strWrite & ", Judgment07 = " & chkJudgment07.Checked
        strWrite = strWrite & ", Judgment08 = " & chkJudgment08.Checked
        strWrite = strWrite & ", Judgment09 = " & chkJudgment09.Checked
        strWrite = strWrite & ", Judgment10 = " & chkJudgment10.Checked
        strWrite = strWrite & ", Judgment11 = " & chkJudgment11.Checked
        strWrite = strWrite & ", Judgment12 = " & chkJudgment12.Checked
        strWrite = strWrite & ", Judgment13 = " & chkJudgment13.Checked
        strWrite = strWrite & ", Judgment14 = " & chkJudgment14.Checked
        strWrite = strWrite & ", Judgment15 = " & chkJudgment15.Checked

        ' Collection flags follow the same unquoted Boolean pattern and close the column list of
        ' the first statement.
        strWrite = strWrite & ", Collection01 = " & chkCollection01.Checked
        strWrite = strWrite & ", Collection02 = " & chkCollection02.Checked
        strWrite = strWrite & ", Collection03 = " & chkCollection03.Checked
        strWrite = strWrite & ", Collection04 = " & chkCollection04.Checked
        strWrite = strWrite & ", Collection05 = " & chkCollection05.Checked
        strWrite = strWrite & ", Collection06 = " & chkCollection06.Checked
        strWrite = strWrite & ", Collection07 = " & chkCollection07.Checked
        strWrite = strWrite & ", Collection08 = " & chkCollection08.Checked
        strWrite = strWrite & ", Collection09 = " & chkCollection09.Checked
        strWrite = strWrite & ", Collection10 = " & chkCollection10.Checked
        strWrite = strWrite & ", Collection11 = " & chkCollection11.Checked
        strWrite = strWrite & ", Collection12 = " & chkCollection12.Checked
        strWrite = strWrite & ", Collection13 = " & chkCollection13.Checked
        strWrite = strWrite & ", Collection14 = " & chkCollection14.Checked
        strWrite = strWrite & ", Collection15 = " & chkCollection15.Checked

        ' The update is limited to one row only when p_shoDataBase is greater than 1: the row
        ' whose OnlineID matches p_strOnlineID at that index. For 0 or 1 the statement has no
        ' WHERE clause and, under standard SQL, sets these columns on every row of the table. The
        ' OnlineID value is quote-escaped like the other text values.
        If p_shoDataBase > 1 Then strWrite = strWrite & " WHERE OnlineID = '" & SqlQuote(p_strOnlineID(p_shoDataBase)) & "'"

        ' The terminating semicolon is added here, after the optional WHERE clause, so it ends the
        ' statement in both cases.
        m_strWrite = strWrite & ";"

        ' DatabaseWrite takes no arguments and receives the statement only through m_strWrite,
        ' which is why the field is assigned on the line above.
        DatabaseWrite()

        ' Builds a second statement on the same table from scratch. The first has already been
        ' handed to DatabaseWrite above, so reusing this variable and m_strWrite depends on that
        ' order.
        strWrite = "UPDATE PreferencesSearches SET"

        ' As in the first statement, only this first column lacks the leading comma.
        strWrite = strWrite & " AddressKnown01 = " & chkAddressKnown01.Checked
        strWrite = strWrite & ", AddressKnown02 = " & chkAddressKnown02.Checked
        strWrite = strWrite & ", AddressKnown03 = " & chkAddressKnown03.Checked
        strWrite = strWrite & ", AddressKnown04 = " & chkAddressKnown04.Checked
        strWrite = strWrite & ", AddressKnown05 = " & chkAddressKnown05.Checked
        strWrite = strWrite & ", AddressKnown06 = " & chkAddressKnown06.Checked
        strWrite = strWrite & ", AddressKnown07 = " & chkAddressKnown07.Checked
        strWrite = strWrite & ", AddressKnown08 = " & chkAddressKnown08.Checked
        strWrite = strWrite & ", AddressKnown09 = " & chkAddressKnown09.Checked
        strWrite = strWrite & ", AddressKnown10 = " & chkAddressKnown10.Checked
        strWrite = strWrite & ", AddressKnown11 = " & chkAddressKnown11.Checked
        strWrite = strWrite & ", AddressKnown12 = " & chkAddressKnown12.Checked
        strWrite = strWrite & ", AddressKnown13 = " & chkAddressKnown13.Checked
        strWrite = strWrite & ", AddressKnown14 = " & chkAddressKnown14.Checked
        strWrite = strWrite & ", AddressKnown15 = " & chkAddressKnown15.Checked

        ' PaymentsMade, ActiveExecution, OnWelfare and IsDeadEnd flags are each written for rows
        ' 01 to 15 as unquoted True or False text.
        strWrite = strWrite & ", PaymentsMade01 = " & chkPaymentsMade01.Checked
        strWrite = strWrite & ", PaymentsMade02 = " & chkPaymentsMade02.Checked
        strWrite = strWrite & ", PaymentsMade03 = " & chkPaymentsMade03.Checked
        strWrite = strWrite & ", PaymentsMade04 = " & chkPaymentsMade04.Checked
        strWrite = strWrite & ", PaymentsMade05 = " & chkPaymentsMade05.Checked
        strWrite = strWrite & ", PaymentsMade06 = " & chkPaymentsMade06.Checked
        strWrite = strWrite & ", PaymentsMade07 = " & chkPaymentsMade07.Checked
        strWrite = strWrite & ", PaymentsMade08 = " & chkPaymentsMade08.Checked
        strWrite = strWrite & ", PaymentsMade09 = " & chkPaymentsMade09.Checked
        strWrite = strWrite & ", PaymentsMade10 = " & chkPaymentsMade10.Checked
        strWrite = strWrite & ", PaymentsMade11 = " & chkPaymentsMade11.Checked
        strWrite = strWrite & ", PaymentsMade12 = " & chkPaymentsMade12.Checked
        strWrite = strWrite & ", PaymentsMade13 = " & chkPaymentsMade13.Checked
        strWrite = strWrite & ", PaymentsMade14 = " & chkPaymentsMade14.Checked
        strWrite = strWrite & ", PaymentsMade15 = " & chkPaymentsMade15.Checked

        strWrite = strWrite & ", ActiveExecution01 = " & chkActiveExecution01.Checked
        strWrite = strWrite & ", ActiveExecution02 = " & chkActiveExecution02.Checked
        strWrite = strWrite & ", ActiveExecution03 = " & chkActiveExecution03.Checked
        strWrite = strWrite & ", ActiveExecution04 = " & chkActiveExecution04.Checked
        strWrite = strWrite & ", ActiveExecution05 = " & chkActiveExecution05.Checked
        strWrite = strWrite & ", ActiveExecution06 = " & chkActiveExecution06.Checked
        strWrite = strWrite & ", ActiveExecution07 = " & chkActiveExecution07.Checked
        strWrite = strWrite & ", ActiveExecution08 = " & chkActiveExecution08.Checked
        strWrite = strWrite & ", ActiveExecution09 = " & chkActiveExecution09.Checked
        strWrite = strWrite & ", ActiveExecution10 = " & chkActiveExecution10.Checked
        strWrite = strWrite & ", ActiveExecution11 = " & chkActiveExecution11.Checked
        strWrite = strWrite & ", ActiveExecution12 = " & chkActiveExecution12.Checked
        strWrite = strWrite & ", ActiveExecution13 = " & chkActiveExecution13.Checked
        strWrite = strWrite & ", ActiveExecution14 = " & chkActiveExecution14.Checked
        strWrite = strWrite & ", ActiveExecution15 = " & chkActiveExecution15.Checked

        strWrite = strWrite & ", OnWelfare01 = " & chkOnWelfare01.Checked
        strWrite = strWrite & ", OnWelfare02 = " & chkOnWelfare02.Checked
        strWrite = strWrite & ", OnWelfare03 = " & chkOnWelfare03.Checked
        strWrite = strWrite & ", OnWelfare04 = " & chkOnWelfare04.Checked
        strWrite = strWrite & ", OnWelfare05 = " & chkOnWelfare05.Checked
        strWrite = strWrite & ", OnWelfare06 = " & chkOnWelfare06.Checked
        strWrite = strWrite & ", OnWelfare07 = " & chkOnWelfare07.Checked
        strWrite = strWrite & ", OnWelfare08 = " & chkOnWelfare08.Checked
        strWrite = strWrite & ", OnWelfare09 = " & chkOnWelfare09.Checked
        strWrite = strWrite & ", OnWelfare10 = " & chkOnWelfare10.Checked
        strWrite = strWrite & ", OnWelfare11 = " & chkOnWelfare11.Checked
        strWrite = strWrite & ", OnWelfare12 = " & chkOnWelfare12.Checked
        strWrite = strWrite & ", OnWelfare13 = " & chkOnWelfare13.Checked
        strWrite = strWrite & ", OnWelfare14 = " & chkOnWelfare14.Checked
        strWrite = strWrite & ", OnWelfare15 = " & chkOnWelfare15.Checked

        ' IsDeadEnd is the last group, so the WHERE clause can follow its final column directly.
        strWrite = strWrite & ", IsDeadEnd01 = " & chkIsDeadEnd01.Checked
        strWrite = strWrite & ", IsDeadEnd02 = " & chkIsDeadEnd02.Checked
        strWrite = strWrite & ", IsDeadEnd03 = " & chkIsDeadEnd03.Checked
        strWrite = strWrite & ", IsDeadEnd04 = " & chkIsDeadEnd04.Checked
        strWrite = strWrite & ", IsDeadEnd05 = " & chkIsDeadEnd05.Checked
        strWrite = strWrite & ", IsDeadEnd06 = " & chkIsDeadEnd06.Checked
        strWrite = strWrite & ", IsDeadEnd07 = " & chkIsDeadEnd07.Checked
        strWrite = strWrite & ", IsDeadEnd08 = " & chkIsDeadEnd08.Checked
        strWrite = strWrite & ", IsDeadEnd09 = " & chkIsDeadEnd09.Checked
        strWrite = strWrite & ", IsDeadEnd10 = " & chkIsDeadEnd10.Checked
        strWrite = strWrite & ", IsDeadEnd11 = " & chkIsDeadEnd11.Checked
        strWrite = strWrite & ", IsDeadEnd12 = " & chkIsDeadEnd12.Checked
        strWrite = strWrite & ", IsDeadEnd13 = " & chkIsDeadEnd13.Checked
        strWrite = strWrite & ", IsDeadEnd14 = " & chkIsDeadEnd14.Checked
        strWrite = strWrite & ", IsDeadEnd15 = " & chkIsDeadEnd15.Checked

        ' Repeats the filter of the first statement under the same condition, so both updates
        ' reach the same set of rows.
        If p_shoDataBase > 1 Then strWrite = strWrite & " WHERE OnlineID = '" & SqlQuote(p_strOnlineID(p_shoDataBase)) & "'"

        ' Replaces the first statement in m_strWrite with the second one, again closed by a
        ' semicolon.
        m_strWrite = strWrite & ";"

        ' Second and last write of this method.
        DatabaseWrite()

        ' Restores the default cursor once both writes have returned.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Saves the solicitation letter settings for letters 2 to 11 in one UPDATE on
    ''' PreferencesSolicitations: activation flags, names, combo selections, file paths, perforated
    ''' and other-paper flags, and copy counts. It follows the same order as SaveSearches (build,
    ''' filter, store in m_strWrite, call DatabaseWrite) but needs only one statement.
    ''' </summary>
    Private Sub SaveSolicitations()
        ' The wait cursor covers the statement building and the single write; the default cursor
        ' is set again after DatabaseWrite.
        Cursor.Current = Cursors.WaitCursor
        Dim strWrite As String
        ' Starts the only statement of this method.
        strWrite = "UPDATE PreferencesSolicitations SET"

        ' Checkbox states become unquoted True or False text; this first column has no leading
        ' comma, and every later one starts with ", ".
        strWrite = strWrite & " ActivateLetter2_S = " & chkActivateS2.Checked
        strWrite = strWrite & ", ActivateLetter3_S = " & chkActivateS3.Checked
        strWrite = strWrite & ", ActivateLetter4_S = " & chkActivateS4.Checked
        strWrite = strWrite & ", ActivateLetter5_S = " & chkActivateS5.Checked
        strWrite = strWrite & ", ActivateLetter6_S = " & chkActivateS6.Checked
        strWrite = strWrite & ", ActivateLetter7_S = " & chkActivateS7.Checked
        strWrite = strWrite & ", ActivateLetter8_S = " & chkActivateS8.Checked
        strWrite = strWrite & ", ActivateLetter9_S = " & chkActivateS9.Checked
        strWrite = strWrite & ", ActivateLetter10_S = " & chkActivateS10.Checked
        strWrite = strWrite & ", ActivateLetter11_S = " & chkActivateS11.Checked

        ' Letter names are trimmed before quoting, unlike the combo, path and copy values below,
        ' which keep any leading or trailing spaces.
        strWrite = strWrite & ", Letter2_S = '" & SqlQuote(Trim(txtNameS2.Text)) & "'"
        strWrite = strWrite & ", Letter3_S = '" & SqlQuote(Trim(txtNameS3.Text)) & "'"
        strWrite = strWrite & ", Letter4_S = '" & SqlQuote(Trim(txtNameS4.Text)) & "'"
        strWrite = strWrite & ", Letter5_S = '" & SqlQuote(Trim(txtNameS5.Text)) & "'"
        strWrite = strWrite & ", Letter6_S = '" & SqlQuote(Trim(txtNameS6.Text)) & "'"
        strWrite = strWrite & ", Letter7_S = '" & SqlQuote(Trim(txtNameS7.Text)) & "'"
        strWrite = strWrite & ", Letter8_S = '" & SqlQuote(Trim(txtNameS8.Text)) & "'"
        strWrite = strWrite & ", Letter9_S = '" & SqlQuote(Trim(txtNameS9.Text)) & "'"
        strWrite = strWrite & ", Letter10_S = '" & SqlQuote(Trim(txtNameS10.Text)) & "'"
        strWrite = strWrite & ", Letter11_S = '" & SqlQuote(Trim(txtNameS11.Text)) & "'"

        ' Each column cboS2 to cboS11 receives the displayed text of the combo box with the same
        ' name, not its selected index.
        strWrite = strWrite & ", cboS2 = '" & SqlQuote(cboS2.Text) & "'"
        strWrite = strWrite & ", cboS3 = '" & SqlQuote(cboS3.Text) & "'"
        strWrite = strWrite & ", cboS4 = '" & SqlQuote(cboS4.Text) & "'"
        strWrite = strWrite & ", cboS5 = '" & SqlQuote(cboS5.Text) & "'"
        strWrite = strWrite & ", cboS6 = '" & SqlQuote(cboS6.Text) & "'"
        strWrite = strWrite & ", cboS7 = '" & SqlQuote(cboS7.Text) & "'"
        strWrite = strWrite & ", cboS8 = '" & SqlQuote(cboS8.Text) & "'"
        strWrite = strWrite & ", cboS9 = '" & SqlQuote(cboS9.Text) & "'"
        strWrite = strWrite & ", cboS10 = '" & SqlQuote(cboS10.Text) & "'"
        strWrite = strWrite & ", cboS11 = '" & SqlQuote(cboS11.Text) & "'"

        ' Paths are stored untrimmed; quote escaping still applies, so a path containing an
        ' apostrophe is stored with that apostrophe intact.
        strWrite = strWrite & ", Path2_S = '" & SqlQuote(txtPathS2.Text) & "'"
        strWrite = strWrite & ", Path3_S = '" & SqlQuote(txtPathS3.Text) & "'"
        strWrite = strWrite & ", Path4_S = '" & SqlQuote(txtPathS4.Text) & "'"
        strWrite = strWrite & ", Path5_S = '" & SqlQuote(txtPathS5.Text) & "'"
        strWrite = strWrite & ", Path6_S = '" & SqlQuote(txtPathS6.Text) & "'"
        strWrite = strWrite & ", Path7_S = '" & SqlQuote(txtPathS7.Text) & "'"
        strWrite = strWrite & ", Path8_S = '" & SqlQuote(txtPathS8.Text) & "'"
        strWrite = strWrite & ", Path9_S = '" & SqlQuote(txtPathS9.Text) & "'"
        strWrite = strWrite & ", Path10_S = '" & SqlQuote(txtPathS10.Text) & "'"
        strWrite = strWrite & ", Path11_S = '" & SqlQuote(txtPathS11.Text) & "'"

        ' These column names put the underscore before the number (PerforatedS_2), unlike
        ' ActivateLetter2_S above, and the text here must match the table's column names exactly.
        strWrite = strWrite & ", PerforatedS_2 = " & chkPerfS2.Checked
        strWrite = strWrite & ", PerforatedS_3 = " & chkPerfS3.Checked
        strWrite = strWrite & ", PerforatedS_4 = " & chkPerfS4.Checked
        strWrite = strWrite & ", PerforatedS_5 = " & chkPerfS5.Checked
        strWrite = strWrite & ", PerforatedS_6 = " & chkPerfS6.Checked
        strWrite = strWrite & ", PerforatedS_7 = " & chkPerfS7.Checked
        strWrite = strWrite & ", PerforatedS_8 = " & chkPerfS8.Checked
        strWrite = strWrite & ", PerforatedS_9 = " & chkPerfS9.Checked
        strWrite = strWrite & ", PerforatedS_10 = " & chkPerfS10.Checked
        strWrite = strWrite & ", PerforatedS_11 = " & chkPerfS11.Checked

        ' OtherPaperS flags use the same unquoted Boolean text as the perforated flags.
        strWrite = strWrite & ", OtherPaperS_2 = " & chkOtherS2.Checked
        strWrite = strWrite & ", OtherPaperS_3 = " & chkOtherS3.Checked
        strWrite = strWrite & ", OtherPaperS_4 = " & chkOtherS4.Checked
        strWrite = strWrite & ", OtherPaperS_5 = " & chkOtherS5.Checked
        strWrite = strWrite & ", OtherPaperS_6 = " & chkOtherS6.Checked
        strWrite = strWrite & ", OtherPaperS_7 = " & chkOtherS7.Checked
        strWrite = strWrite & ", OtherPaperS_8 = " & chkOtherS8.Checked
        strWrite = strWrite & ", OtherPaperS_9 = " & chkOtherS9.Checked
        strWrite = strWrite & ", OtherPaperS_10 = " & chkOtherS10.Checked
        strWrite = strWrite & ", OtherPaperS_11 = " & chkOtherS11.Checked

        ' Copy counts are written as quoted text without trimming, so they are not checked as
        ' numbers here.
        strWrite = strWrite & ", CopiesS2 = '" & SqlQuote(txtCopiesS2.Text) & "'"
        strWrite = strWrite & ", CopiesS3 = '" & SqlQuote(txtCopiesS3.Text) & "'"
        strWrite = strWrite & ", CopiesS4 = '" & SqlQuote(txtCopiesS4.Text) & "'"
        strWrite = strWrite & ", CopiesS5 = '" & SqlQuote(txtCopiesS5.Text) & "'"
        strWrite = strWrite & ", CopiesS6 = '" & SqlQuote(txtCopiesS6.Text) & "'"
        strWrite = strWrite & ", CopiesS7 = '" & SqlQuote(txtCopiesS7.Text) & "'"
        strWrite = strWrite & ", CopiesS8 = '" & SqlQuote(txtCopiesS8.Text) & "'"
        strWrite = strWrite & ", CopiesS9 = '" & SqlQuote(txtCopiesS9.Text) & "'"
        strWrite = strWrite & ", CopiesS10 = '" & SqlQuote(txtCopiesS10.Text) & "'"
        strWrite = strWrite & ", CopiesS11 = '" & SqlQuote(txtCopiesS11.Text) & "'"

        ' Filtering follows the same rule as in SaveSearches: a single OnlineID row when
        ' p_shoDataBase is above 1, otherwise no WHERE clause.
        If p_shoDataBase > 1 Then strWrite = strWrite & " WHERE OnlineID = '" & SqlQuote(p_strOnlineID(p_shoDataBase)) & "'"

        ' The semicolon is appended after the optional filter, and the finished text is placed
        ' where DatabaseWrite reads it.
        m_strWrite = strWrite & ";"

        ' Sends the single solicitation statement; the cursor is reset on the next line after the
        ' call returns.
        DatabaseWrite()
        Cursor.Current = Cursors.Default

    End Sub
End Class
