' Declares the menu form's database state: OleDb connections built from shared connection-string
' pieces, commands bound to each connection, empty working DataTables, and small Short and Long
' state fields. The form also gets a constructor and a disposal override. Every field is created
' when the form is constructed, so the shared strings must be set before any instance is made.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.ServiceProcess

Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim m_Connection As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    ''' <summary>
    ''' Each connection string is built once, when the field is initialised; changing the shared
    ''' strings afterwards does not affect an existing form.
    ''' </summary>
    Dim m_Connection1 As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    Dim m_Connection2 As New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    Dim m_Connection4 As New OleDbConnection(p_strOnlinePath4)
    Dim m_ConnectionDB1 As New OleDbConnection(p_strOnlinePathDB1)
    Dim m_ConnectionDB2 As New OleDbConnection(p_strOnlinePathDB2)
    Dim m_ConnectionDB3 As New OleDbConnection(p_strOnlinePathDB3)
    Dim m_ConnectionDB4 As New OleDbConnection(p_strOnlinePathDB4)
    Dim m_ConnectionDB5 As New OleDbConnection(p_strOnlinePathDB5)
    Dim m_ConnectionW As New OleDbConnection(p_strOnlinePathW)

    ''' <summary>
    ''' Commands start with empty text, so each needs CommandText set before it runs. A command's
    ''' connection must also be open when it executes.
    ''' </summary>
    Dim m_command As New OleDbCommand("", m_Connection)
    Dim m_command1 As New OleDbCommand("", m_Connection1)
    Dim m_command2 As New OleDbCommand("", m_Connection2)
    Dim m_command4 As New OleDbCommand("", m_Connection4)
    Dim m_commandDB1 As New OleDbCommand("", m_ConnectionDB1)
    Dim m_commandDB2 As New OleDbCommand("", m_ConnectionDB2)
    Dim m_commandDB3 As New OleDbCommand("", m_ConnectionDB3)
    Dim m_commandDB4 As New OleDbCommand("", m_ConnectionDB4)
    Dim m_commandDB5 As New OleDbCommand("", m_ConnectionDB5)
    Dim m_commandW As New OleDbCommand("", m_ConnectionW)
    ''' <summary>
    ''' This command shares m_Connection2 with m_command2, just as the UserDB commands share the DB1
    ''' to DB5 connections. Opening or closing one connection affects both of its commands.
    ''' </summary>
    Dim m_commandUser2 As New OleDbCommand("", m_Connection2)
    Dim m_commandUserDB1 As New OleDbCommand("", m_ConnectionDB1)
    Dim m_commandUserDB2 As New OleDbCommand("", m_ConnectionDB2)
    Dim m_commandUserDB3 As New OleDbCommand("", m_ConnectionDB3)
    Dim m_commandUserDB4 As New OleDbCommand("", m_ConnectionDB4)
    Dim m_commandUserDB5 As New OleDbCommand("", m_ConnectionDB5)
    Dim m_recSelect As New DataTable
    Dim m_recSelect1 As New DataTable
    Dim m_recSelect2 As New DataTable
    Dim m_recSelectA As New DataTable
    Dim m_recSelectSync99 As New DataTable
    Dim m_recSelectOnline As New DataTable
    Dim m_recSelectW As New DataTable
    Dim m_recSelect_Other As New DataTable
    Dim m_recSelectU As New DataTable
    Dim m_recSelectU1 As New DataTable
    Dim m_recSelectUsers As New DataTable
    Dim m_recSelectUsers1 As New DataTable

    Dim m_shoAddNew As Short = 0
    Dim m_shoWhereToGo As Short = 0
    Dim m_shoNeedCreditor As Short = 1
    Dim m_shoNeedDebtor As Short = 1
    Dim m_shoNeedActive As Short = 1
    ''' <summary>
    ''' Declared with upper bound 5, so the array holds six counters, indices 0 through 5.
    ''' </summary>
    Dim m_lngAccountCount(5) As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the designer components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
