' Sets up the state of a preferences form. Its field initializers build one OleDb connection per
' database from module-level strings, bind one or more empty commands to each connection, and
' allocate empty DataTables, colour copies and fixed-size path arrays. The constructor then calls
' InitializeComponent. Dispose releases the component container before the base form cleans up.
' Field initializers run before the constructor body, so the module-level strings and colours must
' already hold their values when the form is created.
Option Explicit On
Imports System.Data.OleDb

Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each connection string is built by concatenating module-level strings. Constructing a
    ''' connection does not open it, so callers must open and close it around each use.
    ''' </summary>
    Private m_Connection As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)  'Add the connection of the database
    Private m_Connection1 As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    Private m_Connection2 As OleDbConnection = New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    Private m_Connection3 As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strPathPath)
    Private m_Connection4 As OleDbConnection = New OleDbConnection(p_strOnlinePath4)
    Private m_ConnectionDB1 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB1)
    Private m_ConnectionDB2 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB2)
    Private m_ConnectionDB3 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB3)
    Private m_ConnectionDB4 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB4)
    Private m_ConnectionDB5 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB5)
    Private m_ConnectionW As OleDbConnection = New OleDbConnection(p_strOnlinePathW)
    ''' <summary>
    ''' Every command starts with empty text and must have CommandText set before it runs. Only its
    ''' connection is fixed here.
    ''' </summary>
    Private m_command As OleDbCommand = New OleDbCommand("", m_Connection)  'Add the command of the database
    Private m_command1 As OleDbCommand = New OleDbCommand("", m_Connection1)
    Private m_command2 As OleDbCommand = New OleDbCommand("", m_Connection2)
    Private m_command3 As OleDbCommand = New OleDbCommand("", m_Connection3)
    Private m_command4 As OleDbCommand = New OleDbCommand("", m_Connection4)
    Private m_commandDB1 As OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
    Private m_commandDB2 As OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
    Private m_commandDB3 As OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
    Private m_commandDB4 As OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
    Private m_commandDB5 As OleDbCommand = New OleDbCommand("", m_ConnectionDB5)
    Private m_commandW As OleDbCommand = New OleDbCommand("", m_ConnectionW)
    ''' <summary>
    ''' These share connection objects with m_command2 and m_commandDB1 to m_commandDB5. Opening or
    ''' closing one of those connections therefore affects both commands bound to it.
    ''' </summary>
    Private m_commandUser2 As OleDbCommand = New OleDbCommand("", m_Connection2)
    Private m_commandUserDB1 As OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
    Private m_commandUserDB2 As OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
    Private m_commandUserDB3 As OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
    Private m_commandUserDB4 As OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
    Private m_commandUserDB5 As OleDbCommand = New OleDbCommand("", m_ConnectionDB5)

    Private m_recSelect As DataTable = New DataTable
    Private m_recSelect1 As DataTable = New DataTable
    Private m_recSelect2 As DataTable = New DataTable
    Private m_recSelect4 As DataTable = New DataTable
    Private m_recSelect_Company As DataTable = New DataTable
    Private m_recSelect_Other As DataTable = New DataTable
    Private m_recSelectToggle As DataTable = New DataTable
    Private m_recSelectC As DataTable = New DataTable
    Private m_recSelectAcc As DataTable = New DataTable
    Private m_recSelectID As DataTable = New DataTable
    Private m_recSelectDel As DataTable = New DataTable
    Private m_recSelectP1 As DataTable = New DataTable
    Private m_recSelectSync99 As DataTable = New DataTable
    Private m_recSelectUsers As DataTable = New DataTable
    Private m_recSelectTemp As DataTable = New DataTable
    Private m_recSelectW As DataTable = New DataTable
    Private m_shoStateNumber As Short = 0         'Initialize The State number
    ''' <summary>
    ''' Color is a structure, so these fields keep the global values as they stood when the form was
    ''' created. Later changes to the globals do not reach them.
    ''' </summary>
    Private m_clrBackColorMove As Color = p_clrBackColorMove
    Private m_clrBackColorDefault As Color = p_clrBackColorDefault
    Private m_clrFontColorDefault As Color = p_clrFontColorDefault
    ''' <summary>
    ''' VB array declarations give upper bounds, so these arrays hold 101, 101 and 51 elements,
    ''' indexed 0 to 100, 0 to 100 and 0 to 50.
    ''' </summary>
    Private m_strCollectionPath(100) As String
    Private m_strJudgmentPath(100) As String
    Private m_strSolicitationPath(50) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing until something assigns it. Managed cleanup is skipped when
            ' disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
