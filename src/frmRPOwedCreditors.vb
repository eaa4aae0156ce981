' Declares the controls, data-access objects and working fields of a Windows form with three list
' boxes, labels for owed amounts, subject and message boxes, a progress bar, timers, a Crystal
' Reports document and a print dialog. Every field initializer runs when the form is constructed,
' so the eight OleDb connections take their connection strings from the shared p_ values as they
' stand at that moment. Each command is bound to one of those connections with empty text.
' Adapters and tables wait for other code of the class to fill them, while the constructor and
' Dispose only set up and tear down components.
Imports System
Imports System.Math
Imports System.Convert
Imports System.Object

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft
Imports System.Net.Mail
Imports GalteVan.RecoveryModule
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.Security.Principal
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so methods of the class can attach to control events with Handles
    ''' clauses; each reference stays Nothing until a control instance is assigned to it.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTempOwed As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblOwed2Creditors As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstPrinted As System.Windows.Forms.ListBox
    Friend WithEvents lstDebtors As System.Windows.Forms.ListBox
    Friend WithEvents lstCreditors As System.Windows.Forms.ListBox
    Friend WithEvents chkNotice As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label578 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents reportDocument1 As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' These declarations use short type names, which resolve only through the System.Windows.Forms
    ''' import at the top of the file.
    ''' </summary>
    Friend WithEvents chkCollection As CheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents lstDB As ListBox
    Friend WithEvents TimerUser As Timer
    Friend WithEvents PrintDialog1 As PrintDialog

    ''' <summary>
    ''' The connection string is concatenated from three shared values once, when the form instance
    ''' is created, so later changes to those values never reach this form's connection; creating
    ''' the OleDbConnection does not open it.
    ''' </summary>
    Dim m_Connection As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    ''' <summary>
    ''' Same one-time concatenation for the second connection, which both m_command2 and
    ''' m_commandUser2 use.
    ''' </summary>
    Dim m_Connection2 As New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    ''' <summary>
    ''' The five numbered connections and m_ConnectionW each take a single shared value as their
    ''' whole connection string, fixed at construction.
    ''' </summary>
    Dim m_ConnectionDB1 As New OleDbConnection(p_strOnlinePathDB1)
    Dim m_ConnectionDB2 As New OleDbConnection(p_strOnlinePathDB2)
    Dim m_ConnectionDB3 As New OleDbConnection(p_strOnlinePathDB3)
    Dim m_ConnectionDB4 As New OleDbConnection(p_strOnlinePathDB4)
    Dim m_ConnectionDB5 As New OleDbConnection(p_strOnlinePathDB5)
    Dim m_ConnectionW As New OleDbConnection(p_strOnlinePathW)
    ''' <summary>
    ''' Every command starts with empty CommandText and a connection fixed here, so callers must set
    ''' the text and open the matching connection before executing it.
    ''' </summary>
    Dim m_command As New OleDbCommand("", m_Connection)
    Dim m_command2 As New OleDbCommand("", m_Connection2)
    Dim m_commandDB1 As New OleDbCommand("", m_ConnectionDB1)
    Dim m_commandDB2 As New OleDbCommand("", m_ConnectionDB2)
    Dim m_commandDB3 As New OleDbCommand("", m_ConnectionDB3)
    Dim m_commandDB4 As New OleDbCommand("", m_ConnectionDB4)
    Dim m_commandDB5 As New OleDbCommand("", m_ConnectionDB5)
    Dim m_commandW As New OleDbCommand("", m_ConnectionW)
    ''' <summary>
    ''' These commands share connections with m_command2 and m_commandDB1 through m_commandDB5, so
    ''' opening or closing one of those connections affects both commands of the pair.
    ''' </summary>
    Dim m_commandUser2 As New OleDbCommand("", m_Connection2)
    Dim m_commandUserDB1 As New OleDbCommand("", m_ConnectionDB1)
    Dim m_commandUserDB2 As New OleDbCommand("", m_ConnectionDB2)
    Dim m_commandUserDB3 As New OleDbCommand("", m_ConnectionDB3)
    Dim m_commandUserDB4 As New OleDbCommand("", m_ConnectionDB4)
    Dim m_commandUserDB5 As New OleDbCommand("", m_ConnectionDB5)
    ''' <summary>
    ''' Adapters are only declared and stay Nothing until constructed, unlike the DataTables below,
    ''' which exist empty from the start.
    ''' </summary>
    Dim m_daDataAdapter As OleDbDataAdapter
    Dim m_daDataAdapter1 As OleDbDataAdapter
    Dim m_daDataAdapterA As OleDbDataAdapter
    Dim m_daDataAdapterDI As OleDbDataAdapter
    Dim m_daDataAdapterG As OleDbDataAdapter
    Dim m_daDataAdapterGar As OleDbDataAdapter
    Dim m_daDataAdapterHead As OleDbDataAdapter
    Dim m_daDataAdapterMark As OleDbDataAdapter
    Dim m_daDataAdapterP As OleDbDataAdapter
    Dim m_daDataAdapterPay As OleDbDataAdapter
    Dim m_daDataAdapterPrint As OleDbDataAdapter
    Dim m_daDataAdapterJudge As OleDbDataAdapter
    Dim m_daDataAdapterC As OleDbDataAdapter
    Dim m_daDataAdapterD As OleDbDataAdapter
    Dim m_daDataAdapter_Other As OleDbDataAdapter
    Dim m_daDataAdapterW As OleDbDataAdapter
    Dim m_recSelect As New DataTable
    Dim m_recSelectA As New DataTable
    Dim m_recSelectMark As New DataTable
    Dim m_recSelect1 As New DataTable
    Dim m_recSelectD As New DataTable
    Dim m_recSelectDI As New DataTable
    Dim m_recSelectG As New DataTable
    Dim m_recSelectGar As New DataTable
    Dim m_recSelectHead As New DataTable
    Dim m_recSelectP As New DataTable
    Dim m_recSelectPay As New DataTable
    Dim m_recSelectPrint As New DataTable
    Dim m_recSelectJudge As New DataTable
    Dim m_recSelectC As New DataTable
    Dim m_recSelect_Other As New DataTable
    Dim m_recSelectW As New DataTable
    ''' <summary>
    ''' Only this flag gets an explicit start value of 0; the other Short fields default to 0
    ''' anyway, and the String fields start as Nothing rather than empty.
    ''' </summary>
    Dim m_shoWhereToGo As Short = 0
    Dim m_shoLetter As Short
    Dim m_strJCPayments As String
    Dim m_strJCStatementOfAccount As String
    Dim m_strJCMonthlyStatement As String
    Dim m_strSummaryStatement As String
    ''' <summary>
    ''' A bound of 48 gives each of these four arrays 49 slots, indexes 0 through 48, so all four
    ''' share the same index range; m_strCopies holds Short values despite its prefix.
    ''' </summary>
    Dim m_strPathFile(48) As String
    Dim m_shoPerforatedFile(48) As Short
    Dim m_shoOtherPaperFile(48) As Short
    Dim m_strCopies(48) As Short
    Dim m_shoBeenDone As Short
    Dim m_shoStatusBar As Short
    Dim m_strSQL As String
    Dim m_strC_CreditorsIDName As String
    Dim m_strC_PrimaryLastName As String
    Dim m_strC_PrimaryFirstName As String
    Dim m_strC_PrimaryMailname As String
    Dim m_strC_PrimaryMailname2 As String
    Dim m_strC_PrimaryEmail As String
    Dim m_strC_PrimaryPhone1 As String
    Dim m_strC_PrimaryPhone2 As String
    Dim m_strC_PrimaryAddress1 As String
    Dim m_strC_PrimaryAddress2 As String
    Dim m_strC_PrimaryCity As String
    Dim m_strC_PrimaryState As String
    Dim m_strC_PrimaryZip As String
    Dim m_strCasenumber As String
    Dim m_strJC_Agreement_Name As String
    Dim m_strJD_Agreement_Name As String
    Dim m_strPNameLine1 As String
    Dim m_strPNameLine2 As String
    Dim m_strPNameLine3 As String
    Dim m_strPlain1Address As String
    Dim m_strPlain2Address As String
    Dim m_strPlain3Address As String
    Dim m_strDNameLine1 As String
    Dim m_strDNameLine2 As String
    Dim m_strDNameLine3 As String
    Dim m_strDef1Address As String
    Dim m_strDef2Address As String
    Dim m_strDef3Address As String
    Dim m_strCourt As String
    Dim m_strCounty_Prefix As String
    Dim m_strCounty_Postfix As String
    Dim m_strCounty As String
    Dim m_strCountyUpperCase As String
    Dim m_strState As String
    Dim m_strCreditorID As String
    Dim m_strReasonForClose As String
    Dim m_strPath As String
    Dim m_strCreditor As String
    Dim m_shoSendEmail As Short
    Dim m_strEmail As String
    Dim m_strOutMail As String
    Dim m_strOutEmail As String
    Dim m_strReplyTo As String
    Dim m_lngSMPTPort As Long
    Dim m_strEmailPassword As String
    Dim m_strCompanyName As String
    Dim m_shoHasAcc As Short
    Dim m_strUserDefinedType1 As String
    Dim m_strUserDefinedType2 As String
    Dim m_strUserDefinedType3 As String
    Dim m_shoSkipShutDown As Short
    Dim m_shoWhichStatement As Short
    Dim m_strGarnisheeMonthly As String
    Dim m_strJDMonthly As String
    Dim m_strHeaderName As String
    Dim m_strOldPrinter As String

    ''' <summary>
    ''' Field initializers above, including all connections and commands, run before this body, so
    ''' they already exist when InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True,
            ' not during finalization, and is skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form dispose always runs last, after the container of components has been
            ' handled.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
