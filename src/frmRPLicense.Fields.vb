' Holds the form's data-access state: OLE DB connections built from shared connection strings,
' commands bound to those connections, and DataTables for query results, along with the
' constructor and Dispose.
Imports System.Data.OleDb

Partial Public Class frmRPLicense
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    'these are all used to connect to Access
    Private m_Connection As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    ''' <summary>
    ''' Uses the same prefix and suffix strings as m_Connection, but a different middle path string.
    ''' </summary>
    Private m_Connection1 As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    Private m_Connection2 As New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    ''' <summary>
    ''' From here down, each connection string is taken whole from a single shared value.
    ''' </summary>
    Private m_Connection4 As New OleDbConnection(p_strOnlinePath4)
    Private m_ConnectionDB1 As New OleDbConnection(p_strOnlinePathDB1)
    Private m_ConnectionDB2 As New OleDbConnection(p_strOnlinePathDB2)
    Private m_ConnectionDB3 As New OleDbConnection(p_strOnlinePathDB3)
    Private m_ConnectionDB4 As New OleDbConnection(p_strOnlinePathDB4)
    Private m_ConnectionDB5 As New OleDbConnection(p_strOnlinePathDB5)
    Private m_ConnectionW As New OleDbConnection(p_strOnlinePathW)

    'these are the commands run against those connections
    Private m_command As New OleDbCommand("", m_Connection)
    ''' <summary>
    ''' Each command starts with empty text, so CommandText must be set and its connection opened
    ''' before it is executed.
    ''' </summary>
    Private m_command1 As New OleDbCommand("", m_Connection1)
    Private m_command2 As New OleDbCommand("", m_Connection2)
    Private m_command4 As New OleDbCommand("", m_Connection4)
    ''' <summary>
    ''' Shares m_Connection2 with m_command2, so opening or closing that connection affects both
    ''' commands.
    ''' </summary>
    Private m_commandUser2 As OleDbCommand = New OleDbCommand("", m_Connection2)
    Private m_commandUserDB1 As New OleDbCommand("", m_ConnectionDB1)
    Private m_commandUserDB2 As New OleDbCommand("", m_ConnectionDB2)
    Private m_commandUserDB3 As New OleDbCommand("", m_ConnectionDB3)
    Private m_commandUserDB4 As New OleDbCommand("", m_ConnectionDB4)
    Private m_commandUserDB5 As New OleDbCommand("", m_ConnectionDB5)

    'this is used to store the results from our query
    Private m_recSelect As New DataTable
    Private m_recSelect_Company As New DataTable
    Private m_recSelect_CompanyBK As New DataTable
    Private m_recSelectSync99 As New DataTable
    Private m_recSelectW As New DataTable

    ' tracks if first form
    Private m_shoFirstThrough As Short = 1

    ''' <summary>
    ''' In VB, field initializers run before this body, so every connection and command already
    ''' exists when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components are released only on an explicit dispose, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block means the base class still cleans up even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
