Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

End Class
