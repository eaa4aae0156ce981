Partial Class frmRPAccount
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel14 As System.Windows.Forms.Panel

    Friend WithEvents cboReviewAssigned4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboReviewAssigned10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label

    Friend WithEvents txtNonExpenseDate14 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseMemo14 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseAmount14 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseDate13 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseMemo13 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseAmount13 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseDate12 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseMemo12 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseAmount12 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseDate11 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseMemo11 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseAmount11 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseDate10 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseMemo10 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseAmount10 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseDate9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseMemo9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseAmount9 As System.Windows.Forms.TextBox

    Friend WithEvents Label79 As System.Windows.Forms.Label
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents Label99 As System.Windows.Forms.Label
    Public WithEvents Label100 As System.Windows.Forms.Label
    Public WithEvents Label101 As System.Windows.Forms.Label

    Friend WithEvents txtNonExpenseMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNonExpenseMemo2 As System.Windows.Forms.TextBox
    Public WithEvents lblTotalNonExpenses As System.Windows.Forms.Label

    Friend WithEvents txtNonExpenseMemo3 As System.Windows.Forms.TextBox
    Public WithEvents Label105 As Label
    Friend WithEvents txtNonExpenseMemo4 As TextBox
    Public WithEvents Label106 As Label
    Friend WithEvents txtNonExpenseMemo5 As TextBox
    Public WithEvents Label131 As Label
    Friend WithEvents txtNonExpenseMemo6 As TextBox
    Public WithEvents Label136 As Label
End Class
