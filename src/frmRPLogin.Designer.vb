Partial Class frmRPLogin
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
