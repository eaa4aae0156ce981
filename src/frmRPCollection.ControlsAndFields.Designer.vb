Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmRPCollection
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdManualDialer As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstStates As System.Windows.Forms.ListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rdoAllAccounts As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMyAccounts As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents rdoAmount As System.Windows.Forms.RadioButton
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditor As System.Windows.Forms.Label
    Friend WithEvents rdoState As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCreditor As System.Windows.Forms.RadioButton
    Friend WithEvents txtIdNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditorHeader As System.Windows.Forms.Label
    Friend WithEvents lstNameList As System.Windows.Forms.ListBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents rdoGarnishments As System.Windows.Forms.RadioButton
    Friend WithEvents rdoExpiringSOL As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLatePayments As System.Windows.Forms.RadioButton
    Friend WithEvents rdoWIP As System.Windows.Forms.RadioButton
    Friend WithEvents rdoExpiringAgreements As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReviews As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPossDebtorExams As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDebtorExams As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPossGarnishments As System.Windows.Forms.RadioButton
    Friend WithEvents lstWIP As System.Windows.Forms.ListBox
    Friend WithEvents lstGarnishments As System.Windows.Forms.ListBox
    Friend WithEvents lstExpiringAgreements As System.Windows.Forms.ListBox
    Friend WithEvents lblAgreementsDue As System.Windows.Forms.Label
    Friend WithEvents lblSOLDue As System.Windows.Forms.Label
    Friend WithEvents lblWIPDue As System.Windows.Forms.Label
    Friend WithEvents lblReviewsDue As System.Windows.Forms.Label
    Friend WithEvents lstExpiringSOL As System.Windows.Forms.ListBox
    Friend WithEvents lstContractsOut As System.Windows.Forms.ListBox
    Friend WithEvents lstReview As System.Windows.Forms.ListBox
    Friend WithEvents lstLatePayments As System.Windows.Forms.ListBox
    Friend WithEvents lblLatePayments As System.Windows.Forms.Label
    Friend WithEvents lblActiveGarnishments As System.Windows.Forms.Label
    Friend WithEvents lblPossDebtorExams1 As System.Windows.Forms.Label
    Friend WithEvents lblActiveDebtorExams As System.Windows.Forms.Label
    Friend WithEvents lblPossGarnishments As System.Windows.Forms.Label
    Friend WithEvents lstPossGarnishments As System.Windows.Forms.ListBox
    Friend WithEvents lstDebtorExams As System.Windows.Forms.ListBox
    Friend WithEvents lstPossDebtorExams As System.Windows.Forms.ListBox
    Friend WithEvents lblContractsOut As System.Windows.Forms.Label
    Friend WithEvents rdoContractsOut As System.Windows.Forms.RadioButton
    Friend WithEvents lblVerifyAddresses1 As System.Windows.Forms.Label
    Friend WithEvents rdoVerifyAddresses As System.Windows.Forms.RadioButton
    Friend WithEvents lstVerifyAddresses As System.Windows.Forms.ListBox
    Friend WithEvents lstMain As System.Windows.Forms.ListBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOnlineID As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents lblReviewLettersDue As System.Windows.Forms.Label
    Friend WithEvents rdoReviewLetters As System.Windows.Forms.RadioButton
    Friend WithEvents lstReviewLetters As System.Windows.Forms.ListBox
    Friend WithEvents lstAccounts As System.Windows.Forms.ListBox
    Friend WithEvents Line13 As System.Windows.Forms.Label
    Friend WithEvents cmdResetList As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstDB As System.Windows.Forms.ListBox
    Friend WithEvents TimerSync As System.Windows.Forms.Timer
    Friend WithEvents cboAccountStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TimerUser As System.Windows.Forms.Timer
    Friend WithEvents lblAccountStatus As System.Windows.Forms.Label

    ' ------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' Private data
    ' ------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Dim m_Connection As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    ''' <summary>
    ''' Field initializers run before the constructor body, so the p_str path and password values
    ''' must already be set when the form is created. Each connection string is built once per
    ''' instance, and later changes to those values do not reach an open form.
    ''' </summary>
    Dim m_Connection1 As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    ''' <summary>
    ''' The users database is built from its own prefix, path and password values rather than from
    ''' the connection string used for the main and BK paths.
    ''' </summary>
    Dim m_Connection2 As OleDbConnection = New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    Dim m_Connection7A As OleDbConnection = New OleDbConnection(p_strOnlinePath7)
    Dim m_ConnectionDB1 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB1)
    Dim m_ConnectionDB2 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB2)
    Dim m_ConnectionDB3 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB3)
    Dim m_ConnectionDB4 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB4)
    Dim m_ConnectionDB5 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB5)
    Dim m_ConnectionW As OleDbConnection = New OleDbConnection(p_strOnlinePathW)
    ''' <summary>
    ''' Commands start with empty text. CommandText must be set before each execute, and the command
    ''' keeps the connection it was created with.
    ''' </summary>
    Dim m_command As OleDbCommand = New OleDbCommand("", m_Connection)
    Dim m_command1 As OleDbCommand = New OleDbCommand("", m_Connection1)
    Dim m_command2 As OleDbCommand = New OleDbCommand("", m_Connection2)
    Dim m_command7A As OleDbCommand = New OleDbCommand("", m_Connection7A)
    ''' <summary>
    ''' m_commandDB2 and m_commandUserDB2 share m_ConnectionDB2, as the other DB3–DB5 pairs share
    ''' theirs. Opening or closing that connection affects both commands of the pair.
    ''' </summary>
    Dim m_commandDB2 As OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
    Dim m_commandDB3 As OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
    Dim m_commandDB4 As OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
    Dim m_commandDB5 As OleDbCommand = New OleDbCommand("", m_ConnectionDB5)
    Dim m_commandW As OleDbCommand = New OleDbCommand("", m_ConnectionW)
    ''' <summary>
    ''' m_commandUser2 shares m_Connection2 with m_command2, so both depend on that one connection's
    ''' open state.
    ''' </summary>
    Dim m_commandUser2 As OleDbCommand = New OleDbCommand("", m_Connection2)
    ''' <summary>
    ''' m_ConnectionDB1 is used through m_commandUserDB1; no m_commandDB1 is declared here.
    ''' </summary>
    Dim m_commandUserDB1 As OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
    Dim m_commandUserDB2 As OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
    Dim m_commandUserDB3 As OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
    Dim m_commandUserDB4 As OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
    Dim m_commandUserDB5 As OleDbCommand = New OleDbCommand("", m_ConnectionDB5)
    ''' <summary>
    ''' Adapters stay Nothing until assigned, so any use before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Dim m_daDataAdapter As OleDbDataAdapter
    Dim m_daDataAdapterA As OleDbDataAdapter
    Dim m_daDataAdapter1 As OleDbDataAdapter
    Dim m_daDataAdapter_Company As OleDbDataAdapter
    Dim m_daDataAdapter_CompanyBK As OleDbDataAdapter
    Dim m_daDataAdapterAccounts As OleDbDataAdapter
    Dim m_daDataAdapterSync99 As OleDbDataAdapter
    Dim m_daDataAdapter_Other As OleDbDataAdapter
    Dim m_daDataAdapterW As OleDbDataAdapter
    ''' <summary>
    ''' Each table is created once per form instance. Filling the same table again adds to its rows
    ''' unless it is cleared first.
    ''' </summary>
    Dim m_recSelect As DataTable = New DataTable()
    Dim m_recSelectA As DataTable = New DataTable()
    Dim m_recSelect1 As DataTable = New DataTable()
    Dim m_recSelect_Company As DataTable = New DataTable()
    Dim m_recSelect_CompanyBK As DataTable = New DataTable()
    Dim m_recSelectAccounts As DataTable = New DataTable()
    Dim m_recSelectSync99 As DataTable = New DataTable()
    Dim m_recSelect_Other As DataTable = New DataTable()
    Dim m_recSelectW As DataTable = New DataTable()
    Dim m_shoHandler1 As Short
    Dim m_shoWhereToGo As Short
    Dim m_strSQL As String
    Dim m_lngVerifyDays As Long
    Dim m_lngExpiringSOL As Long
    Dim m_lngExpiringAgreement As Long
    Dim m_shoStatusBar As Short
    Dim m_shoStatusBar2 As Short
    ''' <summary>
    ''' These maximums are Short, so any value set against them must stay within -32768 to 32767.
    ''' </summary>
    Dim m_shoBarMax As Short = 1200
    Dim m_shoBarMax2 As Short = 600
    Dim m_shoIsAdmin As Short
    Dim m_strUserDefinedType1 As String
    Dim m_strUserDefinedType2 As String
    Dim m_strUserDefinedType3 As String
    Dim m_shoLinda As Short
    Dim m_shoMyAccounts As Short
    Dim m_shoSkipShutDown As Short

    ''' <summary>
    ''' All field initializers, including every connection and command above, run before
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' With disposing False the call comes from finalization, where other managed objects
            ' must not be touched. components is Nothing when the designer added nothing that
            ' needs it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
