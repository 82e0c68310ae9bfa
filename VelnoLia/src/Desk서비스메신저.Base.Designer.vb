Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form


End Class
