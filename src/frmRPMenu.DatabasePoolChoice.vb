' Drives the menu form's navigation: it toggles button availability, rewrites boolean literals in
' a SQL string, reopens OleDb connections with retries and a user prompt, and closes every
' connection before another form is shown. Account actions take two steps. NewClick turns the
' chosen list entry into a database index and an online ID, then hands off to NewPoolClick.
' NewPoolClick dispatches on m_shoNewCase to NewCaseNumber (1), FindNumber (2) or ChangeNumber
' (3), calling DisableButtons first. Handlers that switch forms call CloseConnections, show the
' target form, set m_shoWhereToGo to 1 and then close this form.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management

Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-enables the menu controls. cmdNewCaseNumber and cmdFindCaseNumber are enabled only when
    ''' their lists hold items, and they are never disabled here, so a button that is off stays off
    ''' while its list is empty.
    ''' </summary>
    Private Sub EnableButtons()
        cmdPreferences.Enabled = True
        cmdWIP.Enabled = True
        cmdMain.Enabled = True
        cmdOrphaned.Enabled = True
        cmdSolicitations.Enabled = True
        cmdJudgments.Enabled = True
        cmdCollections.Enabled = True
        cmdPendingJudgment.Enabled = True
        cmdPendingBK.Enabled = True
        cmdAssigned.Enabled = True
        cmdSatisfied.Enabled = True
        cmdClosed.Enabled = True
        cmdContractsOut.Enabled = True
        cmdSubPrime.Enabled = True
        cmdExit.Enabled = True
        cmdReLog.Enabled = True
        cmdResetResolution.Enabled = True
        cmdMarylandData.Enabled = True
        If lstNewAccount.Items.Count > 0 Then cmdNewCaseNumber.Enabled = True
        If lstFindAccount.Items.Count > 0 Then cmdFindCaseNumber.Enabled = True
        cmdChangeNumber.Enabled = True
        cmdPurged.Enabled = True
        cmdToDoList.Enabled = True
        cmdLicensing.Enabled = True
        cmdStats.Enabled = True
        cmdAdmin.Enabled = True
        cmdImport.Enabled = True
        cmdUpdates.Enabled = True
        cmdSearch.Enabled = True
        cmdFind.Enabled = True
        cmdCourtSheriff.Enabled = True
        cmdOtherAddresses.Enabled = True
        cmdGarnishees.Enabled = True
        cmdCreditors.Enabled = True
        cmdDebtors.Enabled = True
        cmdLeads.Enabled = True
        cmdNewLead.Enabled = True
        cmdMaintenance.Enabled = True
        cmdOwedCreditors.Enabled = True
        cmdPhoneDialer.Enabled = True
        cmdQuickCollection.Enabled = True
        ' Checks slots 1 to 5 of the p_ arrays, skipping slots with an empty online ID. A module
        ' button is turned on when any used slot has both its Has flag and its matching setting
        ' equal to 1. Nothing here turns one off.
        Dim shoCounter As Short
        For shoCounter = 1 To 5
            If p_strOnlineID(shoCounter) <> "" Then
                If p_shoHasProcessServe(shoCounter) = 1 And p_shoProcessServe(shoCounter) = 1 Then cmdProcessServing.Enabled = True
                If p_shoHasPICases(shoCounter) = 1 And p_shoPICases(shoCounter) = 1 Then cmdPICases.Enabled = True
                If p_shoHasLoanMod(shoCounter) = 1 And p_shoLoanMod(shoCounter) = 1 Then cmdLoanMod.Enabled = True
            End If
        Next shoCounter
        lstSearch.Enabled = True
        lstMain.Enabled = True
        chkUseNextCol.Enabled = True
    End Sub

    ''' <summary>
    ''' Rewrites m_strSQL in place, putting quotes around bare TRUE and FALSE after "=", "," and
    ''' "&lt;&gt;". The search runs on an upper-cased copy, but the splice is made in the original
    ''' string, so the case of the other text is kept.
    ''' </summary>
    Private Sub OnlineSQL()
        Dim shoPosition As Short
        Do
            ' Example: for "WHERE Active = True AND x", InStr returns p at the "=". Left keeps the
            ' p-1 chars before it, and Right drops the 6 chars of "= True", giving "WHERE Active =
            ' 'TRUE' AND x". The loop ends because "= 'TRUE'" no longer matches "= TRUE".
            shoPosition = InStr(UCase(m_strSQL), "= TRUE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "= 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 5)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), ", TRUE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & ", 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 5)
        Loop Until shoPosition = 0
        Do
            ' The FALSE forms are one char longer, so 7 chars are skipped here and 8 for "<>
            ' FALSE". Only a single space between the operator and the word is matched.
            shoPosition = InStr(UCase(m_strSQL), "= FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "= 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 6)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), ", FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & ", 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 6)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), "<> FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "<> 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 7)
        Loop Until shoPosition = 0
    End Sub

    ''' <summary>
    ''' Blocks the admin form unless p_strCompanyID has at least 12 characters.
    ''' </summary>
    Private Sub cmdAdmin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdmin.Click

        If Len(p_strCompanyID) < 12 Then
            MsgBox("You have to register RecoveryPro before you can access this screen!", MsgBoxStyle.Critical)
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            CloseConnections()
            ' Reset to 0 before Show, so the check below reads whatever value the flag holds once
            ' the admin form has been shown. Only if it is still 0 does the menu record
            ' m_shoWhereToGo = 1 and close.
            p_shoDontCloseMain = 0
            frmRPAdmin.Show()
            If p_shoDontCloseMain = 0 Then
                m_shoWhereToGo = 1
                Me.Close()
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Connections are closed before the collection form opens. m_shoWhereToGo is set before
    ''' Me.Close so the value is in place while the form closes.
    ''' </summary>
    Private Sub cmdQuickCollection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuickCollection.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        CloseConnections()
        frmRPCollection.Show()
        m_shoWhereToGo = 1
        Me.Close()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Records "leads" in p_strLastList before Populate_Main runs, so that call sees the new list
    ''' choice. The form stays open.
    ''' </summary>
    Private Sub cmdLeads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLeads.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        p_strLastList = "leads"
        Populate_Main()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens m_Connection if needed. A Broken connection is closed first, because only a Closed
    ''' connection is opened. An already open connection is left as it is.
    ''' </summary>
    Private Sub GetConnection()
        On Error GoTo DiaErr1
        Dim intCount As Short
        If m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection.State = ConnectionState.Closed Then m_Connection.Open()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
DiaErr1:
        ' Resume reruns the statement that failed. intCount is never reset, so nine failures are
        ' retried silently. From the tenth on, every failure asks the user.
        intCount = intCount + 1
        If intCount < 10 Then Resume

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        ' Choosing No sets m_shoWhereToGo to 0 and p_shoSkipShutDown to 1, then closes the form.
        ' Choosing Yes restores the wait cursor and retries again.
        If ResponseValue = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Same open-and-retry pattern for m_Connection1. Only the final message differs, and it names
    ''' the backup database.
    ''' </summary>
    Private Sub GetConnection1()
        On Error GoTo DiaErr2
        Dim intCount As Short
        If m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection1.State = ConnectionState.Closed Then m_Connection1.Open()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
DiaErr2:
        intCount = intCount + 1
        If intCount < 10 Then Resume

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        If ResponseValue = MsgBoxResult.No Then
            MsgBox("There was a problem finding the RecoveryProBK.mdb (backup) database. See preferences for options or contact support. RecoveryPro will now shut down.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Same open-and-retry pattern for m_Connection2, with the same messages as GetConnection.
    ''' </summary>
    Private Sub GetConnection2()
        On Error GoTo DiaErr4
        Dim intCount As Short
        If m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_Connection2.State = ConnectionState.Closed Then m_Connection2.Open()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
DiaErr4:
        intCount = intCount + 1
        If intCount < 10 Then Resume

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        If ResponseValue = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Same retry pattern for m_Connection4, but with the online-server prompt. Unlike the others,
    ''' a successful open leaves the cursor unchanged.
    ''' </summary>
    Private Sub GetConnection4()
        On Error GoTo DiaErr1
        Dim intCount As Short
        If m_Connection4.State = ConnectionState.Broken Then m_Connection4.Close()
        If m_Connection4.State = ConnectionState.Closed Then m_Connection4.Open()
        Exit Sub
DiaErr1:
        intCount = intCount + 1
        If intCount < 10 Then Resume

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        If ResponseValue = MsgBoxResult.No Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Both database lists share NewClick. m_shoNewCase, not the list clicked, decides which list
    ''' is read.
    ''' </summary>
    Private Sub lstNewAccount_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstNewAccount.Click
        NewClick()
    End Sub

    Private Sub lstFindAccount_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFindAccount.Click
        NewClick()
    End Sub

    ''' <summary>
    ''' The prompts run only while p_strID is empty. If it is already set, they are skipped and the
    ''' index is taken from the last character of whatever p_strID holds.
    ''' </summary>
    Private Sub NewClick()
        Dim strEntity As String
        If p_strID = "" Then
            ' Cases 1 (new account) and 3 (change number) read lstNewAccount, while case 2 reads
            ' lstFindAccount. The entity name is the trimmed text before the "#", so "Smith Co #
            ' 3" shows as "Smith Co".
            If m_shoNewCase = 1 Or m_shoNewCase = 3 Then
                If lstNewAccount.SelectedIndex > -1 Then
                    strEntity = Trim(Strings.Left(lstNewAccount.Text, InStr(lstNewAccount.Text, "#") - 1))
                    Dim strQuestion As String
                    Dim strTitle As String
                    If m_shoNewCase = 1 Then
                        strQuestion = "Do you want to place a new account in:  " & strEntity & " ?"
                        strTitle = "Where to Place New Account?"
                    Else
                        strQuestion = "Do you want to change account number in:  " & strEntity & " ?"
                        strTitle = "Where to Change Account Number?"
                    End If
                    ' DefaultButton2 makes No the default answer. Declining hides PanelNew and
                    ' leaves p_strID empty, so nothing further happens.
                    Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox(strQuestion, MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, strTitle)
                    If ResponseValue = MsgBoxResult.No Then
                        PanelNew.Visible = False
                        Exit Sub
                    Else
                        System.Windows.Forms.Application.DoEvents()
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        ' p_strID briefly holds the raw list text. Its last character is read
                        ' below and then replaced.
                        p_strID = lstNewAccount.Text
                    End If
                End If
            End If
            If m_shoNewCase = 2 Then
                If lstFindAccount.SelectedIndex > -1 Then
                    strEntity = Trim(Strings.Left(lstFindAccount.Text, InStr(lstFindAccount.Text, "#") - 1))
                    Dim strQuestion As String = "Do you want to look in:  " & strEntity & " ?"
                    Dim strTitle As String = "Where to Look for Account?"
                    Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox(strQuestion, MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, strTitle)
                    If ResponseValue = MsgBoxResult.No Then
                        PanelNew.Visible = False
                        Exit Sub
                    Else
                        System.Windows.Forms.Application.DoEvents()
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        p_strID = lstFindAccount.Text
                    End If
                End If
            End If
        End If
        ' The last character is parsed with Val as the slot number. For "Smith Co # 3" this gives
        ' p_shoDataBase = 3, and p_strID becomes p_strOnlineID(3).
        If p_strID > "" Then
            strEntity = Strings.Right(p_strID, 1)
            p_shoDataBase = Val(strEntity)
            p_strID = p_strOnlineID(p_shoDataBase)
            ' For a new account the pool list is cleared and m_strPool is preset to "Main".
            ' NewPoolClick then skips its pool question and goes straight to NewCaseNumber.
            If m_shoNewCase = 1 Then
                lstNewPool.Items.Clear()
                m_strPool = "Main"
                NewPoolClick()
            Else
                If m_shoNewCase <> 1 Then
                    NewPoolClick()
                Else

                End If
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Closes each of the ten connections that is Open or Broken and leaves closed ones alone, so
    ''' calling it again does nothing further. Form-switching handlers call it before showing the
    ''' next form.
    ''' </summary>
    Private Sub CloseConnections()
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_Connection4.State = ConnectionState.Open Or m_Connection4.State = ConnectionState.Broken Then m_Connection4.Close()
        If m_ConnectionDB1.State = ConnectionState.Open Or m_ConnectionDB1.State = ConnectionState.Broken Then m_ConnectionDB1.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
        If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()
    End Sub

    Private Sub cmdGarnishees_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGarnishees.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' p_shoGarnisheesFrom1 is cleared before the garnishees form is shown, so that form opens
        ' with the flag at 0.
        p_shoGarnisheesFrom1 = 0
        CloseConnections()
        frmRPGarnishees.Show()
        m_shoWhereToGo = 1
        Me.Close()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lstNewPool_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstNewPool.Click
        NewPoolClick()
    End Sub

    ''' <summary>
    ''' Dispatches on m_shoNewCase. For case 1 it may first ask for a pool. For cases 2 and 3 it
    ''' goes straight to FindNumber or ChangeNumber.
    ''' </summary>
    Private Sub NewPoolClick()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        If m_shoNewCase = 1 Then
            ' The pool question is asked only when no pool is preset and an item is selected. With
            ' neither, the click does nothing. The pool name shown is the trimmed text before the
            ' "#".
            If m_strPool = "" Then
                If lstNewPool.SelectedIndex > -1 Then
                    Dim strEntity As String = ""
                    strEntity = lstNewPool.Text
                    strEntity = Trim(Strings.Left(strEntity, InStr(strEntity, "#") - 1))
                    Dim strQuestion As String = "Do you want to place this account in:  " & strEntity & " ?"
                    Dim strTitle As String = "Place Account in this Debt Pool?"
                    Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox(strQuestion, MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, strTitle)
                    ' Declining hides both the pool list and the panel and leaves m_strPool empty,
                    ' so a later click asks again.
                    If ResponseValue = MsgBoxResult.No Then
                        lstNewPool.Visible = False
                        PanelNew.Visible = False
                        Exit Sub
                    Else
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        System.Windows.Forms.Application.DoEvents()
                        m_strPool = lstNewPool.Text
                    End If
                End If
            End If
            ' The panel is hidden, and DoEvents lets it repaint before DisableButtons. This
            ' happens before the long-running number routine starts.
            If m_strPool <> "" Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                System.Windows.Forms.Application.DoEvents()
                m_strPool = Trim(m_strPool)
                PanelNew.Visible = False
                System.Windows.Forms.Application.DoEvents()
                DisableButtons()
                NewCaseNumber()
            End If
        End If
        ' Cases 2 and 3 ignore m_strPool. They always hide the panel and disable the buttons
        ' before running their routine.
        If m_shoNewCase = 2 Then
            PanelNew.Visible = False
            System.Windows.Forms.Application.DoEvents()
            DisableButtons()
            FindNumber()
        End If
        If m_shoNewCase = 3 Then
            PanelNew.Visible = False
            System.Windows.Forms.Application.DoEvents()
            DisableButtons()
            ChangeNumber()
        End If
    End Sub

End Class
