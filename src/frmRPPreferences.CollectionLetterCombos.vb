' Maps collection-letter choices in combo boxes to report file paths, and opens a sample PDF for a
' chosen letter. PopCollectionLetter_2_11 builds a table that starts at entry 1, holding display
' names and report paths. It fills ten combos with the names and stores the paths in the form's
' m_strCollectionPath array. The cboC7–cboC11 handlers turn a combo's zero-based selection back
' into a table entry by adding one, then show that path in the matching text box, so the table
' must be filled before those selections are handled. The twelfth combo maps its rows to statement
' reports through its own fixed Select Case. The link handlers read a path text box, reduce it to
' the bare report name, and open a PDF of that name from a fixed web address.
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank separator row has empty Text, so selecting it clears the path box. Any other row
    ''' reads the shared path table at SelectedIndex + 1, because the table starts at entry 1 while
    ''' combo indexes start at 0. For example, the first row (index 0) reads entry 1, the Demand 2
    ''' Style 1 report. The "California" heading row has text but a stored path of "", so it also
    ''' leaves the box empty. sender is used late-bound, so Text and SelectedIndex are resolved at
    ''' run time.
    ''' </summary>
    Private Sub cboC7_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboC7.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC7.Text = ""
        Else
            txtPathC7.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for cboC7, writing into txtPathC8. It is only correct while cboC8 holds the
    ''' same rows, in the same order, as the path table.
    ''' </summary>
    Private Sub cboC8_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboC8.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC8.Text = ""
        Else
            txtPathC8.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for cboC7, writing into txtPathC9 and relying on the same row order.
    ''' </summary>
    Private Sub cboC9_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboC9.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC9.Text = ""
        Else
            txtPathC9.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for cboC7, writing into txtPathC10 and relying on the same row order.
    ''' </summary>
    Private Sub cboC10_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboC10.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC10.Text = ""
        Else
            txtPathC10.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for cboC7, writing into txtPathC11 and relying on the same row order.
    ''' </summary>
    Private Sub cboC11_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboC11.SelectedIndexChanged
        If sender.Text = "" Then
            txtPathC11.Text = ""
        Else
            txtPathC11.Text = m_strCollectionPath(sender.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Each entry raises i before it is written, so entries run from 1 to 59 and slot 0 of both
    ''' arrays is never filled. That offset is why the selection handlers add one to SelectedIndex.
    ''' Blank entries act as separator rows, and the "California" entry is a heading with no path.
    ''' </summary>
    Private Sub PopCollectionLetter_2_11()
        ' Indexes 0 to 100 are available; the list below uses 1 to 59.
        Dim strC(100) As String
        ' i starts at 0, so the first increment makes the first entry number 1.
        Dim x, i As Short

        ' Clearing first lets the list be rebuilt without doubling the rows in each combo.
        cboC2.Items.Clear()
        cboC3.Items.Clear()
        cboC4.Items.Clear()
        cboC5.Items.Clear()
        cboC6.Items.Clear()
        cboC7.Items.Clear()
        cboC8.Items.Clear()
        cboC9.Items.Clear()
        cboC10.Items.Clear()
        cboC11.Items.Clear()

        ' The name and the path share the same i, which keeps row position and path number paired.
        ' Inserting or removing an entry shifts every later row in all ten combos.
        i += 1
        strC(i) = "Demand 2 - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandC2.rpt"
        i += 1
        strC(i) = "Demand 2 - Style 2 - No Make Check Payable"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandC4.rpt"
        i += 1
        strC(i) = "Demand 2 - Style 3"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandC6.rpt"
        i += 1
        strC(i) = "Demand 2 - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandCH2.rpt"
        i += 1
        strC(i) = "Demand 2 - Custom Header; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandCH4.rpt"
        i += 1
        strC(i) = "Demand 2 - Custom Header; Style 3"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandCH6.rpt"
        i += 1
        ' Separator entry with an empty name and path; selecting it clears the path box.
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Demand 2 - Perforated Paper; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandCP2.rpt"
        i += 1
        strC(i) = "Demand 2 - Perforated Paper; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandCP4.rpt"
        i += 1
        strC(i) = "Demand 2 - Perforated Paper; Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandCPH2.rpt"
        i += 1
        strC(i) = "Demand 2 - Perforated Paper; Custom Header; Style 2"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptDemandCPH4.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Letter - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptLetterC1.rpt"
        i += 1
        strC(i) = "Letter - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptLetterCH1.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "NFS Demand - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandC1.rpt"
        i += 1
        strC(i) = "NFS Demand - Style 2 - No Make Check Payable"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandC2.rpt"
        i += 1
        strC(i) = "NFS Demand - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandCH1.rpt"
        i += 1
        strC(i) = "NFS Demand - Custom Header; Style 2 -No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNSFDemandCH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Notice of Action - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionC1.rpt"
        i += 1
        strC(i) = "Notice of Action - Style 2 - No Make Check Payable"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionC2.rpt"
        i += 1
        strC(i) = "Notice of Action - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionCH1.rpt"
        i += 1
        strC(i) = "Notice of Action - Custom Header; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptNoticeOfActionCH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Payment Offer - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferC1.rpt"
        i += 1
        strC(i) = "Payment Offer - Style 2 - No Make Check Payable"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferC2.rpt"
        i += 1
        strC(i) = "Payment Offer - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferCH1.rpt"
        i += 1
        strC(i) = "Payment Offer - Custom Header; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferCH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Payment Offer - Perforated Paper; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferCP1.rpt"
        i += 1
        strC(i) = "Payment Offer - Perforated Paper; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferCP2.rpt"
        i += 1
        strC(i) = "Payment Offer - Perforated Paper; Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferCPH1.rpt"
        i += 1
        strC(i) = "Payment Offer - Perforated Paper; Custom Header; Style 2"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPaymentOfferCPH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Payroll Deduction - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeduction1.rpt"
        i += 1
        strC(i) = "Payroll Deduction - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeductionH1.rpt"
        i += 1
        strC(i) = "Payroll Deduction - Style 2"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeduction2.rpt"
        i += 1
        strC(i) = "Payroll Deduction - Custom Header; Style 2"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptPayrollDeductionH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Right to Cure - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureC1.rpt"
        i += 1
        strC(i) = "Right to Cure - Style 2 - No Make Check Payable"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureC2.rpt"
        i += 1
        strC(i) = "Right to Cure - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureCH1.rpt"
        i += 1
        strC(i) = "Right to Cure - Custom Header; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptRightToCureCH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Settlement Offer - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferC1.rpt"
        i += 1
        strC(i) = "Settlement Offer - Style 2 - No Make Check Payable"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferC2.rpt"
        i += 1
        strC(i) = "Settlement Offer - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferCH1.rpt"
        i += 1
        strC(i) = "Settlement Offer - Custom Header; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferCH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "Settlement Offer - Perforated Paper; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferCP1.rpt"
        i += 1
        strC(i) = "Settlement Offer - Perforated Paper; Style 2 - No Check"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferCP2.rpt"
        i += 1
        strC(i) = "Settlement Offer - Perforated Paper; Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferCPH1.rpt"
        i += 1
        strC(i) = "Settlement Offer - Perforated Paper; Custom Header; Style 2"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\Scheduled Letters\SrptSettlementOfferCPH2.rpt"
        i += 1
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        ' Two blank entries in a row give a double gap before the heading that follows.
        strC(i) = ""
        m_strCollectionPath(i) = ""
        i += 1
        ' Heading row; its text is not empty but its path is, so selecting it shows no path.
        strC(i) = "California"
        m_strCollectionPath(i) = ""
        i += 1
        strC(i) = "CA Demand - Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\California\SrptCADemandC1.rpt"
        i += 1
        strC(i) = "CA Demand - Custom Header; Style 1"
        m_strCollectionPath(i) = "C:\DraraFen\Letters\California\SrptCADemandCH1.rpt"


        ' The same names go into all ten combos in the same order, so row k-1 in any of them
        ' matches entry k of the path table. Only entries 1 to i are added, so the unused slots of
        ' strC never appear.
        For x = 1 To i
            cboC2.Items.Add(strC(x))
            cboC3.Items.Add(strC(x))
            cboC4.Items.Add(strC(x))
            cboC5.Items.Add(strC(x))
            cboC6.Items.Add(strC(x))
            cboC7.Items.Add(strC(x))
            cboC8.Items.Add(strC(x))
            cboC9.Items.Add(strC(x))
            cboC10.Items.Add(strC(x))
            cboC11.Items.Add(strC(x))
        Next
    End Sub

    ''' <summary>
    ''' Case numbers are SelectedIndex + 1, so the first row is Case 1, giving SrptStatementC1.rpt.
    ''' Cases 5, 10 and 15 set an empty path, so selecting those rows clears the box just as an
    ''' empty selection does.
    ''' </summary>
    Private Sub cboC12_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboC12.SelectedIndexChanged
        ' Starting from the selected text lets an empty selection be detected before any mapping.
        Dim strFile As String = sender.Text
        If strFile = "" Then
            txtPathC12.Text = ""
        Else
            Select Case sender.SelectedIndex + 1
                Case 1
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementC1.rpt"
                Case 2
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementC2.rpt"
                Case 3
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementC3.rpt"
                Case 4
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementC4.rpt"
                Case 5
                    strFile = ""
                Case 6
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCH1.rpt"
                Case 7
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCH2.rpt"
                Case 8
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCH3.rpt"
                Case 9
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCH4.rpt"
                Case 10
                    strFile = ""
                Case 11
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCP1.rpt"
                Case 12
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCP2.rpt"
                Case 13
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCP3.rpt"
                Case 14
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCP4.rpt"
                Case 15
                    strFile = ""
                Case 16
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCPH1.rpt"
                Case 17
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCPH2.rpt"
                Case 18
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCPH3.rpt"
                Case 19
                    strFile = "C:\DraraFen\Letters\Scheduled Letters\SrptStatementCPH4.rpt"
            End Select
            ' Trim removes any leading or trailing spaces before the path is shown.
            txtPathC12.Text = Trim(strFile)
        End If
    End Sub

    ''' <summary>
    ''' Opens the sample for the letter whose path is in txtPathC1. An empty box only shows a prompt
    ''' and launches nothing.
    ''' </summary>
    Private Sub LinkCboC1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboC1.LinkClicked
        Dim strFileName As String

        strFileName = txtPathC1.Text
        If strFileName = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
        Else
            ' The wait cursor is reset below on both outcomes, because the Catch reports the error
            ' without leaving the method.
            Cursor.Current = Cursors.WaitCursor

            ' Repeatedly drops everything up to and including the first backslash, leaving only
            ' the file name. For example, C:\DraraFen\Letters\Scheduled Letters\SrptDemandC2.rpt
            ' becomes SrptDemandC2.rpt.
            Do
                ' The Do body runs once before the test, so this check stops a path with no
                ' backslash from being cut on that first pass.
                If InStr(strFileName, "\") > 0 Then
                    ' InStr counts from 1. For C:\a\b.rpt (length 10, first backslash at 3), Right
                    ' keeps 10 - 3 = 7 characters, a\b.rpt, and the next pass leaves b.rpt.
                    strFileName = Microsoft.VisualBasic.Right(strFileName, Len(strFileName) - InStr(strFileName, "\"))
                End If
            Loop Until InStr(strFileName, "\") = 0

            'Remove the ".rpt" from the end 
            strFileName = System.IO.Path.GetFileNameWithoutExtension(strFileName)
            ' The extension is dropped whatever its length, so SrptDemandC2.rpt becomes
            ' SrptDemandC2 and the request is for SrptDemandC2.pdf.
            strFileName = "http://www.sampleletters.example/SampleLetters/" & strFileName & ".pdf"

            ' Process.Start hands the address to the system's default handler. Any exception
            ' raised while starting it is reported as the letter having no sample.
            Try
                Process.Start(strFileName)
            Catch ex As Exception
                MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
            End Try
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same steps as LinkCboC1, reading whatever path is in txtPathC2. That box must hold a full
    ''' path ending in a file name for the built address to match a sample.
    ''' </summary>
    Private Sub LinkCboC2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboC2.LinkClicked
        Dim strFileName As String

        ' An empty box here means no letter is selected, because separator and heading rows leave
        ' the path blank.
        strFileName = txtPathC2.Text
        If strFileName = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
        Else
            Cursor.Current = Cursors.WaitCursor

            ' Strips folders the same way as in LinkCboC1. A path without a backslash passes
            ' through unchanged.
            Do
                If InStr(strFileName, "\") > 0 Then
                    strFileName = Microsoft.VisualBasic.Right(strFileName, Len(strFileName) - InStr(strFileName, "\"))
                End If
            Loop Until InStr(strFileName, "\") = 0

            'Remove the ".rpt" from the end 
            strFileName = System.IO.Path.GetFileNameWithoutExtension(strFileName)
            ' The sample address uses the report name with its extension replaced by .pdf, so
            ' SrptDemandC4.rpt asks for SrptDemandC4.pdf.
            strFileName = "http://www.sampleletters.example/SampleLetters/" & strFileName & ".pdf"

            ' A failed launch falls through to the message below, and the cursor is still reset
            ' afterwards.
            Try
                Process.Start(strFileName)
            Catch ex As Exception
                MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
            End Try
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same steps as LinkCboC1, reading the path in txtPathC3.
    ''' </summary>
    Private Sub LinkCboC3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboC3.LinkClicked
        Dim strFileName As String

        strFileName = txtPathC3.Text
        If strFileName = "" Then
            MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
        Else
            Cursor.Current = Cursors.WaitCursor

            ' Folder stripping as in LinkCboC1.
            Do
                If InStr(strFileName, "\") > 0 Then
                    strFileName = Microsoft.VisualBasic.Right(strFileName, Len(strFileName) - InStr(strFileName, "\"))
                End If
            Loop Until InStr(strFileName, "\") = 0

            'Remove the ".rpt" from the end 
            strFileName = System.IO.Path.GetFileNameWithoutExtension(strFileName)
            ' Same address pattern, built from the bare report name.
            strFileName = "http://www.sampleletters.example/SampleLetters/" & strFileName & ".pdf"

            ' Errors from the launch are shown as the no-sample message rather than ending the
            ' handler.
            Try
                Process.Start(strFileName)
            Catch ex As Exception
                MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
            End Try
            Cursor.Current = Cursors.Default
        End If
    End Sub

End Class
