Partial Class BriveLix
    Inherits System.Windows.Forms.Form

End Class
