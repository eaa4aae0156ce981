' Handles the to-do list form's show and close events and declares its heading labels and reset
' buttons. On show it maximizes the form and remembers the current printer name. It then either
' reveals Panel1 so a database can be chosen when several are listed, or selects the sole database
' and runs DoOnShow. On close it stops the user timer, closes connections, resets shared module
' values and shows the menu form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports RpCommon.clsUtilities
Imports GalteVan.modGeneralRoutines2
Imports GalteVan.modGeneralRoutines
Imports GalteVan.modUtilities
Imports InSync.clsInSync
Imports GalteVan.clsCIDB
Imports GalteVan.clsToDoList
Imports GalteVan.modTodo
Imports System.Management
Imports GalteVan.modFrmToDoP3
Imports GalteVan.ClsSQLDatabase
Imports System.ServiceProcess
Imports GalteVan.ClsMatterTypeCodes
Imports GalteVan.modReportsModule
Imports WIS = GalteVan.modWISEnumerations

Partial Public Class frmRPToDoList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers in this class can attach to these controls with Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents Label3 As Label
    Public WithEvents Label5 As Label
    Public WithEvents Label13 As Label
    Public WithEvents Label14 As Label
    Public WithEvents Label8 As Label
    Public WithEvents Label7 As Label
    Public WithEvents cmdReviewReset As Button
    Public WithEvents cmdMarkCancel As Button
    Public WithEvents lblWIPHead As Label
    Public WithEvents lblReviewHead As Label
    Public WithEvents lblExpiringSOLHead As Label
    Public WithEvents lblExpiringAgreementsHead As Label
    Public WithEvents lblContractsOutHead As Label
    Public WithEvents lblDebtorExamsHead As Label
    Public WithEvents lblMarkedDebtorHead As Label
    Public WithEvents lblPossGarnishmentsHead As Label
    Public WithEvents lblPossDebtorExamsHead As Label
    Public WithEvents lblVerifyAddressesHead As Label
    Public WithEvents lblLatePaymentsHead As Label
    Public WithEvents lblGarnishmentHead As Label
    Public WithEvents lblMarkedAccountHead As Label
    Public WithEvents lblMarkedCreditorHead As Label
    Public WithEvents Label15 As Label
    Public WithEvents lblAccountStatus As Label
    Public WithEvents cmdReset1 As Button
    Public WithEvents cmdReset2 As Button


#Region "OnLoad"

    Private Sub frmToDoList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Clearing this shared flag marks the to-do list form as no longer open.
        p_shoOpenfrmToDoList = 0
        ' Stopped so TimerUser raises no further Tick events once the form has closed.
        TimerUser.Enabled = False

        CloseConnections()

        ' Records the to-do list as the screen being returned from before the menu is shown.
        p_strFromScreen = "todolist"
        p_strLastToDo = ""

        CloseConnections()

        frmRPMenu.Show()

    End Sub

    Private Sub frmToDoList_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        Call ResizePullDowns()

        Me.WindowState = FormWindowState.Maximized

        ' Lets the resize and maximize be processed before the printer is read and database work
        ' begins.
        Application.DoEvents()

        ' Keeps the printer name that was selected when the form opened.
        m_strOldPrinter = PrintDialog1.PrinterSettings.PrinterName

        ' With no items in lstDB neither branch runs, so Panel1 keeps its designed visibility and
        ' DoOnShow is not called.
        If lstDB.Items.Count > 1 Then
            Panel1.Visible = True
        ElseIf lstDB.Items.Count = 1 Then
            ' The database number is the last character of the item's text: text ending "3"
            ' gives 3, and a non-digit last character gives 0.
            p_shoDataBase = CShort(Val(Microsoft.VisualBasic.Right(CStr(lstDB.Items.Item(0)), 1)))
            ' Runs only after p_shoDataBase has been set from the single list item.
            Call DoOnShow()
        End If

    End Sub

#End Region 'OnLoad

End Class
