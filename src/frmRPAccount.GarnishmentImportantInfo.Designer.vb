Partial Class frmRPAccount
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtUserDefinedD15 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD11 As System.Windows.Forms.TextBox
    Friend WithEvents lblUserDefinedD27 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD28 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD29 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD210 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD26 As System.Windows.Forms.Label
    Friend WithEvents txtUserDefinedD27 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD28 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD29 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD210 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD26 As System.Windows.Forms.TextBox
    Friend WithEvents lblUserDefinedD22 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD23 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD24 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD25 As System.Windows.Forms.Label
    Friend WithEvents lblUserDefinedD21 As System.Windows.Forms.Label
    Friend WithEvents txtUserDefinedD22 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD23 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD24 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD25 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserDefinedD21 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lbl72A As System.Windows.Forms.Label

    Friend WithEvents TabImportantInfo As System.Windows.Forms.TabPage
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents cmdAddGarnishment As System.Windows.Forms.Button
    Friend WithEvents txtGarnishmentID As System.Windows.Forms.TextBox
    Friend WithEvents chkActiveGarnishment As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDeleteGarn As System.Windows.Forms.Button
    Public WithEvents lstGarnishmentList As System.Windows.Forms.ListBox

    Friend WithEvents PickerImportant5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerImportant2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerImportant3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerImportant4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerImportant6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerImportant7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerImportant1 As System.Windows.Forms.DateTimePicker
    Public WithEvents txtAttorneyFees As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents txtCreditorFees As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Public WithEvents txtPreJudgmentInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents txtDebtorAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDebtorAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDebtorAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDebtorAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents chkSaveOnNext As System.Windows.Forms.CheckBox
End Class
