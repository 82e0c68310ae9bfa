Partial Class CustTeltaDex
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에 필요합니다. "

#End Region

End Class
