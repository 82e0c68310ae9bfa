Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form


#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region

End Class
