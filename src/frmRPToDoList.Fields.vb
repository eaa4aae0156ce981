' Declares the fields and the constructor and Dispose for one part of the form class. At
' construction it builds several OleDb connections whose connection strings come from module-level
' strings. It binds one or more commands to each connection and creates empty DataTables and
' fixed-size arrays. Other parts of the class use these. All of this state is per form instance
' and starts out with no open connection and no data loaded.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class frmRPToDoList
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each connection string is concatenated when the field initializes. The module-level pieces
	''' must already hold their values before the form is constructed, or the connection gets an
	''' incomplete string.
	''' </summary>
	Private m_Connection As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
	''' <summary>
	''' Uses the same prefix and suffix as m_Connection, but joins them around the backup path
	''' instead.
	''' </summary>
	Private m_Connection1 As OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
	Private m_Connection2 As OleDbConnection = New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)

	Private m_ConnectionDB1 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB1)
	Private m_ConnectionDB2 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB2)
	Private m_ConnectionDB3 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB3)
	Private m_ConnectionDB4 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB4)
	Private m_ConnectionDB5 As OleDbConnection = New OleDbConnection(p_strOnlinePathDB5)

	Private m_ConnectionM As OleDbConnection = New OleDbConnection(p_strOnlinePathM)
	Private m_ConnectionW As OleDbConnection = New OleDbConnection(p_strOnlinePathW)

	''' <summary>
	''' Each command starts with empty text bound to its connection, so CommandText must be assigned
	''' before any execute call.
	''' </summary>
	Private m_command As OleDbCommand = New OleDbCommand("", m_Connection)
	Private m_command1 As OleDbCommand = New OleDbCommand("", m_Connection1)
	Private m_command2 As OleDbCommand = New OleDbCommand("", m_Connection2)

	Private m_commandDB1 As OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
	Private m_commandDB2 As OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
	Private m_commandDB3 As OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
	Private m_commandDB4 As OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
	Private m_commandDB5 As OleDbCommand = New OleDbCommand("", m_ConnectionDB5)

	Private m_commandM As OleDbCommand = New OleDbCommand("", m_ConnectionM)
	Private m_commandW As OleDbCommand = New OleDbCommand("", m_ConnectionW)

	''' <summary>
	''' Shares m_Connection2 with m_command2, so both commands depend on that one connection's open
	''' or closed state.
	''' </summary>
	Private m_commandUser2 As OleDbCommand = New OleDbCommand("", m_Connection2)

	''' <summary>
	''' These user commands sit on the same five connections as the DB commands above them.
	''' </summary>
	Private m_commandUserDB1 As OleDbCommand = New OleDbCommand("", m_ConnectionDB1)
	Private m_commandUserDB2 As OleDbCommand = New OleDbCommand("", m_ConnectionDB2)
	Private m_commandUserDB3 As OleDbCommand = New OleDbCommand("", m_ConnectionDB3)
	Private m_commandUserDB4 As OleDbCommand = New OleDbCommand("", m_ConnectionDB4)
	Private m_commandUserDB5 As OleDbCommand = New OleDbCommand("", m_ConnectionDB5)

	Private m_recSelect As DataTable = New DataTable
	Private m_recSelectA As DataTable = New DataTable
	Private m_recSelectHead As DataTable = New DataTable
	Private m_recSelectLT As DataTable = New DataTable
	Private m_recSelectMark As DataTable = New DataTable
	Private m_recSelect1 As DataTable = New DataTable
	Private m_recSelect2 As DataTable = New DataTable
	Private m_recSelectP As DataTable = New DataTable
	Private m_recSelectPrint As DataTable = New DataTable
	Private m_recSelectM As DataTable = New DataTable
	Private m_recSelect_Other As DataTable = New DataTable
	Private m_recSelectW As DataTable = New DataTable
	Private m_recSelectR As DataTable = New DataTable
	Private m_recSelectSync As DataTable = New DataTable
	Private m_recSelectSync99 As DataTable = New DataTable
	Private m_recSelectU As DataTable = New DataTable
	Private m_recSelectX As DataTable = New DataTable
	
	''' <summary>
	''' With VB array bounds, 48 gives 49 elements, indexed 0 through 48. The three arrays declared
	''' here and m_strCopies all have that size.
	''' </summary>
	Private m_strPathFile(48) As String
	Private m_shoPerforatedFile(48) As Short
	Private m_shoOtherPaperFile(48) As Short
	''' <summary>
	''' The copies column text of each slot; Val reads the number when printing.
	''' </summary>
	Private m_strCopies(48) As String

	Private m_shoBarMax As Short = 500
	Private m_blnWhoAssigned As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, so the components
            ' container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
