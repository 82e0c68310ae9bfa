Partial Class Tio전표찾기
    Inherits System.Windows.Forms.Form

End Class
