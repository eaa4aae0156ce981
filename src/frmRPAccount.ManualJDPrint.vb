' Builds a one-row ManualJD table from the selected debtor's mailing details and balance, then
' prints a Crystal report from it. It also keeps each debtor's payment flags in step with due-date
' edits. ManualJDPrint checks the debtor choice and asks the user to confirm. It then clears
' ManualJD, saves through SaveAll, switches the Windows default printer to the user's pick,
' inserts and rechecks the row, prints the report file named in lblPathName, and restores the old
' default printer. The two TextChanged handlers mark a debtor's letters as changed and set its
' active-payment box from the matching letter checkbox.
Imports GalteVan.RecoveryModule
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are the second debtor's address fields; ManualJDPrint reads them, trimmed, when
    ''' rdoDebtor2 is chosen.
    ''' </summary>
    Friend WithEvents txtD_CITY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtD_ADDRESS2 As System.Windows.Forms.TextBox
    Friend WithEvents txtD_State2 As System.Windows.Forms.TextBox
    Friend WithEvents txtD_Zip2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is written as shown, with apostrophes doubled, into ManualJD.BalanceDue, so
    ''' whatever format the label displays is what the report gets.
    ''' </summary>
    Public WithEvents lblCurrentBalance As System.Windows.Forms.Label
    ''' <summary>
    ''' Payment amount for each debtor; a blank entry is stored as $0.00.
    ''' </summary>
    Friend WithEvents txtPaymentAmount1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPaymentAmount2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Every early exit re-enables the buttons, the letter list and the default cursor, so any new
    ''' exit path must do the same to leave the form usable.
    ''' </summary>
    Private Sub ManualJDPrint()
        Dim shoCounter As Short
        Dim intCopies As Short
        Dim strInsert As String
        Dim strAddress As String
        Dim strOld As String
        Dim intLenOld As Short
        Dim intCntOld As Short
        Dim strNew As String
        Dim strTemp As String
        Dim strAccountName As String
        Dim strAccountAddress As String
        Dim strAccountCity As String
        Dim strAccountState As String
        Dim strAccountZip As String
        Dim shoAmountDue As Single
        Dim strPaymentAmount As String
        Dim intRow As Short
        Dim strID As String
        Cursor.Current = Cursors.WaitCursor
        DisableButtons()
        lstLetters.Enabled = False
        strID = ""
        ' With neither radio chosen there is no debtor whose fields could fill the row.
        If rdoDebtor1.Checked = False And rdoDebtor2.Checked = False Then
            MsgBox("You need to populate a debtor tab and then select your debtor prior to printing (bottom left of the Print Manual Forms tab).")
            EnableButtons()
            lstLetters.Enabled = True
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        If rdoDebtor1.Checked = True Then
            strID = txtIdNumber1.Text
        End If
        If rdoDebtor2.Checked = True Then
            strID = txtIdNumber2.Text
        End If
        ' A chosen debtor tab whose ID number is blank is treated the same as no choice.
        If strID = "" Then
            MsgBox("You need to populate a debtor tab and then select your debtor prior to printing.")
            EnableButtons()
            lstLetters.Enabled = True
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        Dim strPrompt1 As String = "Make sure to turn on your printer and insert the proper paper based on the document that you are going to print.     THIS RECORD WILL BE SAVED PRIOR TO PRINT!"
        Dim strTitle As String
        Dim style As MsgBoxStyle
        style = MsgBoxStyle.OkCancel
        strTitle = "Ready to Save and Print?"
        Dim response As MsgBoxResult
        response = MsgBox(strPrompt1, style, strTitle)
        If response = MsgBoxResult.Cancel Then
            EnableButtons()
            lstLetters.Enabled = True
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        ' ManualJD is emptied first so the report only sees the row inserted below. This happens
        ' before the print dialog, so cancelling there still leaves the table empty and the record
        ' saved.
        strInsert = "DELETE ManualJD.* FROM ManualJD;"
        ' The write connection is reopened when it is closed or broken, a check repeated before
        ' every ExecuteNonQuery in this routine.
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strInsert
        m_commandW.ExecuteNonQuery()

        ' The confirmation prompt promised a save, so SaveAll runs before the printer is picked.
        SaveAll()

        ' The late-bound WScript.Network object switches the Windows default printer, because the
        ' report below is printed without being given a printer name.
        Dim network As Object = CreateObject("WScript.Network")

        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            EnableButtons()
            lstLetters.Enabled = True
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        network.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)
        Cursor.Current = Cursors.WaitCursor
        If rdoDebtor1.Checked = True Then
            strAccountName = Trim(txtD_MAILNAME1.Text)
            strAccountAddress = Trim(txtD_ADDRESS1.Text)
            strAccountCity = Trim(txtD_CITY1.Text)
            strAccountState = Trim(txtD_State1.Text)
            strAccountZip = Trim(txtD_Zip1.Text)
            strPaymentAmount = txtPaymentAmount1.Text
        Else
            strAccountName = Trim(txtD_MAILNAME2.Text)
            strAccountAddress = Trim(txtD_ADDRESS2.Text)
            strAccountCity = Trim(txtD_CITY2.Text)
            strAccountState = Trim(txtD_State2.Text)
            strAccountZip = Trim(txtD_Zip2.Text)
            strPaymentAmount = txtPaymentAmount2.Text
        End If
        ' A blank payment box is stored as $0.00 so the column is never empty text.
        If strPaymentAmount = "" Then
            strPaymentAmount = "$0.00"
        End If
        strPaymentAmount = Replace(strPaymentAmount, "'", "''")
        strOld = strAccountName
        ' Each apostrophe is doubled so the value can sit inside a single-quoted SQL literal. For
        ' example, O'Neil (6 characters) becomes O''Neil (7 characters), the same result the
        ' Replace calls give for the other columns.
        If InStr(strOld, "'") > 0 Then 'Check for apostrophes
            strNew = ""
            intLenOld = Len(strOld)
            intCntOld = 1
            Do While intCntOld <= intLenOld
                strTemp = Mid$(strOld, intCntOld, 1)
                If strTemp = "'" Then
                    strNew = strNew & "'"
                End If
                strNew = strNew & strTemp
                intCntOld = intCntOld + 1
            Loop
            strAccountName = strNew
        End If

        strOld = strAccountAddress
        If InStr(strOld, "'") > 0 Then 'Check for apostrophes
            strNew = ""
            intLenOld = Len(strOld)
            intCntOld = 1
            Do While intCntOld <= intLenOld
                strTemp = Mid$(strOld, intCntOld, 1)
                If strTemp = "'" Then
                    strNew = strNew & "'"
                End If
                strNew = strNew & strTemp
                intCntOld = intCntOld + 1
            Loop
            strAccountAddress = strNew
        End If

        strOld = strAccountCity
        If InStr(strOld, "'") > 0 Then 'Check for apostrophes
            strNew = ""
            intLenOld = Len(strOld)
            intCntOld = 1
            Do While intCntOld <= intLenOld
                strTemp = Mid$(strOld, intCntOld, 1)
                If strTemp = "'" Then
                    strNew = strNew & "'"
                End If
                strNew = strNew & strTemp
                intCntOld = intCntOld + 1
            Loop
            strAccountCity = strNew
        End If

        strOld = strAccountState
        If InStr(strOld, "'") > 0 Then 'Check for apostrophes
            strNew = ""
            intLenOld = Len(strOld)
            intCntOld = 1
            Do While intCntOld <= intLenOld
                strTemp = Mid$(strOld, intCntOld, 1)
                If strTemp = "'" Then
                    strNew = strNew & "'"
                End If
                strNew = strNew & strTemp
                intCntOld = intCntOld + 1
            Loop
            strAccountState = strNew
        End If

        strOld = strAccountZip
        If InStr(strOld, "'") > 0 Then 'Check for apostrophes
            strNew = ""
            intLenOld = Len(strOld)
            intCntOld = 1
            Do While intCntOld <= intLenOld
                strTemp = Mid$(strOld, intCntOld, 1)
                If strTemp = "'" Then
                    strNew = strNew & "'"
                End If
                strNew = strNew & strTemp
                intCntOld = intCntOld + 1
            Loop
            strAccountZip = strNew
        End If


        ' All nine columns are written as quoted text, including the balance and the payment
        ' amount.
        strInsert = "INSERT INTO ManualJD (MailName, Address, City, State, Zip, BalanceDue,"
        strInsert = strInsert & " OnlineID, AccountNumber, PaymentAmount"
        strInsert = strInsert & ") VALUES ("
        strInsert = strInsert & "'" & strAccountName & "', "
        strInsert = strInsert & "'" & strAccountAddress & "', "
        strInsert = strInsert & "'" & strAccountCity & "', "
        strInsert = strInsert & "'" & strAccountState & "', "
        strInsert = strInsert & "'" & strAccountZip & "', "
        strInsert = strInsert & "'" & Replace(lblCurrentBalance.Text, "'", "''") & "', "
        strInsert = strInsert & "'" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "', "
        strInsert = strInsert & "'" & Replace(lblAccountNumber.Text, "'", "''") & "', "
        strInsert = strInsert & "'" & strPaymentAmount & "');"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strInsert
        m_commandW.ExecuteNonQuery()

        ' shoCounter starts at 0, so the UPDATE runs at most 51 times. The loop stops on the first
        ' pass where exactly one row matches the account number and online ID; a match on pass 1
        ' ends it with shoCounter = 1. The SET writes the same account number back, so the row's
        ' data is unchanged.
        Do
            shoCounter += 1
            strInsert = "UPDATE ManualJD"
            strInsert = strInsert & " SET AccountNumber = '" & Replace(lblAccountNumber.Text, "'", "''") & "'"
            strInsert = strInsert & " WHERE AccountNumber = '" & Replace(lblAccountNumber.Text, "'", "''") & "'"
            strInsert = strInsert & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strInsert
            intRow = m_commandW.ExecuteNonQuery
        Loop Until shoCounter > 50 Or intRow = 1
        ' Val returns 0 for blank or non-numeric text, so in those cases one copy is printed and
        ' the box is reset to show 1.
        intCopies = Val(txtCopies.Text)
        If intCopies = 0 Then
            txtCopies.Text = "1"
            intCopies = 1
        End If

        ' Only errors from here on go to Err_Print; earlier database or dialog errors are not
        ' handled in this routine.
        On Error GoTo Err_Print

        reportDocument1.FileName = lblPathName.Text
        ' The arguments are the copy count, collated, and start and end page 0, which prints all
        ' pages.
        reportDocument1.PrintToPrinter(intCopies, True, 0, 0)
Done_Print:
        ' Cleanup runs with errors ignored, so a failing step here cannot leave the form disabled.
        On Error Resume Next
        EnableButtons()
        lstLetters.Enabled = True
        Cursor.Current = Cursors.Default

        ' Puts the Windows default printer back to the name held in m_strOldPrinter.
        network.SetDefaultPrinter(m_strOldPrinter)
        Exit Sub
' Any error while loading or printing the report is shown as an invalid path, whatever its actual
' cause.
Err_Print:
        Dim strMessage As String
        Cursor.Current = Cursors.Default
        strMessage = "You have an invalid path: "
        strMessage = strMessage & lblPathName.Text
        strMessage = strMessage & "  You will need to go to Preferences and check your path."
        MsgBox(strMessage, MsgBoxStyle.Critical)
        Cursor.Current = Cursors.WaitCursor
        ' Resume Done_Print skips the remaining report steps, so buttons are re-enabled and the
        ' default printer is restored even after the message.
        Resume Done_Print
        network.SetDefaultPrinter(m_strOldPrinter)

    End Sub

    ''' <summary>
    ''' A due-date edit flags debtor 1's letters as changed and clears the last due date, unless
    ''' m_shoFromTypeChange is nonzero and the letters ID box is empty. The &gt; "" test is true for
    ''' any non-empty text.
    ''' </summary>
    Private Sub txtDueDate121_TextChanged(sender As Object, e As EventArgs) Handles txtDueDate121.TextChanged
        If m_shoFromTypeChange = 0 Or txtIDNumber1Letters.Text > "" Then
            m_shoDebtor1LettersChanged = 1
            txtLastDueDate1.Text = ""
        End If
        ' The active-payment box is cleared and then set again only when letter 121 is checked, so
        ' it always ends up matching chkLetter121.
        chkActivePayment1.Checked = False
        If chkLetter121.Checked = True Then
            chkActivePayment1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the debtor 1 handler, applied to debtor 2's letters ID, last due date and
    ''' checkboxes.
    ''' </summary>
    Private Sub txtDueDate122_TextChanged(sender As Object, e As EventArgs) Handles txtDueDate122.TextChanged
        If m_shoFromTypeChange = 0 Or txtIDNumber2Letters.Text > "" Then
            m_shoDebtor2LettersChanged = 1
            txtLastDueDate2.Text = ""
        End If
        chkActivePayment2.Checked = False
        If chkLetter122.Checked = True Then
            chkActivePayment2.Checked = True
        End If
    End Sub

End Class
