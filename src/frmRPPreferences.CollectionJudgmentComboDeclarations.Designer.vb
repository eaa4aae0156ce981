Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboC5 As ComboBox
    Friend WithEvents cboC6 As ComboBox
    Friend WithEvents cboC7 As ComboBox
    Friend WithEvents cboC8 As ComboBox
    Friend WithEvents cboC9 As ComboBox
    Friend WithEvents cboC10 As ComboBox
    Friend WithEvents cboC11 As ComboBox
    Friend WithEvents LinkCboC2 As LinkLabel
    Friend WithEvents LinkCboC3 As LinkLabel
    Friend WithEvents LinkCboC4 As LinkLabel
    Friend WithEvents LinkCboC5 As LinkLabel
    Friend WithEvents LinkCboC6 As LinkLabel
    Friend WithEvents LinkCboC7 As LinkLabel
    Friend WithEvents LinkCboC8 As LinkLabel
    Friend WithEvents LinkCboC9 As LinkLabel
    Friend WithEvents LinkCboC10 As LinkLabel
    Friend WithEvents LinkCboC11 As LinkLabel
    Friend WithEvents LinkCboC12 As LinkLabel
    Friend WithEvents LinkCboC1 As LinkLabel
    Friend WithEvents Label137 As Label
    Friend WithEvents Label138 As Label
    Friend WithEvents LinkCboJ2 As LinkLabel
    Friend WithEvents LinkCboJ3 As LinkLabel
    Friend WithEvents LinkCboJ4 As LinkLabel
    Friend WithEvents LinkCboJ5 As LinkLabel
    Friend WithEvents LinkCboJ6 As LinkLabel
    Friend WithEvents LinkCboJ7 As LinkLabel
    Friend WithEvents LinkCboJ8 As LinkLabel
    Friend WithEvents LinkCboJ9 As LinkLabel
    Friend WithEvents LinkCboJ10 As LinkLabel
    Friend WithEvents LinkCboJ11 As LinkLabel
    Friend WithEvents LinkCboJ12 As LinkLabel
    Friend WithEvents LinkCboJ1 As LinkLabel
    Friend WithEvents cboJ1 As ComboBox
    Friend WithEvents cboJ2 As ComboBox
    Friend WithEvents cboJ3 As ComboBox
    Friend WithEvents cboJ4 As ComboBox
    Friend WithEvents cboJ5 As ComboBox
    Friend WithEvents cboJ6 As ComboBox
    Friend WithEvents cboJ7 As ComboBox
    Friend WithEvents cboJ8 As ComboBox
    Friend WithEvents cboJ9 As ComboBox
    Friend WithEvents cboJ10 As ComboBox
End Class
