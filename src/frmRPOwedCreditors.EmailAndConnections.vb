' Exports a Crystal report to PDF and emails it to a creditor using SMTP settings kept in
' form-level fields, and also offers a general mail sender with semicolon-separated attachments.
' The button handlers switch email mode through m_shoSendEmail and restore the form's controls
' when a run is cancelled. Eight connection helpers share one pattern: they reopen a shared
' connection that is broken or closed, retry silently, then ask the user whether to keep trying.
' Declining closes the form after setting m_shoWhereToGo to 0 and m_shoSkipShutDown to 1.
' CloseConnections releases all eight connections.
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses can bind to them;
    ''' cmdCancel_Click re-enables them after a run.
    ''' </summary>
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents lstCreditorList As System.Windows.Forms.ListBox
    Public WithEvents cmdSummary As System.Windows.Forms.Button
    Public WithEvents cmdStatement As System.Windows.Forms.Button
    Public WithEvents cmdSummaryEmail As System.Windows.Forms.Button
    Public WithEvents cmdGarnisheeStatements As System.Windows.Forms.Button
    Public WithEvents txtStatementStart As System.Windows.Forms.TextBox
    Public WithEvents txtStatementEnd As System.Windows.Forms.TextBox
    Public WithEvents cmdDebtorStatements As System.Windows.Forms.Button

    ''' <summary>
    ''' Exports the report at m_strPath to a PDF named after m_strCreditor in a fixed folder, then
    ''' mails that file to m_strEmail from m_strReplyTo. If either the export or the send fails, the
    ''' user is warned that the statement will be printed instead and m_strEmail is cleared.
    ''' </summary>
    Private Sub CreatePDF()

        Dim dset As New DataSet
        Dim dDisk As New DiskFileDestinationOptions
        Dim m_fileName, m_SaveName As String
        Dim crReportDocument As New ReportDocument

        ' export the file to disk as "pdf"
        Try


            ' The report file is loaded from m_strPath. For example, a creditor named Acme
            ' produces C:\RecoveryPro\Monthly\Acme.pdf.
            crReportDocument.FileName = m_strPath
            m_SaveName = m_strCreditor & ".pdf"
            m_fileName = "C:\RecoveryPro\Monthly"
            dDisk.DiskFileName = m_fileName & "\" & m_SaveName
            With crReportDocument
                .ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                .ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
                .ExportOptions.DestinationOptions = dDisk
                .Export()
            End With

        Catch ex As Exception
            ' If the export fails, the method exits before the mail step, so no message is built
            ' around a missing attachment.
            MsgBox("There was an error creating the pdf statement for this email = " & m_strEmail & " - The statement will be printed instead!", vbCritical)
            m_strEmail = ""
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub in the Catch, so the report document is always
            ' closed and disposed.
            crReportDocument.Close()
            crReportDocument.Dispose()
        End Try

        ' Create a mail message with the pdf attached 

        Try

            ' The MailAddress constructor throws on an empty or malformed address. The Catch below
            ' handles that case, which includes an m_strEmail that was already cleared.
            Using MailMessage As New MailMessage(New MailAddress(m_strReplyTo), New MailAddress(m_strEmail))
            With MailMessage
                .Subject = Trim(Me.txtSubject.Text)
                .Body = Trim(Me.txtMessage.Text)
                .From = New MailAddress(m_strReplyTo)
                ' The body text from txtMessage is sent as HTML, so any markup the user types is
                ' rendered rather than shown literally.
                .IsBodyHtml = True
                ' The Attachment opens the PDF written above, so the path must match the one used
                ' for the export.
                .Attachments.Add(New Attachment(m_fileName & "\" & m_SaveName))
            End With
            Using SmtpMail As New SmtpClient()
            With SmtpMail
                .UseDefaultCredentials = False
                .Credentials = New System.Net.NetworkCredential(m_strOutEmail, m_strEmailPassword)
                .Host = m_strOutMail
                ' The host, port and login all come from form-level settings rather than from
                ' application configuration.
                .Port = m_lngSMPTPort
                .Send(MailMessage)
            End With
            End Using
            ' Releases the attached PDF, which the next statement for the same creditor writes again.
            MailMessage.Attachments.Dispose()
            End Using


        Catch ex As Exception
            MsgBox("There was a problem sending the email to: " & m_strEmail & " - the statement will be printed instead!", vbCritical)
            ' Clearing m_strEmail is how this method reports failure to the rest of the form.
            m_strEmail = ""
        End Try

    End Sub
    ''' <summary>
    ''' Builds a message from plain strings and sends it only when strSMTPServer is not empty. Any
    ''' exception, including an invalid address or a missing attachment file, is written to the
    ''' console and not rethrown, so callers get no failure signal.
    ''' </summary>
    Public Sub SendMail(ByVal strFrom As String, ByVal strTo As String,
         ByVal strCC As String, ByVal strSubject As String,
         ByVal strBody As String, ByVal strAttachments As String,
         ByVal strSMTPServer As String)

        Try

            Dim MailMessage As New MailMessage
            With MailMessage
                .From = New MailAddress(strFrom)
                ' To.Add and CC.Add parse their strings as address lists. An empty strCC is
                ' rejected by CC.Add, which ends the method before any mail is sent.
                .To.Add(strTo)
                .Subject = strSubject
                .Body = strBody
                .CC.Add(strCC)
                If Not strAttachments.Equals(String.Empty) Then
                    ' Attachment paths are split on semicolons and trimmed. For example, "a.pdf;
                    ' b.pdf" becomes two attachments, a.pdf and b.pdf.
                    Dim strArray() As String = strAttachments.Split(";")
                    Dim strCurrent As String
                    For Each strCurrent In strArray
                        .Attachments.Add(New Attachment((strCurrent.Trim)))
                    Next
                End If
            End With

            ' With an empty server name the message is built but silently not sent.
            If Not strSMTPServer.Equals(String.Empty) Then
                Dim SmtpMail As New SmtpClient
                With SmtpMail
                    .UseDefaultCredentials = False
                    'this is sys var which determines whether to use or not cerdentials
                    .Credentials = New System.Net.NetworkCredential("mailLogin", "mailPassword")
                    .Host = strSMTPServer
                    ' The port is fixed at 25 here, unlike CreatePDF, which uses m_lngSMPTPort.
                    .Port = 25
                    .Send(MailMessage)
                End With
            End If



        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Sub

    Private Sub cmdSummaryEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSummaryEmail.Click

        ' The flag is set before PrintSummary runs so that it sees email mode; cmdCancel_Click
        ' resets it to 0.
        m_shoSendEmail = 1
        PrintSummary()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Panel1.Visible = False
        cmdExit.Enabled = True
        cmdStatement.Enabled = True
        cmdSummary.Enabled = True
        cmdDebtorStatements.Enabled = True
        cmdGarnisheeStatements.Enabled = True
        txtStatementStart.Enabled = True
        txtStatementEnd.Enabled = True
        m_shoSendEmail = 0
        ' VB string comparison treats Nothing as an empty string, so summary email is re-enabled
        ' only when all three mail settings are non-empty.
        If m_strOutEmail > "" And m_strReplyTo > "" And m_strOutMail > "" Then
            cmdSummaryEmail.Enabled = True
        End If
        lstCreditorList.Enabled = True
    End Sub
    Private Sub cmdContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContinue.Click

        Panel1.Visible = False
        ' Panel1 is hidden first, then the summary continues through PrintSummary1, with
        ' m_shoSendEmail left as it was set.
        PrintSummary1()
    End Sub
    ''' <summary>
    ''' Opens the shared m_Connection, first closing it if it is broken, since Open is only
    ''' attempted from the Closed state.
    ''' </summary>
    Private Sub GetConnection()
        Dim intAttempts As Short
        ' Any error jumps to Retry_Connection, and Resume there re-runs the statement that failed,
        ' whether that was Close or Open.
        On Error GoTo Retry_Connection
        If m_Connection.State = ConnectionState.Broken Then
            m_Connection.Close()
        End If

        If m_Connection.State = ConnectionState.Closed Then
            m_Connection.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
Retry_Connection:
        ' intAttempts starts at 0. Errors 1 through 9 retry silently, and the tenth error shows
        ' the prompt. After the user answers Yes, the count stays at 10 or more, so every later
        ' failure prompts again at once instead of retrying nine times.
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                ' These two flags are set before Me.Close so that the closing logic knows the
                ' close came from a connection failure.
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same retry pattern as GetConnection, applied to m_Connection2.
    ''' </summary>
    Private Sub GetConnection2()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_Connection2.State = ConnectionState.Broken Then
            m_Connection2.Close()
        End If

        If m_Connection2.State = ConnectionState.Closed Then
            m_Connection2.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1


        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same retry pattern for m_ConnectionDB1, but with the online-server messages. Unlike
    ''' GetConnection, it does not reset the cursor on success, so the caller keeps whatever cursor
    ''' was showing.
    ''' </summary>
    Private Sub GetConnectionDB1()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB1.State = ConnectionState.Broken Then
            m_ConnectionDB1.Close()
        End If

        If m_ConnectionDB1.State = ConnectionState.Closed Then
            m_ConnectionDB1.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GetConnectionDB1, for m_ConnectionDB2.
    ''' </summary>
    Private Sub GetConnectionDB2()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB2.State = ConnectionState.Broken Then
            m_ConnectionDB2.Close()
        End If

        If m_ConnectionDB2.State = ConnectionState.Closed Then
            m_ConnectionDB2.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GetConnectionDB1, for m_ConnectionDB3.
    ''' </summary>
    Private Sub GetConnectionDB3()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB3.State = ConnectionState.Broken Then
            m_ConnectionDB3.Close()
        End If

        If m_ConnectionDB3.State = ConnectionState.Closed Then
            m_ConnectionDB3.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GetConnectionDB1, for m_ConnectionDB4.
    ''' </summary>
    Private Sub GetConnectionDB4()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB4.State = ConnectionState.Broken Then
            m_ConnectionDB4.Close()
        End If

        If m_ConnectionDB4.State = ConnectionState.Closed Then
            m_ConnectionDB4.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GetConnectionDB1, for m_ConnectionDB5.
    ''' </summary>
    Private Sub GetConnectionDB5()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB5.State = ConnectionState.Broken Then
            m_ConnectionDB5.Close()
        End If

        If m_ConnectionDB5.State = ConnectionState.Closed Then
            m_ConnectionDB5.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GetConnection, with local-server messages, for m_ConnectionW.
    ''' </summary>
    Private Sub GetConnectionW()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionW.State = ConnectionState.Broken Then
            m_ConnectionW.Close()
        End If

        If m_ConnectionW.State = ConnectionState.Closed Then
            m_ConnectionW.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes each of the eight connections only when it is Open or Broken; connections that are
    ''' already closed are left as they are, so calling this again changes nothing.
    ''' </summary>
    Private Sub CloseConnections()
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_ConnectionDB1.State = ConnectionState.Open Or m_ConnectionDB1.State = ConnectionState.Broken Then m_ConnectionDB1.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
        If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()
    End Sub
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Rebuilds the creditor list from scratch through PopulateCreditorList.
        PopulateCreditorList()
    End Sub
    Private Sub lstDB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDB.DoubleClick
        ' sender is used late-bound as the list box, and index -1 means nothing is selected.
        If sender.SelectedIndex > -1 Then
            ' Only the final character of the selected item's text is read. For example, an item
            ' ending in "3" sets p_shoDataBase to 3, while a non-digit ending gives 0 from Val.
            RecoveryModule.p_shoDataBase = Val(Microsoft.VisualBasic.Right(sender.Text, 1))
            Panel3.Visible = False
            ' DoEvents lets the hidden panel repaint before Password and DoOnShow run, since those
            ' may block the interface.
            System.Windows.Forms.Application.DoEvents()
            Password()
            DoOnShow()
        End If
    End Sub
End Class
