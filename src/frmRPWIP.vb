Imports System.Data.OleDb
Imports System.IO.StreamReader
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRPWIP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control set numbers its members in its own way. Labels use two digits (lblSearch01,
    ''' lblDays01), list boxes add an underscore (lstSearch_01), and check boxes and enlarge buttons
    ''' use no leading zero (chkNeedSSN1, cmdEnlarge1). Code that builds a control name from a stage
    ''' number must use the matching format. The order of these declarations has no effect.
    ''' </summary>
    Friend WithEvents lblSearch02 As System.Windows.Forms.Label
    ''' <summary>
    ''' Being Friend, each of these controls can be read or changed by any code in the same
    ''' assembly, not only by this form, so renaming one means checking callers outside this class
    ''' as well as the designer code that creates it.
    ''' </summary>
    Friend WithEvents lblSearch03 As System.Windows.Forms.Label
    Friend WithEvents lblSearch04 As System.Windows.Forms.Label
    Friend WithEvents lblSearch05 As System.Windows.Forms.Label
    Friend WithEvents lblSearch06 As System.Windows.Forms.Label
    Friend WithEvents lblSearch07 As System.Windows.Forms.Label
    Friend WithEvents lblSearch08 As System.Windows.Forms.Label
    Friend WithEvents lblSearch10 As System.Windows.Forms.Label
    Friend WithEvents lblSearch12 As System.Windows.Forms.Label
    Friend WithEvents lblSearch09 As System.Windows.Forms.Label
    Friend WithEvents lblSearch11 As System.Windows.Forms.Label
    Friend WithEvents lblSearch13 As System.Windows.Forms.Label
    Friend WithEvents lblSearch14 As System.Windows.Forms.Label
    Friend WithEvents lblSearch15 As System.Windows.Forms.Label
    Friend WithEvents lblSearch01 As System.Windows.Forms.Label
    ''' <summary>
    ''' The lblDays and lblNumberDue sets each run from 01 to 15 with one label per number, so a
    ''' stage number n maps to the lblDays and lblNumberDue labels with the same two-digit suffix.
    ''' </summary>
    Friend WithEvents lblDays05 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue02 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue04 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue08 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue07 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue06 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue05 As System.Windows.Forms.Label
    Friend WithEvents lblDays08 As System.Windows.Forms.Label
    Friend WithEvents lblDays07 As System.Windows.Forms.Label
    Friend WithEvents lblDays06 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue01 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue15 As System.Windows.Forms.Label
    Friend WithEvents lblDays15 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue14 As System.Windows.Forms.Label
    Friend WithEvents lblDays14 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue13 As System.Windows.Forms.Label
    Friend WithEvents lblDays13 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue12 As System.Windows.Forms.Label
    Friend WithEvents lblDays12 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue11 As System.Windows.Forms.Label
    Friend WithEvents lblDays11 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue10 As System.Windows.Forms.Label
    Friend WithEvents lblDays10 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue09 As System.Windows.Forms.Label
    Friend WithEvents lblDays04 As System.Windows.Forms.Label
    Friend WithEvents lblDays09 As System.Windows.Forms.Label
    Friend WithEvents lblNumberDue03 As System.Windows.Forms.Label
    Friend WithEvents lblDays02 As System.Windows.Forms.Label
    Friend WithEvents lblDays03 As System.Windows.Forms.Label
    Friend WithEvents lblDays01 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-clause
    ''' handlers to the new instance, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents lstSearch_02 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' lstSearch_01 through lstSearch_15 give one list box per number, matching lblSearch01 through
    ''' lblSearch15, so a search label and its list share the same two digits and differ only by the
    ''' underscore.
    ''' </summary>
    Friend WithEvents lstSearch_03 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_04 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_05 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_06 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_07 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_08 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_09 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_10 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_11 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_12 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_15 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_14 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_13 As System.Windows.Forms.ListBox
    Friend WithEvents lstSearch_01 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' The check boxes come in SSN and DOB sets keyed by the same number; the SSN boxes declared
    ''' here start at 5, the DOB boxes at 6, and both end at 15.
    ''' </summary>
    Friend WithEvents chkNeedSSN5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedDOB15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeedSSN15 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' None of the OleDbDataAdapter fields is set at declaration, so each stays Nothing until
    ''' assigned, and calling Fill or Update on one before then raises a NullReferenceException;
    ''' Fill opens a closed connection for the call and closes it again, but leaves an already open
    ''' one open.
    ''' </summary>
    Private m_daDataAdapter As OleDbDataAdapter
    Private m_daDataAdapter1 As OleDbDataAdapter
    Private m_daDataAdapter2 As OleDbDataAdapter

    ''' <summary>
    ''' Like the three above, these adapters are private to the form and get no commands here; their
    ''' SelectCommand, InsertCommand, UpdateCommand and DeleteCommand stay Nothing until assigned,
    ''' and Update fails for a changed row whose matching command is unset.
    ''' </summary>
    Private m_daDataAdapterSync99 As OleDbDataAdapter
    Private m_daDataAdapterU As OleDbDataAdapter
    Private m_daDataAdapterW As OleDbDataAdapter

    ''' <summary>
    ''' Short fields start at 0 until assigned, so 0 cannot be told apart from "never set".
    ''' </summary>
    Private m_shoWhereToGo As Short

    ''' <summary>
    ''' A String field starts as Nothing; the &amp; operator treats Nothing as an empty string, but
    ''' calling a member on it, such as Length or Trim, throws until a value is assigned.
    ''' </summary>
    Private m_strSQL As String

    ''' <summary>
    ''' Short arithmetic is overflow-checked by default in Visual Basic, so adding 1 to 32767 raises
    ''' an OverflowException instead of wrapping to -32768.
    ''' </summary>
    Private m_shoPopDone As Short

    ''' <summary>
    ''' Any value from -32768 to 32767 can be stored here, so code that tests this field as a flag
    ''' should compare with the exact values it assigns rather than assume only 0 and 1 occur.
    ''' </summary>
    Private m_shoLinda As Short

End Class
