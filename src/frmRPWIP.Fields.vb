' Holds the form's shared data-access state and handles its construction and disposal. Connection
' objects get strings built from module-level values when the form is created, and commands with
' empty text are bound to those connections. Result tables and parallel 16-slot Short arrays
' complete the state. Connections are created unopened, and each command needs its CommandText set
' before it runs.
Imports System.Data.OleDb
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports WshShell = IWshRuntimeLibrary.WshShell


Partial Public Class frmRPWIP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection strings are concatenated once, at construction, so the module-level values they
    ''' read must be assigned before the form is created; later changes to them do not reach these
    ''' objects.
    ''' </summary>
    Private m_Connection As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    Private m_Connection2 As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    Private m_ConnectionDB1 As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strOnlinePathDB1)
    Private m_ConnectionDB2 As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strOnlinePathDB2)
    Private m_ConnectionDB3 As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strOnlinePathDB3)
    Private m_ConnectionDB4 As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strOnlinePathDB4)
    Private m_ConnectionDB5 As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strOnlinePathDB5)
    Private m_ConnectionW As System.Data.OleDb.OleDbConnection = New OleDbConnection(p_strOnlinePathW)
    ''' <summary>
    ''' Each command starts with empty text, so callers set CommandText before executing; m_command2
    ''' and m_commandUser2 share m_Connection2, and each numbered DB pair shares one connection, so
    ''' opening or closing it affects both.
    ''' </summary>
    Private m_command2 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_Connection2)
    Private m_commandDB1 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
    Private m_commandDB2 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
    Private m_commandDB3 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
    Private m_commandDB4 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
    Private m_commandDB5 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB5)
    Private m_commandUser2 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_Connection2)
    Private m_commandUserDB1 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
    Private m_commandUserDB2 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
    Private m_commandUserDB3 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
    Private m_commandUserDB4 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
    Private m_commandUserDB5 As System.Data.OleDb.OleDbCommand = New OleDbCommand("", m_ConnectionDB5)
    Private m_recSelect As System.Data.DataTable = New DataTable
    Private m_recSelect1 As System.Data.DataTable = New DataTable
    Private m_recSelect2 As System.Data.DataTable = New DataTable
    Private m_recSelectSync99 As System.Data.DataTable = New DataTable
    Private m_recSelectU As System.Data.DataTable = New DataTable
    Private m_recSelectW As System.Data.DataTable = New DataTable
    ''' <summary>
    ''' A bound of 15 gives 16 elements, indices 0 through 15; all eight arrays have this size, so
    ''' one index addresses the matching slot in each.
    ''' </summary>
    Private m_shoDays(15) As Short
    Private m_shoSearchJudgment(15) As Short
    Private m_shoSearchCollection(15) As Short
    Private m_shoAddressKnown(15) As Short
    Private m_shoPaymentsMade(15) As Short
    Private m_shoActiveExecution(15) As Short
    Private m_shoOnWelfare(15) As Short
    Private m_shoIsDeadEnd(15) As Short

    ''' <summary>
    ''' Field initializers, including the connection and command objects, run before
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's disposal run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
