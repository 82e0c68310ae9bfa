Partial Class frmSPACE
    Inherits System.Windows.Forms.Form

End Class
