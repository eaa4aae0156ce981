' Handles the preferences form's Shown and FormClosed events. When the form is shown, it is
' maximized. If several databases are listed, the database picker panel is revealed. If only one
' is listed, its number is taken from that entry, then Password runs, followed by DoOnShow. On
' close, connections are closed and m_shoWhereToGo picks the exit path. A value of 2 tries to
' relaunch the program and closes the shutdown form; any other value records "preferences" as the
' source screen and shows the menu.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports Microsoft.Win32
Imports System.Threading
Imports System.Data.SqlClient
Imports System.ServiceProcess
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Friend WithEvents Label394 As System.Windows.Forms.Label
	Friend WithEvents chkActivateESearch2 As System.Windows.Forms.CheckBox
	Public WithEvents Label395 As System.Windows.Forms.Label
	Public WithEvents txtESearchCount1 As System.Windows.Forms.TextBox
	Public WithEvents Label396 As System.Windows.Forms.Label
	Public WithEvents txtESearchCount2 As System.Windows.Forms.TextBox
	Public WithEvents Label397 As System.Windows.Forms.Label
	Friend WithEvents pnlLetterHeads As System.Windows.Forms.Panel
	Friend WithEvents Label399 As System.Windows.Forms.Label
	Friend WithEvents Label400 As System.Windows.Forms.Label
	Public WithEvents Label401 As System.Windows.Forms.Label
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Label402 As System.Windows.Forms.Label
	Friend WithEvents lstDB As System.Windows.Forms.ListBox
	Friend WithEvents pnlOther As System.Windows.Forms.Panel
	Friend WithEvents Label403 As System.Windows.Forms.Label
	Friend WithEvents Label404 As System.Windows.Forms.Label
	Friend WithEvents pnlColors As System.Windows.Forms.Panel
	Friend WithEvents Panel46 As System.Windows.Forms.Panel
	Friend WithEvents Label578 As System.Windows.Forms.Label
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
	Friend WithEvents chkJudgment01 As System.Windows.Forms.CheckBox
	Friend WithEvents chkIsDeadEnd01 As System.Windows.Forms.CheckBox
	Friend WithEvents chkOnWelfare01 As System.Windows.Forms.CheckBox
	Friend WithEvents chkActiveExecution01 As System.Windows.Forms.CheckBox
	Friend WithEvents chkPaymentsMade01 As System.Windows.Forms.CheckBox
	Friend WithEvents chkAddressKnown01 As System.Windows.Forms.CheckBox
	Friend WithEvents chkCollection01 As System.Windows.Forms.CheckBox
	Friend WithEvents TabSubprimeReports2 As System.Windows.Forms.TabPage
	Friend WithEvents RichTextBox6 As System.Windows.Forms.RichTextBox
	Friend WithEvents Label410 As System.Windows.Forms.Label
	Friend WithEvents chkActivateSubPrime2 As System.Windows.Forms.CheckBox
	Public WithEvents Label411 As System.Windows.Forms.Label
	Friend WithEvents TabEmployment3 As System.Windows.Forms.TabPage
	Public WithEvents txtESearchCount3 As System.Windows.Forms.TextBox
	Public WithEvents Label176 As System.Windows.Forms.Label
	Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
	Friend WithEvents Label398 As System.Windows.Forms.Label
	Friend WithEvents chkActivateESearch3 As System.Windows.Forms.CheckBox
	Public WithEvents Label405 As System.Windows.Forms.Label
	Friend WithEvents TabEmployment4 As System.Windows.Forms.TabPage
	Public WithEvents txtESearchCount4 As System.Windows.Forms.TextBox
	Public WithEvents Label406 As System.Windows.Forms.Label
	Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
	Friend WithEvents Label407 As System.Windows.Forms.Label
	Friend WithEvents chkActivateESearch4 As System.Windows.Forms.CheckBox
	Public WithEvents Label408 As System.Windows.Forms.Label
	Friend WithEvents chkActivateSubPrime1 As System.Windows.Forms.CheckBox
#End Region
	
	''' <summary>
	''' Only the value 2 is tested here and leads to the restart path; every other value, including
	''' the default 0, returns to the menu.
	''' </summary>
	Dim m_shoWhereToGo As Short
	
	Private Sub frmPreferences_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' The user timer is stopped before connections are closed, so it cannot tick in between.
		TimerUser.Enabled = False
		
		CloseConnections()
		
		' The restart path shows its notice first, then attempts the launch.
		If m_shoWhereToGo = 2 Then
			MsgBox("Your settings have been updated. RecoveryPro will now restart.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
			' This check and the one below are exact opposites, so exactly one launch path runs.
			' The choice depends on whether the current database's online ID equals
			' p_strBrisanixID.
			If p_strOnlineID(p_shoDataBase) <> p_strBrisanixID Then
				' If the launch fails, for example because the executable is not at this path, the
				' error is caught and the user is told to restart by hand. The shutdown steps
				' below still run either way.
				Try
					System.Diagnostics.Process.Start("C:\RecoveryPro\Application\Application Files\RecoveryPro_1_0_0_0\RecoveryPro.exe")
				Catch excep As Exception
					MsgBox("Your settings have been updated. You will need to restart RecoveryPro.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
				End Try
			End If
			
			If p_strOnlineID(p_shoDataBase) = p_strBrisanixID Then
				Try
					System.Diagnostics.Process.Start("F:\RecoveryPro\RecoveryPro.exe")
				Catch excep As Exception
					MsgBox("Your settings have been updated. You will need to restart RecoveryPro.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
				End Try
			End If
			' The restart path stops TimerSync as well, which the menu path leaves alone.
			' Repeating the timer stop and CloseConnections here keeps this path's cleanup in one
			' place.
			TimerUser.Enabled = False
			TimerSync.Enabled = False
			CloseConnections()
			' The shutdown form is closed last, after the launch attempt.
			frmRPShutDown.Close()
		Else
			' The source screen is recorded before the menu is shown, so the menu can read it.
			p_strFromScreen = "preferences"
			CloseConnections()
			frmRPMenu.Show()
		End If
	End Sub
	
	Private Sub frmPreferences_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		
		' DoEvents lets the maximized window repaint before the database check and any password
		' prompt.
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		System.Windows.Forms.Application.DoEvents()
		
		' With more than one database, the user chooses from Panel1, so Password and DoOnShow are
		' not called here.
		If lstDB.Items.Count > 1 Then
			Panel1.Visible = True
		Else
			' Val reads only the entry's last character as the database number. For example, an
			' entry ending in "3" gives 3, and a non-digit final character gives 0.
			p_shoDataBase = Val(VB.Right(CStr(lstDB.Items.Item(0)), 1))
			Password()
			' Password can leave the form disposed, so DoOnShow runs only if the form still
			' exists.
			If Not Me.IsDisposed Then DoOnShow()
		End If
		
	End Sub
End Class
