Partial Class SMS_kt
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd_ClearUserMsg As System.Windows.Forms.Button
    Public WithEvents txtLoginStateText As System.Windows.Forms.TextBox
End Class
