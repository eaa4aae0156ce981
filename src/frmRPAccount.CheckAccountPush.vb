' Holds helper routines for the account form. One routine escapes apostrophes by doubling them in
' a long list of case, party, court and attorney text fields. Another rewrites boolean literals in
' the shared SQL string m_strSQL into quoted text. The rest are UI handlers: they open mail links
' and letter documents through the shell, remove a creditor and move creditor 2 into slot 1,
' unlock notes for admins, switch the court and judgment controls between collection and judgment
' mode, and run timers for a progress bar and a blinking panel. The creditor handlers keep the
' flag m_shoIsRemove at 1 while they reset the creditor slots and clear it afterwards.
Imports System.ServiceProcess
Imports System.Management
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits each listed member variable in place. Every apostrophe is doubled, which is the
    ''' standard way to place text inside a single-quoted SQL literal, so "O'Brien" becomes
    ''' "O''Brien". The method is not idempotent: calling it a second time doubles the quotes again,
    ''' giving "O''''Brien". Only values that contain an apostrophe are rebuilt.
    ''' </summary>
    Private Sub CheckAccountPush()
        Dim strOut As String
        ' strIn and strOut are reused by every block below. Each block loads its own field into
        ' strIn and resets strOut before using it, so no block depends on another.
        Dim strIn As String = m_strCaseNumber
        ' InStr returns 0 when there is no apostrophe and also for an empty string, so those
        ' values are never rebuilt.
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            ' Mid is 1-based, so the loop runs from 1 to Len. The Short counter limits the loop to
            ' strings of at most 32767 characters.
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    ' The extra apostrophe is appended before the character itself, so each single
                    ' quote is written out twice in a row.
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            ' The result is written back to the member variable, so later code that builds SQL
            ' reads the escaped value.
            m_strCaseNumber = strOut
        End If

        ' This block and the next give the same treatment to the two agreement-name fields.
        strIn = m_strJC_Agreement_Name
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strJC_Agreement_Name = strOut
        End If

        strIn = m_strJD_Agreement_Name
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strJD_Agreement_Name = strOut
        End If

        ' The three plaintiff name lines are escaped here and in the next two blocks.
        strIn = m_strPNAMELINE1
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strPNAMELINE1 = strOut
        End If

        strIn = m_strPNAMELINE2
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strPNAMELINE2 = strOut
        End If

        strIn = m_strPNAMELINE3
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strPNAMELINE3 = strOut
        End If

        ' Plaintiff address lines one through three follow.
        strIn = m_strPLAIN1ADDRESS
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strPLAIN1ADDRESS = strOut
        End If

        strIn = m_strPLAIN2ADDRESS
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strPLAIN2ADDRESS = strOut
        End If

        strIn = m_strPLAIN3ADDRESS
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strPLAIN3ADDRESS = strOut
        End If

        ' The defendant name lines come next, with the same doubling rule.
        strIn = m_strDNAMELINE1
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strDNAMELINE1 = strOut
        End If

        strIn = m_strDNAMELINE2
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strDNAMELINE2 = strOut
        End If

        strIn = m_strDNAMELINE3
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strDNAMELINE3 = strOut
        End If

        ' The three defendant address fields are handled in the same way.
        strIn = m_strDEF1ADDRESS
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strDEF1ADDRESS = strOut
        End If

        strIn = m_strDEF2ADDRESS
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strDEF2ADDRESS = strOut
        End If

        strIn = m_strDEF3ADDRESS
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strDEF3ADDRESS = strOut
        End If

        ' The court, county prefix, postfix, county and state text fields all go through the same
        ' loop.
        strIn = m_strCOURT
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strCOURT = strOut
        End If

        strIn = m_strCOUNTY_PREFIX
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strCOUNTY_PREFIX = strOut
        End If

        strIn = m_strCOUNTY_POSTFIX
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strCOUNTY_POSTFIX = strOut
        End If

        strIn = m_strCOUNTY
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strCOUNTY = strOut
        End If

        strIn = m_strSTATE
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strSTATE = strOut
        End If

        ' Free-text fields such as the default judgment and remarks are more likely than short
        ' codes to contain apostrophes.
        strIn = m_strDefaultJudgment
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strDefaultJudgment = strOut
        End If

        strIn = m_strRemarks
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strRemarks = strOut
        End If

        ' Next come the creditor display name and then the attorney name, address and phone.
        strIn = m_strCreditor1IDName
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strCreditor1IDName = strOut
        End If

        strIn = m_strAttorney
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strAttorney = strOut
        End If

        strIn = m_strAttorneyAddress
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strAttorneyAddress = strOut
        End If

        strIn = m_strAttorneyPhone
        If InStr(strIn, "'") > 0 Then
            strOut = ""
            For i As Short = 1 To Len(strIn)
                Dim strChar As String = Mid(strIn, i, 1)
                If strChar = "'" Then
                    strOut = strOut & "'"
                End If
                strOut = strOut & strChar
            Next i
            m_strAttorneyPhone = strOut
        End If
    End Sub

    ''' <summary>
    ''' An empty address exits before the link is marked as visited. Otherwise the address is passed
    ''' to the shell as a mailto URI, which opens the default mail handler, and any failure shows a
    ''' message instead of throwing.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        If txtC_PrimaryEmail1.Text = "" Then
            Exit Sub
        End If

        Try
            LinkLabel5.LinkVisited = True
            System.Diagnostics.Process.Start("mailto: " & txtC_PrimaryEmail1.Text)
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the first email link, but for the second primary email box.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        If txtC_PrimaryEmail2.Text = "" Then
            Exit Sub
        End If

        Try
            LinkLabel6.LinkVisited = True
            System.Diagnostics.Process.Start("mailto: " & txtC_PrimaryEmail2.Text)
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the progress bar forward one step per tick and wraps to 0 after 100, so a value of 100
    ''' goes to 101 and is reset to 0. This keeps Value inside the control's default 0 to 100 range,
    ''' where an out-of-range value would throw.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs)
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > 100 Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
    End Sub

    ''' <summary>
    ''' Clears creditor slot 1. If a second creditor exists, it is promoted into slot 1 and slot 2
    ''' is emptied. m_shoIsRemove stays at 1 for the whole reset sequence and returns to 0 before
    ''' UpdatePayments recalculates.
    ''' </summary>
    Private Sub cmdRemoveCreditor1_Click(sender As System.Object, e As System.EventArgs) Handles cmdRemoveCreditor1.Click
        m_shoIsRemove = 1

        NewCreditor1()
        txtCreditorsIDName1.Text = "Unassigned Creditor"

        ' A string comparison with "" is true for any non-empty ID, so promotion happens only when
        ' slot 2 holds a creditor.
        If m_strCreditor2ID > "" Then
            txtCreditorID1.Text = m_strCreditor2ID
            ' m_strCreditor1ID must be set before PopulateCreditor1 runs. The promoted name and
            ' judgment ID are then copied from the fields that call fills.
            m_strCreditor1ID = m_strCreditor2ID

            m_strCreditor2ID = ""
            txtJudgmentCreditor2ID.Text = ""
            NewCreditor2()
            txtCreditorsIDName2.Text = ""

            PopulateCreditor1()
            txtCreditorsIDName1.Text = txtC_CreditorsIDName1.Text
            txtJudgmentCreditor1ID.Text = m_strCreditor1ID
        End If
        m_shoIsRemove = 0
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Empties only the second creditor slot. Unlike removing creditor 1, it does not call
    ''' UpdatePayments.
    ''' </summary>
    Private Sub cmdRemoveCreditor2_Click(sender As System.Object, e As System.EventArgs) Handles cmdRemoveCreditor2.Click
        m_shoIsRemove = 1

        NewCreditor2()
        txtCreditorsIDName2.Text = ""
        m_strCreditor2ID = ""

        m_shoIsRemove = 0
    End Sub

    ''' <summary>
    ''' Builds the location of letter 1 and asks the shell to open it. When p_shoDataBase is 1, the
    ''' stored path is used directly, or the documents folder plus the file name when the path reads
    ''' "Local". Otherwise the file name is appended to the row's HTTP server, or to m_strHttpServer
    ''' when that label is empty.
    ''' </summary>
    Private Sub cmdOpenLetter1_Click(sender As System.Object, e As System.EventArgs) Handles cmdOpenLetter1.Click
        If lblLetterPath1.Text = "" Then Exit Sub

        cmdOpenLetter1.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Panel4.Visible = True
        ' DoEvents lets the wait panel and the disabled button repaint before Process.Start, which
        ' can take a moment.
        Application.DoEvents()

        Dim strPathName As String
        If p_shoDataBase = 1 Then
            strPathName = lblLetterPath1.Text
            If lblLetterPath1.Text = "Local" Then
                strPathName = p_strDocsPath & lblOnlineDocName1.Text
            End If
        Else
            If lblHttpServer1.Text > "" Then
                strPathName = lblHttpServer1.Text & lblOnlineDocName1.Text
            Else
                strPathName = m_strHttpServer & lblOnlineDocName1.Text
            End If
        End If
        ' Because the catch only shows a message, the button, panel and cursor below are always
        ' restored, even when opening fails.
        Try
            System.Diagnostics.Process.Start(strPathName)
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
        cmdOpenLetter1.Enabled = True
        Panel4.Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves everything before opening the file at lblPathName, so the saved state is current when
    ''' the document opens. The buttons stay disabled while this runs.
    ''' </summary>
    Private Sub cmdOpenLetter3_Click(sender As System.Object, e As System.EventArgs) Handles cmdOpenLetter3.Click
        Cursor.Current = Cursors.WaitCursor
        DisableButtons()

        SaveAll()

        Try
            System.Diagnostics.Process.Start(Trim(lblPathName.Text))
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try

        EnableButtons()
    End Sub

    ''' <summary>
    ''' Rewrites bare boolean literals in m_strSQL as quoted strings. It searches case-insensitively
    ''' but writes uppercase replacements. Each label loops with GoTo until no match remains. This
    ''' ends because a replacement such as "= 'TRUE'" no longer contains "= TRUE". Only the exact
    ''' spacing shown is matched, so "=TRUE" is left alone.
    ''' </summary>
    Private Sub OnlineSQL()
Convert:
        Dim returnValue As Short = InStr(UCase(m_strSQL), "= TRUE")
        If returnValue > 0 Then
            ' Right keeps the text after the 6-character match. For "A = TRUE", Len is 8 and the
            ' match starts at 3. Left(2) gives "A ", Right(8-3-5=0) gives "", and the result is "A
            ' = 'TRUE'".
            m_strSQL = Strings.Left(m_strSQL, returnValue - 1) & "= 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - returnValue - 5)
            GoTo Convert
        End If
Convert2:
        returnValue = InStr(UCase(m_strSQL), ", TRUE")
        If returnValue > 0 Then
            m_strSQL = Strings.Left(m_strSQL, returnValue - 1) & ", 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - returnValue - 5)
            GoTo Convert2
        End If
Convert3:
        returnValue = InStr(UCase(m_strSQL), "= FALSE")
        If returnValue > 0 Then
            ' "= FALSE" is 7 characters, so the offset here is 6 instead of 5.
            m_strSQL = Strings.Left(m_strSQL, returnValue - 1) & "= 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - returnValue - 6)
            GoTo Convert3
        End If
Convert4:
        returnValue = InStr(UCase(m_strSQL), ", FALSE")
        If returnValue > 0 Then
            m_strSQL = Strings.Left(m_strSQL, returnValue - 1) & ", 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - returnValue - 6)
            GoTo Convert4
        End If
Convert5:
        returnValue = InStr(UCase(m_strSQL), "<> FALSE")
        If returnValue > 0 Then
            ' "<> FALSE" is 8 characters, hence the offset of 7. It does not collide with the "=
            ' FALSE" pass, because "<>" contains no "=" followed by a space.
            m_strSQL = Strings.Left(m_strSQL, returnValue - 1) & "<> 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - returnValue - 7)
            GoTo Convert5
        End If
    End Sub

    ''' <summary>
    ''' Shared by both remarks boxes. sender is an Object, so ReadOnly is reached through late
    ''' binding. Boxes that are already editable return at once. Non-admins get no prompt, and their
    ''' boxes stay read-only.
    ''' </summary>
    Private Sub MemoFields_Click(sender As System.Object, e As System.EventArgs) Handles txtDebtorRemarks1.Click, txtDebtorRemarks2.Click
        If sender.ReadOnly = False Then Exit Sub
        If m_shoIsAdmin = 1 Then
            Dim Msg As String, Title As String
            Dim Style As MsgBoxStyle
            Dim Response As MsgBoxResult
            Msg = "Do you want to make changes to notes?"    ' Define message.
            ' vbDefaultButton2 makes No the default, so pressing Enter leaves the notes locked.
            Style = vbYesNo Or vbCritical Or vbDefaultButton2    ' Define buttons.
            Title = "Make changes to notes?"    ' Define title.
            ' Display message.
            Response = MsgBox(Msg, Style, Title)
            If Response = vbNo Then    ' User chose No.
                Exit Sub
            End If
            sender.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Switches the court and judgment controls between collection mode and judgment mode, and
    ''' shows the matching amount and date labels. In collection mode every court, county, party and
    ''' cost field is disabled.
    ''' </summary>
    Private Sub SetCollectionJudgmentLabels()
        If rdoCollection.Checked = True Then

            lblAmountJ.Visible = False
            lblDateJ.Visible = False

            txtCourtCost.Enabled = False
            chkCourtCostInterest.Enabled = False
            txtPreJudgmentInterest.Enabled = False
            txtCountyPrefix.Enabled = False
            cboCounty.Enabled = False
            txtCounty.Enabled = False
            cboJudgeType.Enabled = False
            txtCollected.Enabled = False
            txtCourtOrderedPayment.Enabled = False
            txtCountyPostfix.Enabled = False
            cboCourt.Enabled = False
            txtCourtAddress.Enabled = False
            txtState.Enabled = False
            cboStateName.Enabled = False

            txtCostsPerC1.Enabled = False
            txtCostsPerC2.Enabled = False

            cboPNameLine1.Enabled = False
            cboPNameLine2.Enabled = False
            cboPNameLine3.Enabled = False

            cboPlain1Address.Enabled = False
            cboPlain2Address.Enabled = False
            cboPlain3Address.Enabled = False

            cboDNameLine1.Enabled = False
            cboDNameLine2.Enabled = False
            cboDNameLine3.Enabled = False

            cboDef1Address.Enabled = False
            cboDef2Address.Enabled = False
            cboDef3Address.Enabled = False


            lblAmountC.Visible = True
            lblDateC.Visible = True

        Else

            lblAmountC.Visible = False
            lblDateC.Visible = False

            lblAmountJ.Visible = True
            lblDateJ.Visible = True


            txtPreJudgmentInterest.Enabled = True
            txtCourtCost.Enabled = True
            chkCourtCostInterest.Enabled = True
            txtCountyPrefix.Enabled = True
            cboCounty.Enabled = True
            txtCounty.Enabled = True
            cboJudgeType.Enabled = True
            txtCollected.Enabled = True
            txtCourtOrderedPayment.Enabled = True
            txtCountyPostfix.Enabled = True
            cboCourt.Enabled = True
            txtCourtAddress.Enabled = True
            txtState.Enabled = True
            cboStateName.Enabled = True

            cboPNameLine1.Enabled = True
            cboPNameLine2.Enabled = True
            cboPNameLine3.Enabled = True

            cboPlain1Address.Enabled = True
            cboPlain2Address.Enabled = True
            cboPlain3Address.Enabled = True

            cboDNameLine1.Enabled = True
            cboDNameLine2.Enabled = True
            cboDNameLine3.Enabled = True

            cboDef1Address.Enabled = True
            cboDef2Address.Enabled = True
            cboDef3Address.Enabled = True


            ' The costs-per fields are enabled only for accounts whose number does not start with
            ' "RPS" in any letter case. For an RPS account in judgment mode, these fields keep
            ' whatever state they already had, such as disabled from an earlier collection-mode
            ' call.
            If UCase(Strings.Left(lblAccountNumber.Text, 3)) <> "RPS" Then

                txtCostsPerC1.Enabled = True
                txtCostsPerC2.Enabled = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Makes the percent panel blink for admins. Ticks 1 to 6 switch it hidden, shown, hidden,
    ''' shown, hidden, shown. Tick 7 stops the timer and hides it. The counter is not reset here, so
    ''' any tick after the sixth goes straight to the stop branch.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' For non-admins, every tick just keeps the panel and its label hidden. The timer itself
        ' is not stopped on this path.
        If m_shoIsAdmin = 0 Then
            pnlYourPercent.Visible = False
            lblYourPercent1.Visible = False
            Exit Sub
        End If

        m_shoTimer1 = m_shoTimer1 + 1
        If m_shoTimer1 = 1 Then pnlYourPercent.Visible = False
        If m_shoTimer1 = 2 Then pnlYourPercent.Visible = True

        If m_shoTimer1 = 3 Then pnlYourPercent.Visible = False
        If m_shoTimer1 = 4 Then pnlYourPercent.Visible = True

        If m_shoTimer1 = 5 Then pnlYourPercent.Visible = False
        If m_shoTimer1 = 6 Then pnlYourPercent.Visible = True

        If m_shoTimer1 > 6 Then
            Timer1.Enabled = False
            pnlYourPercent.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Clicking either percent label ends the blinking early by stopping the timer and hiding the
    ''' panel.
    ''' </summary>
    Private Sub lblYourPercent_Click(sender As System.Object, e As System.EventArgs) Handles lblYourPercent.Click, lblYourPercent1.Click
        Timer1.Enabled = False
        pnlYourPercent.Visible = False
    End Sub

End Class
