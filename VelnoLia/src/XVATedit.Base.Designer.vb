Partial Class XVATedit
    Inherits System.Windows.Forms.Form

End Class
