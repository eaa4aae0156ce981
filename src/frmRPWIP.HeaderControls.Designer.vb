Partial Class frmRPWIP
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' These members are Public while the rest are Friend, so code outside this assembly can reach
	''' them. Because they are WithEvents, assigning a new control to one of them moves its
	''' Handles-bound event handlers to the new control.
	''' </summary>
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lblWIPHeader As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line5 As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
#End Region 
End Class
