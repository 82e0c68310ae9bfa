Partial Public Class XCARD
    Inherits System.Windows.Forms.Form

End Class
