Partial Class frmRPToDoList
    Inherits System.Windows.Forms.Form

    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdVerifyAddresses As System.Windows.Forms.Button
    Public WithEvents lblVerifyAddresses1 As System.Windows.Forms.Label

    Public WithEvents lstVerifyAddresses As System.Windows.Forms.ListBox
    Public WithEvents lblNeedToPrint As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cmdExpiringSOL As System.Windows.Forms.Button
    Public WithEvents lblSOLDue As System.Windows.Forms.Label
    Public WithEvents cmdExpiringAgreements As System.Windows.Forms.Button
    Public WithEvents lblAgreementsDue As System.Windows.Forms.Label
    Public WithEvents lstExpiringSOL As System.Windows.Forms.ListBox
    Public WithEvents lstExpiringAgreements As System.Windows.Forms.ListBox
    Public WithEvents cmdContractsOut As System.Windows.Forms.Button
    Public WithEvents lblContractsOut As System.Windows.Forms.Label
    Public WithEvents lstContractsOut As System.Windows.Forms.ListBox
    Friend WithEvents chkVerifyLeave As System.Windows.Forms.CheckBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdPrintE As System.Windows.Forms.Button
    Friend WithEvents cmdPrintL As System.Windows.Forms.Button
    Public WithEvents lblRegularPaper As System.Windows.Forms.Label
    Public WithEvents lblPerforatedPaper As System.Windows.Forms.Label
    Public WithEvents lblOtherPaper As System.Windows.Forms.Label
    Friend WithEvents lblWIPDue As System.Windows.Forms.Label
    Friend WithEvents lstWIP As System.Windows.Forms.ListBox
    Public WithEvents cmdWIP As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label578 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents TimerDelay As System.Windows.Forms.Timer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdCancel1 As System.Windows.Forms.Button
    Public WithEvents cmdGetData As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPopChange As System.Windows.Forms.TextBox
    Friend WithEvents chkSeeIndy As System.Windows.Forms.CheckBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lstDB As System.Windows.Forms.ListBox
    Public WithEvents cmdMarkAllDebtors As System.Windows.Forms.Button
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TimerSync As System.Windows.Forms.Timer
    Friend WithEvents cboAccountStatus As System.Windows.Forms.ComboBox
End Class
