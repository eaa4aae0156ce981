' Declares the controls and private state of a Windows Forms form whose controls cover company
' contact fields, a set of radio-button choices, several labels and link labels, three buttons and
' two timers. The designer-generated attribute marks the class as laid out by the Windows Form
' Designer. Because the class is Partial, these declarations merge at compile time with every
' other Partial declaration of frmRPLicense, so all its methods share the fields declared here.
' OleDb adapters and command builders are kept as fields so their data-access state lasts as long
' as the form.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRPLicense
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this class subscribe to these controls' events with a Handles
    ''' clause, and assigning a new control to one of these fields moves those handlers onto the new
    ''' control.
    ''' </summary>
    Friend WithEvents cmdExit As Button
    Friend WithEvents lblExpirationDate As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblLicense As Label
    Friend WithEvents Line6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents GroupBox1 As GroupBox
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive in Windows Forms, so
    ''' checking one clears the others in that same container.
    ''' </summary>
    Friend WithEvents rdo300 As RadioButton
    Friend WithEvents rdo200 As RadioButton
    Friend WithEvents rdo100 As RadioButton
    Friend WithEvents rdo25 As RadioButton
    Friend WithEvents rdo400 As RadioButton
    Friend WithEvents rdo500 As RadioButton
    Friend WithEvents rdo999 As RadioButton
    Friend WithEvents lblAmountDue As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblCurrentAccounts As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents cmdResetPlan As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtCompanyAddress2 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents txtCompanyPhone1 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents txtCompanyAddress1 As TextBox
    Friend WithEvents txtCompanyContact As TextBox
    Friend WithEvents txtCompanyName As TextBox
    Friend WithEvents txtCompanyEmail As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtAffiliation As TextBox
    Friend WithEvents Label263 As Label
    Friend WithEvents txtCompanyZip As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtCompanyID As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtDateOfUpdate As TextBox
    Friend WithEvents cmdRegister As Button
    Friend WithEvents lblDebtorMainHeader As Label
    Friend WithEvents lblKeyCodeHeader As Label
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents txtCompanyEmail1 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label265 As Label
    Friend WithEvents txtComputerName As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents lblCredit As Label
    Friend WithEvents rdo5 As RadioButton
    Friend WithEvents rdo600 As RadioButton
    Friend WithEvents lblUsers As Label
    Friend WithEvents lblQuarterlyPay As Label
    Friend WithEvents lblQuarterlyLabel As Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch these controls
    ''' directly, but a slow handler freezes the form while it runs.
    ''' </summary>
    Friend WithEvents TimerSync As Timer
    Friend WithEvents TimerUser As Timer
    Friend WithEvents chkAccounts100 As CheckBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label26 As Label

    ''' <summary>
    ''' Each adapter is held as a field rather than a local, so whatever configures it and whatever
    ''' later fills or updates through it can be separate steps.
    ''' </summary>
    Private m_daDataAdapter As OleDbDataAdapter
    Private m_daDataAdapter_Company As OleDbDataAdapter
    Private m_daDataAdapter_CompanyBK As OleDbDataAdapter
    Private m_daDataAdapterSync99 As OleDbDataAdapter
    Private m_daDataAdapterW As OleDbDataAdapter
    ''' <summary>
    ''' Once bound to an adapter, an OleDbCommandBuilder generates that adapter's insert, update and
    ''' delete commands from its single-table select, so that select must return a primary key or
    ''' unique column.
    ''' </summary>
    Private m_cbCommandBuilder_Company As OleDbCommandBuilder
    Private m_cbCommandBuilder_CompanyBK As OleDbCommandBuilder
    ''' <summary>
    ''' These Short fields start at 0 when the form is constructed, until something assigns them.
    ''' </summary>
    Private m_shoNewAccount As Short
    Private m_shoConnectionOpen As Short
    Private m_shoNoConnection As String
    Private m_shoSkipClose As Short
    ''' <summary>
    ''' String fields start as Nothing until assigned.
    ''' </summary>
    Private m_strCompanyName As String
    Private m_strCompanyContact As String
    Private m_strCompanyAddress1 As String
    Private m_strCompanyAddress2 As String
    Private m_strCompanyPhone As String
    Private m_strCompanyEmail As String
    Private m_strCompanyPhone1 As String
    Private m_strAffiliation As String
    Private m_strComputerName As String
    Private m_shoInvalidCode As Short
    Private m_strSQL As String
    Private m_shoIs5 As Short
    Private m_shoWhereToGo As Short
    Private m_strOnlineID As String
    Private m_shoLinda As Short
    ''' <summary>
    ''' Decimal holds base-ten values exactly, avoiding the binary rounding that Double applies to
    ''' fractional amounts; it starts at 0.
    ''' </summary>
    Private m_decBalanceSearch As Decimal
End Class
