Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt출고R가 As System.Windows.Forms.Button
    Friend WithEvents tb출고V가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고W가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고U가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고R가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고Q가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고T가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고S가 As System.Windows.Forms.TextBox
    Friend WithEvents bt출고Q가 As System.Windows.Forms.Button
    Friend WithEvents bt출고P가 As System.Windows.Forms.Button
    Friend WithEvents bt출고O가 As System.Windows.Forms.Button
    Friend WithEvents bt출고N가 As System.Windows.Forms.Button
    Friend WithEvents bt출고M가 As System.Windows.Forms.Button
    Friend WithEvents bt출고L가 As System.Windows.Forms.Button
    Friend WithEvents bt출고K가 As System.Windows.Forms.Button
    Friend WithEvents tb출고O가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고P가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고N가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고K가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고J가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고M가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고L가 As System.Windows.Forms.TextBox
    Friend WithEvents bt출고J가 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents tb품목별할인률 As System.Windows.Forms.TextBox
    Friend WithEvents bt주문코드 As System.Windows.Forms.Button
    Friend WithEvents tb주문코드 As System.Windows.Forms.TextBox
    Friend WithEvents bt자동단가계산환경 As System.Windows.Forms.Button
    Friend WithEvents bt매입처 As System.Windows.Forms.Button
    Friend WithEvents tb매입처 As System.Windows.Forms.TextBox
    Friend WithEvents cb쇠고기_돼지_주류 As System.Windows.Forms.ComboBox
    Friend WithEvents ck확장기능 As System.Windows.Forms.CheckBox
    Friend WithEvents ct최근품목검색열 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm최근검색1 As System.Windows.Forms.MenuItem
End Class
