' Supports a preferences form: it opens sample letters on a web host, escapes apostrophes in
' stored company and letter settings, closes database connections and starts online database
' creation. The sample-letter links work from a report file path. They take the path from the list
' box or from a text box, strip the folders and extension, and open the matching PDF address in
' the default browser. The cboJ13 and cboC13 handlers fill those path text boxes from the combo
' selection, so the matching Link handler depends on them having run first. CheckCompany rewrites
' the module-level string fields in place. Option Strict Off is required because the combo
' handlers read Text and SelectedIndex from a late-bound sender typed as Object.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.ServiceProcess


Partial Public Class frmRPPreferences
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Every string field from here through m_strEnvelopeReturnName is rewritten by CheckCompany,
	''' which doubles each apostrophe in place, so after it runs these hold escaped text rather than
	''' the raw values.
	''' </summary>
	Dim m_strComputerName As String
	Dim m_strAffiliation As String
	Dim m_strAgreeDays As String
	Dim m_strAgreeCompany As String
	Dim m_strAgreeState As String
	Dim m_strAgreeType As String
	Dim m_strCompany_Name As String
	Dim m_strCompany_Contact As String
	Dim m_strCompany_Address1 As String
	Dim m_strCompany_Address2 As String
	Dim m_strCompany_Phone1 As String
	Dim m_strCompany_Phone2 As String
	Dim m_strCompany_Fax As String
	Dim m_strCompany_WebSite As String
	Dim m_strCompany_Email As String
	Dim m_strCoNameLH As String
	Dim m_strContactLH As String
	Dim m_strAddress1LH As String
	Dim m_strAddress2LH As String
	Dim m_strPhoneLH As String
	Dim m_strWebsiteLH As String
	Dim m_strEnvelopeReturnName As String
	''' <summary>
	''' cmdCreate_Click hides the create button only when this equals 1 after CreateOnlineDB
	''' returns; any other value leaves the button disabled but visible.
	''' </summary>
	Dim m_shoOnlineDBCreated As Short
	
    ''' <summary>
    ''' When ticked, cmdCreate_Click calls CreateOnlineDB without requiring a connection string, the
    ''' same as chkRPSData.
    ''' </summary>
    Friend WithEvents chkHostMibelio As System.Windows.Forms.CheckBox
	
	''' <summary>
	''' Builds a sample PDF address from the report selected in lstMrpt and applies several name
	''' rewrites first. For example, "C:\Letters\Demand2JC.rpt" becomes "Demand2JC" after folders
	''' and the extension are removed, then "Demand1JC" after the JC rewrite, and finally opens
	''' .../SampleLetters/Demand1JC.pdf.
	''' </summary>
	Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
	    Dim strSample As String
	    Dim strAnother As String
	    Dim strLetter As String
	    Dim iPos As Integer
	    strSample = lstMrpt.Text
	    If strSample = "" Then
	        MsgBox("You need to select a document or letter from list at left!", MsgBoxStyle.Information)
	        Exit Sub
	    End If
	    ' The wait cursor is set only after the empty check, so the early exit never leaves it
	    ' showing.
	    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
	    ' Each pass drops everything up to and including the first backslash, so only the file
	    ' name remains once no backslash is left.
	    Do Until InStr(strSample, "\") = 0
	        strSample = Microsoft.VisualBasic.Right(strSample, Len(strSample) - InStr(strSample, "\"))
	    Loop 
	    ' Removes the last four characters, which assumes a dot plus a three-letter extension such
	    ' as ".rpt".
	    strSample = Microsoft.VisualBasic.Left(strSample, Len(strSample) - 4)
	    ' Removes the H of the first "JH". Left keeps text through the J, and Right skips one
	    ' character. For example, "ABJHX" has "JH" at position 3, which gives "ABJ" plus "X" =
	    ' "ABJX".
	    If InStr(strSample, "JH") > 0 Then
	        strAnother = Microsoft.VisualBasic.Left(strSample, InStr(strSample, "JH"))
	        strSample = strAnother & Microsoft.VisualBasic.Right(strSample, Len(strSample) - Len(strAnother) - 1)
	    End If
	    ' Replaces the first "2JC" with "1JC". The prefix plus "1JC" is as long as the prefix plus
	    ' the original match, so Right picks up exactly the text after it. The 3JC and 4JC blocks
	    ' below work the same way, and each changes only the first occurrence.
	    If InStr(strSample, "2JC") > 0 Then
	        strAnother = Microsoft.VisualBasic.Left(strSample, InStr(strSample, "2JC") - 1) & "1JC"
	        strSample = strAnother & Microsoft.VisualBasic.Right(strSample, Len(strSample) - Len(strAnother))
	    End If
	    If InStr(strSample, "3JC") > 0 Then
	        strAnother = Microsoft.VisualBasic.Left(strSample, InStr(strSample, "3JC") - 1) & "1JC"
	        strSample = strAnother & Microsoft.VisualBasic.Right(strSample, Len(strSample) - Len(strAnother))
	    End If
	    If InStr(strSample, "4JC") > 0 Then
	        strAnother = Microsoft.VisualBasic.Left(strSample, InStr(strSample, "4JC") - 1) & "1JC"
	        strSample = strAnother & Microsoft.VisualBasic.Right(strSample, Len(strSample) - Len(strAnother))
	    End If
	    strSample = "http://www.letterhost.example/SampleLetters/" & strSample & ".pdf"
	    ' Process.Start on a URL hands it to the default browser. Any exception it raises, not
	    ' only a missing sample, produces the message below.
	    Try
	        Process.Start(strSample)
	    Catch ex As Exception
	        MsgBox("There is no sample set up for this document or letter.", MsgBoxStyle.Critical)
	    End Try
	    System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
	
	''' <summary>
	''' Doubles every apostrophe in each listed string field, rebuilding the value one character at
	''' a time. For example, "O'Neil" becomes "O''Neil", which is how SQL escapes a quote inside a
	''' single-quoted literal. Fields without an apostrophe are left untouched. The rewrite is not
	''' idempotent: a second call turns "O''Neil" into "O''''Neil", so it should run once per
	''' freshly loaded set of values.
	''' </summary>
	Private Sub CheckCompany()
	    Dim FieldData As String
	    Dim TempFieldData As String
	    Dim TempChar As String
	    Dim I As Short
	    FieldData = m_strCompany_Name
	    ' InStr returns the 1-based position or 0, and under Option Strict Off a nonzero position
	    ' converts to True, so the rebuild runs only when an apostrophe is present.
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        ' Mid is 1-based, so the loop visits characters 1 through Len. Every block below
	        ' repeats this pattern for a different field.
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Name = TempFieldData
	    End If
	    FieldData = m_strCompany_Contact
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Contact = TempFieldData
	    End If
	    FieldData = m_strCompany_Address1
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Address1 = TempFieldData
	    End If
	    FieldData = m_strCompany_Address2
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Address2 = TempFieldData
	    End If
	    FieldData = m_strCompany_Phone1
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Phone1 = TempFieldData
	    End If
	    FieldData = m_strCompany_Phone2
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Phone2 = TempFieldData
	    End If
	    FieldData = m_strCompany_Fax
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Fax = TempFieldData
	    End If
	    FieldData = m_strCompany_WebSite
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_WebSite = TempFieldData
	    End If
	    ' The agreement fields, including m_strAgreeDays, are escaped as text like the company
	    ' fields, even when they hold numbers.
	    FieldData = m_strAgreeCompany
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strAgreeCompany = TempFieldData
	    End If
	    FieldData = m_strAgreeState
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strAgreeState = TempFieldData
	    End If
	    FieldData = m_strAgreeType
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strAgreeType = TempFieldData
	    End If
	    FieldData = m_strAgreeDays
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strAgreeDays = TempFieldData
	    End If
	    FieldData = m_strEnvelopeReturnName
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strEnvelopeReturnName = TempFieldData
	    End If
	    FieldData = m_strAffiliation
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strAffiliation = TempFieldData
	    End If
	    ' The computer name and affiliation get the same escaping as the company details.
	    FieldData = m_strComputerName
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strComputerName = TempFieldData
	    End If
	    FieldData = m_strCompany_Email
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCompany_Email = TempFieldData
	    End If
	    ' The LH letterhead fields are escaped separately from the matching company fields, so
	    ' both sets must be covered when a new field is added.
	    FieldData = m_strCoNameLH
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strCoNameLH = TempFieldData
	    End If
	    FieldData = m_strContactLH
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strContactLH = TempFieldData
	    End If
	    FieldData = m_strAddress1LH
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strAddress1LH = TempFieldData
	    End If
	    FieldData = m_strAddress2LH
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strAddress2LH = TempFieldData
	    End If
	    FieldData = m_strPhoneLH
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strPhoneLH = TempFieldData
	    End If
	    FieldData = m_strWebsiteLH
	    If InStr(FieldData, "'") Then
	        TempFieldData = ""
	        For I = 1 To Len(FieldData) Step 1
	            TempChar = Mid(FieldData, I, 1)
	            If TempChar = "'" Then
	                TempFieldData = TempFieldData & "''"
	            Else
	                TempFieldData = TempFieldData & TempChar
	            End If
	        Next I
	        m_strWebsiteLH = TempFieldData
	    End If
	End Sub
	
	''' <summary>
	''' One handler serves three link labels and always opens the same fixed custom-header page,
	''' whichever link was clicked.
	''' </summary>
	Private Sub linkLetter_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLetter2.LinkClicked, linkLetter3.LinkClicked, linkLetter4.LinkClicked
	    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
	    Try
	        Process.Start("http://www.letterhost.example/customheader.html")
	    Catch ex As Exception
	        MsgBox("Unable to open the website http://www.letterhost.example/customheader.html", MsgBoxStyle.Critical)
	    End Try
	    System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
	
	''' <summary>
	''' Closes each connection whose state is Open or Broken, so a broken connection is also
	''' released. Connections that are already closed or in another state are left alone, and a
	''' repeated call does nothing to those the first call closed.
	''' </summary>
	Private Sub CloseConnections()
	    If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then Call m_Connection.Close()
	    If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then Call m_Connection1.Close()
	    If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then Call m_Connection2.Close()
	    If m_Connection3.State = ConnectionState.Open Or m_Connection3.State = ConnectionState.Broken Then Call m_Connection3.Close()
	    If m_Connection4.State = ConnectionState.Open Or m_Connection4.State = ConnectionState.Broken Then Call m_Connection4.Close()
	    If m_ConnectionDB1.State = ConnectionState.Open Or m_ConnectionDB1.State = ConnectionState.Broken Then Call m_ConnectionDB1.Close()
	    If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then Call m_ConnectionDB2.Close()
	    If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then Call m_ConnectionDB3.Close()
	    If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then Call m_ConnectionDB4.Close()
	    If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then Call m_ConnectionDB5.Close()
	    If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then Call m_ConnectionW.Close()
	End Sub
	
	''' <summary>
	''' Opens the sample PDF for the letter whose path cboJ13_SelectedIndexChanged placed in
	''' txtPathJ13. Unlike LinkLabel1_LinkClicked, it applies no JH or JC rewrites.
	''' </summary>
	Private Sub LinkCboJ13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboJ13.LinkClicked
	    Dim strSample As String
	    Dim strLetter As String
	    Dim iPos As Integer
	    strSample = txtPathJ13.Text
	    If strSample = "" Then
	        MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
	        Exit Sub
	    End If
	    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
	    ' Strips folders one backslash at a time, as in LinkLabel1_LinkClicked.
	    Do Until InStr(strSample, "\") = 0
	        strSample = Microsoft.VisualBasic.Right(strSample, Len(strSample) - InStr(strSample, "\"))
	    Loop 
	    ' GetFileNameWithoutExtension removes the last extension whatever its length. For example,
	    ' "SrptPayrollDeductionH1.rpt" gives "SrptPayrollDeductionH1".
	    strSample = System.IO.Path.GetFileNameWithoutExtension(strSample)
	    strSample = "http://www.letterhost.example/SampleLetters/" & strSample & ".pdf"
	    Try
	        Process.Start(strSample)
	    Catch ex As Exception
	        MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
	    End Try
	    System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
	
	''' <summary>
	''' Same as LinkCboJ13_LinkClicked but reads txtPathC13, which cboC13_SelectedIndexChanged
	''' fills.
	''' </summary>
	Private Sub LinkCboC13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCboC13.LinkClicked
	    Dim strSample As String
	    Dim strLetter As String
	    Dim iPos As Integer
	    strSample = txtPathC13.Text
	    If strSample = "" Then
	        MsgBox("You need to select a letter from the pulldown list!", MsgBoxStyle.Information)
	        Exit Sub
	    End If
	    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
	    Do Until InStr(strSample, "\") = 0
	        strSample = Microsoft.VisualBasic.Right(strSample, Len(strSample) - InStr(strSample, "\"))
	    Loop 
	    strSample = System.IO.Path.GetFileNameWithoutExtension(strSample)
	    strSample = "http://www.letterhost.example/SampleLetters/" & strSample & ".pdf"
	    Try
	        Process.Start(strSample)
	    Catch ex As Exception
	        MsgBox("There is no sample set up for this letter.", MsgBoxStyle.Critical)
	    End Try
	    System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
	
	''' <summary>
	''' Maps the selected entry to a fixed report path in txtPathJ13. An empty combo text clears the
	''' path. The third entry maps to an empty path, so its sample link reports that nothing is
	''' selected.
	''' </summary>
	Private Sub cboJ13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ13.SelectedIndexChanged
	    Dim strText As String
	    strText = sender.Text
	    If strText = "" Then
	        txtPathJ13.Text = ""
	        Exit Sub
	    End If
	    ' SelectedIndex is 0-based, so adding 1 gives case numbers 1 to 5. An index outside that
	    ' range, such as -1 for typed text, matches no case, and the combo's own text is written
	    ' to the path box.
	    Select Case sender.SelectedIndex + 1
	        Case 1
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeduction1.rpt"
	        Case 2
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeductionH1.rpt"
	        Case 3
	            strText = ""
	        Case 4
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeduction2.rpt"
	        Case 5
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeductionH2.rpt"
	    End Select
	    txtPathJ13.Text = Trim(strText)
	End Sub
	
	''' <summary>
	''' Uses the same five-entry mapping as cboJ13_SelectedIndexChanged and writes to txtPathC13.
	''' The two tables must be kept in step if entries change.
	''' </summary>
	Private Sub cboC13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboC13.SelectedIndexChanged
	    Dim strText As String
	    strText = sender.Text
	    If strText = "" Then
	        txtPathC13.Text = ""
	        Exit Sub
	    End If
	    Select Case sender.SelectedIndex + 1
	        Case 1
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeduction1.rpt"
	        Case 2
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeductionH1.rpt"
	        Case 3
	            strText = ""
	        Case 4
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeduction2.rpt"
	        Case 5
	            strText = "C:\RecoveryPro\Letters\Scheduled Letters\SrptPayrollDeductionH2.rpt"
	    End Select
	    txtPathC13.Text = Trim(strText)
	End Sub
	
	''' <summary>
	''' When either hosting checkbox is ticked, the connection-string check is skipped and the
	''' button is neither disabled nor hidden. Otherwise a connection string is required.
	''' </summary>
	Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click
	    If chkHostMibelio.Checked = True Or chkRPSData.Checked = True Then
	        Call CreateOnlineDB()
	        Exit Sub
	    End If
	    If txtConnectionString.Text = "" Then
	        MsgBox("You have to have a connection string before you can create an online database!", MsgBoxStyle.Critical)
	        Exit Sub
	    End If
	    ' Disabling the button before the call keeps it from being clicked again while
	    ' CreateOnlineDB runs. It is hidden only when m_shoOnlineDBCreated is 1 afterwards, and
	    ' otherwise it stays disabled.
	    cmdCreate.Enabled = False
	    Call CreateOnlineDB()
	    If m_shoOnlineDBCreated = 1 Then cmdCreate.Visible = False
	End Sub
	
	''' <summary>
	''' Only hides the user pools panel and saves nothing.
	''' </summary>
	Private Sub cmdCloseIndy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseIndy.Click
	    pnlUserPools.Visible = False
	End Sub
End Class
