Partial Public Class TIOSHEET
#Region " Windows Form 디자이너에서 생성한 코드 "
    Inherits System.Windows.Forms.Form
#End Region

End Class
