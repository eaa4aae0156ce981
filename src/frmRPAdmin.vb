' Declares the administration form's controls and its data-access state, but runs no queries
' itself. Ten OleDb connections are built from shared global strings when the form instance is
' created. Commands with empty SQL are bound to those connections, adapters are left unassigned,
' and each adapter has a matching empty DataTable. Dispose releases the designer's component
' container and then the base form, in that order.
Imports System.Data.OleDb
Imports IWshRuntimeLibrary
Imports System.ServiceProcess
Imports System.Net.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRPAdmin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as the connections and DataTables run before this body, so they
    ''' already exist when InitializeComponent creates the controls and assigns them to the
    ''' WithEvents fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still disposes its window and controls even if
        ' disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. The container is also Nothing when the designer added no
            ' non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause in the class attaches to whatever
    ''' control is currently assigned here. Replacing a field moves the handlers to the new control.
    ''' </summary>
    Friend WithEvents lstAccess As System.Windows.Forms.ListBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lstUsers As System.Windows.Forms.ListBox
    Friend WithEvents lblWIPHeader As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPlacement As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblPriorDate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblPriorPayment As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblPayment As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblJD_Agreement_Name As System.Windows.Forms.Label
    Friend WithEvents lblPercentPrincipal As System.Windows.Forms.Label
    Friend WithEvents lblAPR As System.Windows.Forms.Label
    Friend WithEvents lblCourtCost As System.Windows.Forms.Label
    Friend WithEvents lblOJCFees As System.Windows.Forms.Label
    Friend WithEvents lblInterestDate As System.Windows.Forms.Label
    Friend WithEvents lblAwardDate As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblCaseNumber As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents chkCompoundAPR As System.Windows.Forms.CheckBox
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents lblAmountJ As System.Windows.Forms.Label
    Friend WithEvents lblInterestStart As System.Windows.Forms.Label
    Friend WithEvents lblCreditorFees As System.Windows.Forms.Label
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label
    Friend WithEvents lblDateJ As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblAccountNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents lblClientNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents txtDebtorNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstDebtors As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblTotalBalance As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lstTransfer As System.Windows.Forms.ListBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblOweTotal As System.Windows.Forms.Label
    Friend WithEvents lstAccess1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents cmdAccount As System.Windows.Forms.Button
    Friend WithEvents cmdLock As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblTotalJ As System.Windows.Forms.Label
    Friend WithEvents lblTotalC As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfAccounts As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoLast As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFirst As System.Windows.Forms.RadioButton
    Friend WithEvents cmdRequest As System.Windows.Forms.Button
    Friend WithEvents cmdPTP As System.Windows.Forms.Button
    Friend WithEvents cmdPayments As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdBulkTransfer As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lstDB As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch these controls
    ''' directly but also block the form while they run.
    ''' </summary>
    Friend WithEvents TimerSync As System.Windows.Forms.Timer
    Friend WithEvents TimerUser As System.Windows.Forms.Timer

    ''' <summary>
    ''' The string is the shared prefix, then a path, then the shared suffix. The next connection
    ''' uses the same prefix and suffix with a different path. Constructing an OleDbConnection does
    ''' not open it.
    ''' </summary>
    Private m_Connection As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    Private m_Connection1 As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    ''' <summary>
    ''' This connection uses its own prefix, path and password globals rather than the pair shared
    ''' by the two above.
    ''' </summary>
    Private m_Connection2 As New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    ''' <summary>
    ''' These connections each take one complete global string. Any change to those globals after
    ''' the form is constructed does not reach these instances.
    ''' </summary>
    Private m_Connection4 As New OleDbConnection(p_strOnlinePath4)
    Private m_ConnectionDB1 As New OleDbConnection(p_strOnlinePathDB1)
    Private m_ConnectionDB2 As New OleDbConnection(p_strOnlinePathDB2)
    Private m_ConnectionDB3 As New OleDbConnection(p_strOnlinePathDB3)
    Private m_ConnectionDB4 As New OleDbConnection(p_strOnlinePathDB4)
    Private m_ConnectionDB5 As New OleDbConnection(p_strOnlinePathDB5)
    Private m_ConnectionW As New OleDbConnection(p_strOnlinePathW)
    ''' <summary>
    ''' Every command starts with empty CommandText bound to one connection, so CommandText must be
    ''' set and the connection opened before an Execute call.
    ''' </summary>
    Private m_command As New OleDbCommand("", m_Connection)
    Private m_command1 As New OleDbCommand("", m_Connection1)
    Private m_command2 As New OleDbCommand("", m_Connection2)
    Private m_commandDB2 As New OleDbCommand("", m_ConnectionDB2)
    Private m_commandDB3 As New OleDbCommand("", m_ConnectionDB3)
    Private m_commandDB4 As New OleDbCommand("", m_ConnectionDB4)
    Private m_commandDB5 As New OleDbCommand("", m_ConnectionDB5)
    ''' <summary>
    ''' This command shares m_Connection2 with m_command2. The later commands likewise pair with
    ''' m_commandDB2 through m_commandDB5 on the same connections, so opening or closing one
    ''' connection affects both commands in a pair.
    ''' </summary>
    Private m_commandUser2 As New OleDbCommand("", m_Connection2)
    Private m_commandUserDB1 As New OleDbCommand("", m_ConnectionDB1)
    Private m_commandUserDB2 As New OleDbCommand("", m_ConnectionDB2)
    Private m_commandUserDB3 As New OleDbCommand("", m_ConnectionDB3)
    Private m_commandUserDB4 As New OleDbCommand("", m_ConnectionDB4)
    Private m_commandUserDB5 As New OleDbCommand("", m_ConnectionDB5)
    ''' <summary>
    ''' Adapters are Nothing until assigned, so each must be created with a select command before
    ''' Fill is called on it.
    ''' </summary>
    Private m_daDataAdapter As OleDbDataAdapter
    Private m_daDataAdapter1 As OleDbDataAdapter
    Private m_daDataAdapterID As OleDbDataAdapter
    Private m_daDataAdapterD As OleDbDataAdapter
    Private m_daDataAdapterVal As OleDbDataAdapter
    Private m_daDataAdapter_Other As OleDbDataAdapter
    Private m_daDataAdapterSync99 As OleDbDataAdapter
    Private m_daDataAdapterW As OleDbDataAdapter

    ''' <summary>
    ''' Each table pairs by suffix with an adapter above. Fill adds rows to a table that already has
    ''' some, so rows from an earlier fill remain unless the table is cleared first.
    ''' </summary>
    Private m_recSelect As New DataTable
    Private m_recSelect1 As New DataTable
    Private m_recSelectID As New DataTable
    Private m_recSelectD As New DataTable
    Private m_recSelectVal As New DataTable
    Private m_recSelect_Other As New DataTable
    Private m_recSelectSync99 As New DataTable
    Private m_recSelectW As New DataTable

    ''' <summary>
    ''' These Short fields start at 0, and the Long counters below start at 0 too.
    ''' </summary>
    Private m_shoWhereToGo As Short
    Private m_strSQL As String
    Private m_shoOnline As Short
    Private m_shoFirstTime As Short
    ''' <summary>
    ''' This starts as the literal "&lt; Select All &gt;" text rather than Nothing, so comparing
    ''' against it works before any assignment.
    ''' </summary>
    Private m_strOldClick As String = "< Select All >"
    Private m_lngTotalAccounts As Long
    Private m_lngPlaced As Long
    Private m_shoCloseRequest As Short
    Private m_shoLastPop As Short
    Private m_shoDebtorNotes As Short
    Private m_shoCancel As Short
    ''' <summary>
    ''' These strings start as Nothing, not as empty strings, so code that uses them must allow for
    ''' Nothing until they are assigned.
    ''' </summary>
    Private m_strUserDefinedType1 As String
    Private m_strUserDefinedType2 As String
    Private m_strUserDefinedType3 As String
    Private m_shoLinda As Short
End Class
