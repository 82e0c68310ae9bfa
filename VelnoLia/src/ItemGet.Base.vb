Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form
End Class
