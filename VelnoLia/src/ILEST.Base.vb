Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

End Class
