Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

End Class
