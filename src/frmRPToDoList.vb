' Declares the controls and class-level state of a Windows Forms form: WithEvents controls,
' seventeen OleDb data adapters, and many Short, Long and String fields holding flags, counters
' and record details. None of these lines runs any logic. Every field keeps its type's default
' until it is assigned: Nothing for adapters, controls and strings, and zero for numbers.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmRPToDoList
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets procedures with a Handles clause on these controls receive their events.
    ''' Assigning a new object to one of these variables moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents TimerUser As System.Windows.Forms.Timer
    Friend WithEvents rdoClosed As RadioButton
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents ServiceController1 As System.ServiceProcess.ServiceController
    Friend WithEvents rdoContractsOut As RadioButton
    Friend WithEvents lstWhoAssigned As ComboBox
    Friend WithEvents chkWithOutReviews As CheckBox
    Friend WithEvents chkFutureReviews As CheckBox
#End Region

    ''' <summary>
    ''' Each adapter starts as Nothing, so calling Fill or Update on one before it is created raises
    ''' a NullReferenceException.
    ''' </summary>
    Private m_daDataAdapter As OleDbDataAdapter
    Private m_daDataAdapterA As OleDbDataAdapter
    Private m_daDataAdapterLT As OleDbDataAdapter
    Private m_daDataAdapter1 As OleDbDataAdapter
    Private m_daDataAdapter2 As OleDbDataAdapter
    Private m_daDataAdapterHead As OleDbDataAdapter
    Private m_daDataAdapterMark As OleDbDataAdapter
    Private m_daDataAdapterP As OleDbDataAdapter
    Private m_daDataAdapterPrint As OleDbDataAdapter
    Private m_daDataAdapterM As OleDbDataAdapter
    Private m_daDataAdapter_Other As OleDbDataAdapter
    Private m_daDataAdapterW As OleDbDataAdapter
    Private m_daDataAdapterR As OleDbDataAdapter
    Private m_daDataAdapterSync As OleDbDataAdapter
    Private m_daDataAdapterSync99 As OleDbDataAdapter
    Private m_daDataAdapterU As OleDbDataAdapter
    Private m_daDataAdapterX As OleDbDataAdapter
    ''' <summary>
    ''' Short is 16-bit and Long is 64-bit in VB.NET, and these fields start at zero.
    ''' </summary>
    Private m_shoLetter As Short
    Private m_lngExpiringSOL As Long
    Private m_lngExpiringAgreement As Long
    Private m_lngVerifyDays As Long

    Private m_shoBeenDone As Short                  'did I use the printing progress bar yet
    ''' <summary>
    ''' Short tops out at 32767, and VB checks integer overflow by default, so incrementing past
    ''' that raises an OverflowException rather than wrapping.
    ''' </summary>
    Private m_shoStatusBar As Short             ' keep track of where i am on progress bar
    ''' <summary>
    ''' Dim at class level declares a Private field, so these are visible only inside this class,
    ''' like the m_ fields above.
    ''' </summary>
    Dim m_strSQL As String                      '9/18/2005 changed from object to string
    ''' <summary>
    ''' String fields start as Nothing, so calling a member such as Trim or Length before assignment
    ''' raises a NullReferenceException.
    ''' </summary>
    Dim m_strAccountNumber As String
    Dim m_strCaseNumber As String
    Dim m_strMailingName As String
    Dim m_strMailingName2 As String
    Dim m_strAddress As String
    Dim m_strAddress2 As String
    Dim m_strCity As String
    Dim m_strState As String
    Dim m_strZip As String
    Dim m_strCreditorName As String
    Dim m_strJCAgreementName As String
    Dim m_strDebtorName As String
    Dim m_strCourt As String
    Dim m_strCourtAddress As String
    Dim m_strCounty As String
    Dim m_strCourtState As String
    Dim m_shoDatabase As Short
    Dim m_shoCancel As Short
    Dim m_strNotes As String
    Dim m_strD_MAILNAME As String
    Dim m_strD_ADDRESS As String
    Dim m_strD_CITY As String
    Dim m_strD_State As String
    Dim m_strD_Zip As String
    Dim m_shoDontVerify As Short
    Dim m_shoPopDone As Short
    Dim m_shoChange As Short
    Dim m_strPayrollPathC As String
    Dim m_strPayrollPathJ As String
    Dim m_shoGetLetterType As Short
    Dim m_shoFromLetterType As Short
    Dim m_shoDebtPool As Short
    Dim m_shoVerifyWasAdmin As Short
    Dim m_strUserDefinedType1 As String
    Dim m_strUserDefinedType2 As String
    Dim m_strUserDefinedType3 As String
    Dim m_shoLinda As Short
    Dim m_shoListClear As Short
    Dim m_shoDoReviewWip As Short
    Dim m_shoCancelMark As Short
    Dim m_strOldHeaderName As String
    Dim m_strHeaderName As String
    Dim m_strOldPrinter As String
    Dim m_shoMyAccounts As Short
    Dim m_strWhoAccount As String
End Class
