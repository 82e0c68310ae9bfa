Partial Public Class MISULIST
    Inherits System.Windows.Forms.Form

End Class
