' Holds the construction, disposal and per-instance state of a Windows Forms form that works
' against several OLE DB data sources. Field initializers build each connection string by joining
' module-level string values. Each command is then bound to one of those connections with empty
' text, so code using a command must set its text and open its connection first. Empty DataTables
' and fixed-size arrays of decimals, longs, shorts and strings hold working data for the instance.
' Dispose releases the designer components before handing off to the base form.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Field initializers below run before this body, so every connection, command and table
    ''' already exists when the designer builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form release its own resources even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not when disposing is
            ' False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

#Region "Global Variable Declarations"

    ''' <summary>
    ''' Each connection string is concatenated once, when the form instance is created, so later
    ''' changes to the module-level strings do not reach an existing form. Creating an
    ''' OleDbConnection does not open it.
    ''' </summary>
    Private m_Connection As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    Private m_Connection1 As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    ''' <summary>
    ''' Unlike its neighbours, this string starts from its own prefix and password value rather than
    ''' the shared connection-string prefix.
    ''' </summary>
    Private m_Connection2 As New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
    Private m_Connection3 As New OleDbConnection(p_strConnectionString & p_strPathPath)
    Private m_Connection4 As New OleDbConnection(p_strOnlinePath4)
    Private m_Connection7 As New OleDbConnection(p_strOnlinePath7)
    Private m_Connection7A As New OleDbConnection(p_strOnlinePath7A)
    Private m_ConnectionDB1 As New OleDbConnection(p_strOnlinePathDB1)
    Private m_ConnectionDB2 As New OleDbConnection(p_strOnlinePathDB2)
    Private m_ConnectionDB3 As New OleDbConnection(p_strOnlinePathDB3)
    Private m_ConnectionDB4 As New OleDbConnection(p_strOnlinePathDB4)
    Private m_ConnectionDB5 As New OleDbConnection(p_strOnlinePathDB5)
    Private m_ConnectionH As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathH & p_strMainPassPost)
    Private m_ConnectionM As New OleDbConnection(p_strOnlinePathM)
    Private m_ConnectionW As New OleDbConnection(p_strOnlinePathW)
    Private m_ConnectionZ As New OleDbConnection(p_strOnlinePathZ)

    ''' <summary>
    ''' A command cannot run until a caller assigns CommandText, and it always runs on the
    ''' connection it was bound to here.
    ''' </summary>
    Private m_command As New OleDbCommand("", m_Connection)
    Private m_command1 As New OleDbCommand("", m_Connection1)
    Private m_command2 As New OleDbCommand("", m_Connection2)
    Private m_command3 As New OleDbCommand("", m_Connection3)
    Private m_command4 As New OleDbCommand("", m_Connection4)
    Private m_commandDB2 As New OleDbCommand("", m_ConnectionDB2)
    Private m_commandDB3 As New OleDbCommand("", m_ConnectionDB3)
    Private m_commandDB4 As New OleDbCommand("", m_ConnectionDB4)
    Private m_commandDB5 As New OleDbCommand("", m_ConnectionDB5)
    Private m_commandM As New OleDbCommand("", m_ConnectionM)
    Private m_commandW As New OleDbCommand("", m_ConnectionW)
    ''' <summary>
    ''' This is a second command on m_Connection2, and the m_commandUserDB fields likewise share the
    ''' DB1 to DB5 connections with the m_commandDB fields. Two commands can therefore hold
    ''' different text against one source without overwriting each other.
    ''' </summary>
    Private m_commandUser2 As New OleDbCommand("", m_Connection2)
    Private m_commandUserDB1 As New OleDbCommand("", m_ConnectionDB1)
    Private m_commandUserDB2 As New OleDbCommand("", m_ConnectionDB2)
    Private m_commandUserDB3 As New OleDbCommand("", m_ConnectionDB3)
    Private m_commandUserDB4 As New OleDbCommand("", m_ConnectionDB4)
    Private m_commandUserDB5 As New OleDbCommand("", m_ConnectionDB5)

    ''' <summary>
    ''' Each table starts with no columns or rows and lives as long as the form instance.
    ''' </summary>
    Private m_recSelectC As New DataTable
    Private m_recSelectD As New DataTable
    Private m_recSelectA As New DataTable
    Private m_recSelectE As New DataTable
    Private m_recSelectHead As New DataTable
    Private m_recSelectR As New DataTable
    Private m_recSelectU As New DataTable
    Private m_recSelectNS As New DataTable
    Private m_recSelectW As New DataTable
    Private m_recSelectW9 As New DataTable
    Private m_recSelectSync99 As New DataTable
    Private m_recSelectZ As New DataTable
    Private m_recSelect As New DataTable
    Private m_recSelect1 As New DataTable
    Private m_recSelectImport As New DataTable
    Private m_recSelectP As New DataTable
    Private m_recSelectPrint As New DataTable
    Private m_recSelectJudge As New DataTable
    Private m_recSelectID As New DataTable
    Private m_recSelectDoc As New DataTable
    Private m_recSelectM As New DataTable
    Private m_recSelectContact As New DataTable
    Private m_recSelectH As New DataTable
    Private m_recSelectGarn As New DataTable

    ''' <summary>
    ''' VB array bounds are upper indexes, so this array holds nine strings, indexes 0 to 8.
    ''' </summary>
    Private m_strStatus(8) As String

    ''' <summary>
    ''' These Short values start at 0, 0 and 1 for every new form instance.
    ''' </summary>
    Private m_shoFirstTime As Short = 0
    Private m_shoGotError As Short = 0
    Private m_shoOnShow As Short = 1

    ''' <summary>
    ''' With an upper bound of 5, each of these decimal arrays has six slots, indexes 0 to 5, all
    ''' starting at zero.
    ''' </summary>
    Private m_decPayment(5) As Decimal
    Private m_decRebate(5) As Decimal
    Private m_decAppRecovery(5) As Decimal
    Private m_decAppOJC(5) As Decimal
    Private m_decAppCourt(5) As Decimal
    ''' <summary>
    ''' These amount arrays have seven slots, indexes 0 to 6, one more than the arrays above.
    ''' m_lngDays and the last two arrays have five slots each.
    ''' </summary>
    Private m_decPrincipalOwed(6) As Decimal
    Private m_decCourtOwed(6) As Decimal
    Private m_lngDays(4) As Long
    Private m_decInterestSince(5) As Decimal
    Private m_decAppInterest(6) As Decimal
    Private m_decInterestOwed(6) As Decimal
    Private m_decAppPrincipal(4) As Decimal
    Private m_decBalance(4) As Decimal
    Private m_shoLastPop As Short = 0

    ''' <summary>
    ''' Each letter-related array has thirteen slots, indexes 0 to 12, so the sizes of the text,
    ''' active-flag and day arrays match.
    ''' </summary>
    Private m_strCollectionLetter(12) As String
    Private m_strJudgmentLetter(12) As String
    Private m_strSolicitationLetter(12) As String
    Private m_shoActiveLetter_j(12) As Short
    Private m_shoActiveLetter_c(12) As Short
    Private m_shoActiveLetter_s(12) As Short
    Private m_shoAccountType As Short = 0
    Private m_shoLetterDays_j(12) As Short
    Private m_shoLetterDays_c(12) As Short
    ''' <summary>
    ''' Despite the lng prefix, this array is declared As Short, so its values must fit in -32768 to
    ''' 32767.
    ''' </summary>
    Private m_lngDaysPrior(12) As Short
    Private m_shoSkipUpdate As Short = 0
    ''' <summary>
    ''' Eleven strings, indexes 0 to 10, all starting as Nothing.
    ''' </summary>
    Private m_strReviewStart(10) As String

#End Region

End Class
