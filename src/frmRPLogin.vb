' Declares the login form's controls together with a bank of OleDb connections, commands,
' adapters, result tables and state fields that the rest of the form shares. Each connection's
' string is fixed when the form is constructed, by joining module-level path and password pieces.
' Each command is bound to the connection with the same suffix and starts with empty text, so
' callers must set CommandText and open that connection before running it. Field initializers run
' before the InitializeComponent call in New. Dispose releases the designer's component container
' before the base form.
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports IWshRuntimeLibrary
Imports System.ServiceProcess
Imports System.Diagnostics.Process
Imports System.Management
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents makes any Handles clause on these controls follow whatever object the field
    ''' currently holds, detaching from the old control and attaching to the new one if the field is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblPanelLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls down to lblUserName4 form four numbered sets, each with a company label, a
    ''' user-name box and a password box with their labels. Their order in this list has no effect
    ''' on layout or tab order, which are set by control properties.
    ''' </summary>
    Friend WithEvents txtPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword1 As System.Windows.Forms.Label
    Friend WithEvents lblUserName1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName2 As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword2 As System.Windows.Forms.Label
    Friend WithEvents lblUserName2 As System.Windows.Forms.Label
    Friend WithEvents lblCompany3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword3 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName3 As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword3 As System.Windows.Forms.Label
    Friend WithEvents lblUserName3 As System.Windows.Forms.Label
    Friend WithEvents lblCompany4 As System.Windows.Forms.Label
    Friend WithEvents txtPassword4 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName4 As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword4 As System.Windows.Forms.Label
    Friend WithEvents lblUserName4 As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents chkResizerOn As System.Windows.Forms.CheckBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents chkDisableLocal As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaster As System.Windows.Forms.CheckBox
    Friend WithEvents txtMasterID As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The three pieces are joined with no separator added, so each piece must carry its own
    ''' delimiters. The string is read once, at construction, so later changes to the module-level
    ''' pieces do not reach this connection unless ConnectionString is reassigned. Creating the
    ''' connection does not open it.
    ''' </summary>
    Private m_Connection As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    Private m_Connection1 As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    ''' <summary>
    ''' Unlike the main and backup connections above, this one uses its own prefix and password
    ''' pieces rather than p_strConnectionString and p_strMainPassPost.
    ''' </summary>
    Private m_Connection2 As New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    Private m_Connection3 As New OleDbConnection(p_strConnectionString & p_strPathPath)
    ''' <summary>
    ''' These take their whole connection string from one module-level value each, with nothing
    ''' appended.
    ''' </summary>
    Private m_Connection4 As New OleDbConnection(p_strOnlinePath4)
    ''' <summary>
    ''' The five numbered DB connections start without a usable connection string, so
    ''' ConnectionString must be assigned before Open is called on any of them.
    ''' </summary>
    Private m_ConnectionDB1 As New OleDbConnection("")
    Private m_ConnectionDB2 As New OleDbConnection("")
    Private m_ConnectionDB3 As New OleDbConnection("")
    Private m_ConnectionDB4 As New OleDbConnection("")
    Private m_ConnectionDB5 As New OleDbConnection("")
    Private m_ConnectionH As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathH & p_strMainPassPost)
    Private m_ConnectionM As New OleDbConnection(p_strOnlinePathM)
    Private m_ConnectionW As New OleDbConnection(p_strOnlinePathW)

    ''' <summary>
    ''' Every command is created against the connection with the matching suffix and with no text.
    ''' Executing one needs its CommandText set and its own connection open, because OleDb does not
    ''' open the connection for a direct Execute call.
    ''' </summary>
    Private m_command As New OleDbCommand("", m_Connection)
    Private m_command1 As New OleDbCommand("", m_Connection1)
    Private m_command2 As New OleDbCommand("", m_Connection2)
    Private m_command3 As New OleDbCommand("", m_Connection3)
    Private m_command4 As New OleDbCommand("", m_Connection4)
    Private m_commandDB1 As New OleDbCommand("", m_ConnectionDB1)
    Private m_commandDB2 As New OleDbCommand("", m_ConnectionDB2)
    Private m_commandDB3 As New OleDbCommand("", m_ConnectionDB3)
    Private m_commandDB4 As New OleDbCommand("", m_ConnectionDB4)
    Private m_commandDB5 As New OleDbCommand("", m_ConnectionDB5)
    Private m_commandH As New OleDbCommand("", m_ConnectionH)
    Private m_commandM As New OleDbCommand("", m_ConnectionM)
    Private m_commandW As New OleDbCommand("", m_ConnectionW)

    ''' <summary>
    ''' The adapters start as Nothing and must be constructed before Fill or Update is called. An
    ''' adapter's Fill opens and then closes its select command's connection itself if that
    ''' connection was closed.
    ''' </summary>
    Private m_daDataAdapter As OleDbDataAdapter
    Private m_daDataAdapter1 As OleDbDataAdapter
    Private m_daDataAdapter2 As OleDbDataAdapter
    Private m_daDataAdapter3 As OleDbDataAdapter
    Private m_daDataAdapterBK1 As OleDbDataAdapter
    Private m_daDataAdapterBK2 As OleDbDataAdapter
    Private m_daDataAdapterBK3 As OleDbDataAdapter
    Private m_daDataAdapterBK4 As OleDbDataAdapter
    Private m_daDataAdapterBK5 As OleDbDataAdapter
    Private m_daDataAdapterBK6 As OleDbDataAdapter
    Private m_daDataAdapterCo As OleDbDataAdapter
    Private m_daDataAdapterChkData As OleDbDataAdapter
    Private m_daDataAdapterDups As OleDbDataAdapter
    Private m_daDataAdapterE As OleDbDataAdapter
    Private m_daDataAdapterGarn As OleDbDataAdapter
    Private m_daDataAdapterHistory5 As OleDbDataAdapter
    Private m_daDataAdapterHistory6 As OleDbDataAdapter
    Private m_daDataAdapterMain1 As OleDbDataAdapter
    Private m_daDataAdapterMain2 As OleDbDataAdapter
    Private m_daDataAdapterMain3 As OleDbDataAdapter
    Private m_daDataAdapterMain4 As OleDbDataAdapter
    Private m_daDataAdapterMain5 As OleDbDataAdapter
    Private m_daDataAdapterMain6 As OleDbDataAdapter
    Private m_daDataAdapterMM As OleDbDataAdapter
    Private m_daDataAdapterMM1 As OleDbDataAdapter
    Private m_daDataAdapterOnline1 As OleDbDataAdapter
    Private m_daDataAdapterOnline2 As OleDbDataAdapter
    Private m_daDataAdapterOnline3 As OleDbDataAdapter
    Private m_daDataAdapterOnline4 As OleDbDataAdapter
    Private m_daDataAdapterOnline5 As OleDbDataAdapter
    Private m_daDataAdapterOnline6 As OleDbDataAdapter
    Private m_daDataAdapterOnline7 As OleDbDataAdapter
    Private m_daDataAdapterOnline8 As OleDbDataAdapter
    Private m_daDataAdapterOnline9 As OleDbDataAdapter
    Private m_daDataAdapterPr As OleDbDataAdapter
    Private m_daDataAdapterUP As OleDbDataAdapter
    Private m_daDataAdapterUser As OleDbDataAdapter
    Private m_daDataAdapterR As OleDbDataAdapter
    Private m_daDataAdapterRD2 As OleDbDataAdapter
    Private m_daDataAdapterU As OleDbDataAdapter
    Private m_daDataAdapterW As OleDbDataAdapter
    Private m_daDataAdapterWFields As OleDbDataAdapter

    ''' <summary>
    ''' The tables exist from construction, so Fill can target them at once. Fill adds to whatever
    ''' rows a table already holds, so a table reused for a second query keeps the earlier rows
    ''' unless it is cleared first.
    ''' </summary>
    Private m_recSelect As New DataTable
    Private m_recSelect1 As New DataTable
    Private m_recSelect2 As New DataTable
    Private m_recSelect3 As New DataTable
    Private m_recSelectBK1 As New DataTable
    Private m_recSelectBK2 As New DataTable
    Private m_recSelectBK3 As New DataTable
    Private m_recSelectBK4 As New DataTable
    Private m_recSelectBK5 As New DataTable
    Private m_recSelectBK6 As New DataTable
    Private m_recSelectChkData As New DataTable
    Private m_recSelectCo As New DataTable
    Private m_recSelectDups As New DataTable
    Private m_recSelectE As New DataTable
    Private m_recSelectGarn As New DataTable
    Private m_recSelectHistory5 As New DataTable
    Private m_recSelectHistory6 As New DataTable
    Private m_recSelectMain1 As New DataTable
    Private m_recSelectMain2 As New DataTable
    Private m_recSelectMain3 As New DataTable
    Private m_recSelectMain4 As New DataTable
    Private m_recSelectMain5 As New DataTable
    Private m_recSelectMain6 As New DataTable
    Private m_recSelectMM As New DataTable
    Private m_recSelectMM1 As New DataTable
    Private m_recSelectOnline1 As New DataTable
    Private m_recSelectOnline2 As New DataTable
    Private m_recSelectOnline3 As New DataTable
    Private m_recSelectOnline4 As New DataTable
    Private m_recSelectOnline5 As New DataTable
    Private m_recSelectOnline6 As New DataTable
    Private m_recSelectOnline7 As New DataTable
    Private m_recSelectOnline8 As New DataTable
    Private m_recSelectOnline9 As New DataTable
    Private m_recSelectPr As New DataTable
    Private m_recSelectU As New DataTable
    Private m_recSelectUP As New DataTable
    Private m_recSelectUser As New DataTable
    Private m_recSelectR As New DataTable
    Private m_recSelectRD2 As New DataTable
    Private m_recSelectW As New DataTable
    Private m_recSelectWFields As New DataTable

    ''' <summary>
    ''' Short fields used as flags and counters start at 0, so a flag reads as unset until code
    ''' assigns it.
    ''' </summary>
    Private m_shoWhereToGo As Short
    Private m_shoStatusBar As Short
    ''' <summary>
    ''' The progress counter wraps to 0 past this value, so it must not exceed ProgressBar1.Maximum
    ''' (50 in the designer); ProgressBar.Value throws outside Minimum to Maximum.
    ''' </summary>
    Private m_shoBarMax As Short = 50
    ''' <summary>
    ''' String fields start as Nothing rather than empty. Comparisons with the VB = operator treat
    ''' Nothing as equal to an empty string, but calling an instance method such as Trim on Nothing
    ''' throws.
    ''' </summary>
    Private m_strSQL As String
    Private m_shoUpdateAccount As Short
    Private m_strIDChanged1 As String
    Private m_strIDChanged2 As String
    Private m_strIDChanged3 As String
    Private m_strIDChanged4 As String
    Private m_strNameChanged1 As String
    Private m_strNameChanged2 As String
    Private m_strNameChanged3 As String
    Private m_strNameChanged4 As String
    Private m_strConnectStringChanged1 As String
    Private m_strConnectStringChanged2 As String
    Private m_strConnectStringChanged3 As String
    Private m_strConnectStringChanged4 As String
    ''' <summary>
    ''' The four Changed flags are numbered 2 to 5, while m_shoRPSOnlineDB1 to m_shoRPSOnlineDB5
    ''' below run from 1 to 5. DB1 therefore has no matching Changed flag here.
    ''' </summary>
    Private m_shoRPSOnlineDB2Changed As Short
    Private m_shoRPSOnlineDB3Changed As Short
    Private m_shoRPSOnlineDB4Changed As Short
    Private m_shoRPSOnlineDB5Changed As Short
    Private m_strCompanyName As String
    Private m_strCompanyContact As String
    Private m_strCompanyAddress1 As String
    Private m_strCompanyAddress2 As String
    Private m_strCompanyPhone As String
    Private m_strCompanyEmail As String
    Private m_strAffiliation As String
    Private m_strComputerName As String
    Private m_shoSuspend As Short
    Private m_shoSuspendChanged As Short
    Private m_shoFreeVersionChanged As Short
    Private m_shoAccounts100Changed As Short
    Private m_strCompanyPhone2 As String
    Private m_strCompanyFax As String
    Private m_strCompanyWebSite As String
    Private m_strAgreeCompany As String
    Private m_strAgreeState As String
    Private m_strAgreeStateUpperCase As String
    Private m_strAgreeType As String
    Private m_strAgreeDays As String
    Private m_strEnvelopeReturnName As String
    Private m_strConn4Open As String
    Private m_shoMasterDone As Short
    Private m_shoRedo As Short
    Private m_shoNeedInsert As Short
    ''' <summary>
    ''' Now is evaluated when the form object is constructed, not when it is shown. Any elapsed time
    ''' measured from this value includes the gap between construction and display.
    ''' </summary>
    Private m_dteStart As Date = Now
    Private m_shoRPSOnlineDB1 As Short
    Private m_shoRPSOnlineDB2 As Short
    Private m_shoRPSOnlineDB3 As Short
    Private m_shoRPSOnlineDB4 As Short
    Private m_shoRPSOnlineDB5 As Short
    Private m_shoUpdateOnline As Short
    Private m_shoTransfer As Short
    Private m_shoCheckDBDups As Short
    Private m_shoSkipShutDown As Short

    ''' <summary>
    ''' By the time InitializeComponent runs, all the field initializers above have already created
    ''' the connections, commands and tables.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' components stays Nothing when the designer added nothing to it, hence the check.
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
