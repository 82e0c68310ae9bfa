Partial Class XORDER
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    Friend WithEvents ctm완료된내역숨기기 As System.Windows.Forms.MenuItem
#End Region

End Class
