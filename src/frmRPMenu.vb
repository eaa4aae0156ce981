' Declares part of a Windows Forms form: its controls and timers, a set of OLE DB data adapters,
' and private strings and short integers kept as form-level state. No methods appear here. Every
' field is private or Friend at class level, so any member of the class can read or replace it
' between calls.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls, and WithEvents lets
    ''' methods declared with Handles clauses receive their events.
    ''' </summary>
    Friend WithEvents lstNewPool As System.Windows.Forms.ListBox
    Friend WithEvents lstFindAccount As System.Windows.Forms.ListBox
    Friend WithEvents lblSync As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can change controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents TimerSync As System.Windows.Forms.Timer
    Friend WithEvents lblRecord As System.Windows.Forms.Label
    Friend WithEvents TimerUser As System.Windows.Forms.Timer
    Friend WithEvents TimerFlash As System.Windows.Forms.Timer
    Friend WithEvents TimerFlashDelay As System.Windows.Forms.Timer
    Friend WithEvents pnlWhichOne As System.Windows.Forms.Panel
    Friend WithEvents Label402 As System.Windows.Forms.Label
    Friend WithEvents lstDebtorMainList As System.Windows.Forms.ListBox
    Friend WithEvents lstCreditorMainList As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel

    '*************************************************************************************************************
    'Global variables and connections <- The start of global variables and connections
    '*************************************************************************************************************

    Private m_daDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Each adapter is its own field, so the commands it holds stay separate from the others; every
    ''' one is Nothing until assigned.
    ''' </summary>
    Private m_daDataAdapter1 As OleDbDataAdapter
    Private m_daDataAdapter2 As OleDbDataAdapter
    Private m_daDataAdapterA As OleDbDataAdapter
    Private m_daDataAdapterSync99 As OleDbDataAdapter
    Private m_daDataAdapterOnline As OleDbDataAdapter
    Private m_daDataAdapterW As OleDbDataAdapter
    Private m_daDataAdapter_Other As OleDbDataAdapter
    Private m_daDataAdapterU As OleDbDataAdapter
    Private m_daDataAdapterU1 As OleDbDataAdapter
    Private m_daDataAdapterUsers As OleDbDataAdapter
    Private m_daDataAdapterUsers1 As OleDbDataAdapter


    ''' <summary>
    ''' These strings start as Nothing rather than an empty string until set.
    ''' </summary>
    Private m_strDefaultColor As String
    Private m_strColor As String
    Private m_strFontColor As String
    Private m_strColPrefix As String
    ''' <summary>
    ''' Short fields start at zero and hold only values from -32768 to 32767.
    ''' </summary>
    Private m_shoNeedOrphaned As Short
    Private m_strSQL As String
    Private m_shoNewCase As Short
    Private m_shoDoTimer As Short
    Private m_strPool As String
    Private m_strNextColCase As String
    Private m_shoLinda As Short
    Private m_strUserDefinedName1 As String
    Private m_strUserDefinedName2 As String
    Private m_strUserDefinedName3 As String
    Private m_shoFlash As Short
    '*************************************************************************************************************
    'Global variables and connections <- The end of global variables and connections
    '*************************************************************************************************************

End Class
