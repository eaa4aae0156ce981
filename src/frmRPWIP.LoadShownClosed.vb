' Builds and handles a database picker for the work-in-progress screen. On load, one entry is
' added to lstDB for each slot 1 to 5 with a non-empty online ID, and admin controls are revealed
' for admin slots. When the form is shown, a single entry is selected automatically and DoOnShow
' runs; with several entries, Panel1 is shown so the user can choose. On close, the form's open
' flag is cleared, connections are closed and either the account form or the menu form opens.
Option Strict Off
Option Explicit On
Partial Public Class frmRPWIP
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region 

	
    '-------------------------
    '-- Main Form Controls --
    '-------------------------
    Private Sub frmWIP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' FormClosed sets this flag back to 0, so it is 1 only while the form is open.
        p_shoOpenfrmWIP = 1

		SetResolution()

		System.Windows.Forms.Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

		Dim shoX As Short
	' Each entry ends with its slot digit after 200 spaces, which pushes the digit out of view;
	' Shown reads it back with Right(..., 1).
	For shoX = 1 To 5 Step 1
		If p_strOnlineID(shoX) > "" Then
			Select Case shoX
				Case 1
                    lstDB.Items.Add("Your Local Database" & Space(200) & "1")
				Case 2
                    lstDB.Items.Add(p_strOnlineName1 & Space(200) & "2")
				Case 3
                    lstDB.Items.Add(p_strOnlineName2 & Space(200) & "3")
				Case 4
                    lstDB.Items.Add(p_strOnlineName3 & Space(200) & "4")
				Case 5
                    lstDB.Items.Add(p_strOnlineName4 & Space(200) & "5")
			End Select
		End If
		' Admin controls appear if any listed slot is admin. The check boxes are only ever set to
		' checked here, never cleared.
		If p_strOnlineID(shoX) > "" And p_shoIsAdmin(shoX) = 1 Then
			If p_shoToDoDefault(shoX) = 1 Then
				chkDefault.Checked = True
				chkAdmin.Checked = True
			End If
			cmdReset.Visible = True
			lstWhoAssigned.Visible = True
			Label15.Visible = True
			chkAdmin.Visible = True
			chkDefault.Visible = True
		End If
	Next shoX
    End Sub

    Private Sub frmWIP_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        p_shoOpenfrmWIP = 0
        Me.TimerUser.Enabled = False

        CloseConnections()

        p_strFromScreen = "wip"
        ' A value of 3 opens the account form. If that fails, a download is started and the open
        ' is retried. If the download cannot start, the timers stop, the shutdown form closes and
        ' the menu is skipped.
        If m_shoWhereToGo = 3 Then
            Try
                CloseConnections()
                frmRPAccount.Show()
            Catch ex As Exception

                MsgBox("There is a problem loading Crystal Reports. DraraFen will direct you to a Crystal Report Runtime download. " & "Select ‘Run’ if it is one of the options given. If not, select ‘Save’ and save the " & "CRRuntime_12_2_mlb.exe file on your computer where you can find it (like on your desktop). " & "After the download is complete, run the program from the saved location. If you get this error more than once, " & "please contact: " & " support@softwarevendor.example", MsgBoxStyle.Information)
                Try
                    System.Diagnostics.Process.Start("https://www.softwarevendor.example/downloads/CRRuntime_12_2_mlb.exe")
                    MsgBox("Click 'OK' AFTER the Crystal Reports Runtime download and install is complete!", MsgBoxStyle.Information)
                    CloseConnections()
                    frmRPAccount.Show()
                Catch ex2 As Exception
                    MsgBox("There was an error starting the Crystal Report Runtime download. Go to https://www.softwarevendor.example/software.html and attempt to run the Crystal Reports Runtime download from there. DraraFen will not close!", MsgBoxStyle.Critical)
                    Me.TimerUser.Enabled = False
                    Me.TimerSync.Enabled = False
                    CloseConnections()
                    frmRPShutDown.Close()
                    Exit Sub
                End Try
            End Try
        Else
            CloseConnections()
            frmRPMenu.Show()
        End If

    End Sub

    Private Sub frmWIP_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.WindowState = FormWindowState.Maximized
        System.Windows.Forms.Application.DoEvents()

        ' With two or more databases the panel lets the user choose. Otherwise the single entry's
        ' slot is used directly.
        If lstDB.Items.Count > 1 Then
            Me.Panel1.Visible = True
        ElseIf lstDB.Items.Count = 1 Then
            ' With one entry such as "Your Local Database" plus padding plus "1", the last
            ' character "1" makes p_shoDataBase 1. With no entries, neither branch runs.
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Items(0), 1))
            DoOnShow()
        End If

    End Sub

End Class
