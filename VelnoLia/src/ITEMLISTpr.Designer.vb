Partial Class ITEMLISTpr
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tab지점 As System.Windows.Forms.TabControl
    Friend WithEvents ck마이너스재고포함 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계만출력 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt재고일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck재고일자적용 As System.Windows.Forms.CheckBox
    Friend WithEvents bt로트인쇄 As System.Windows.Forms.Button
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents gb본지점선택 As System.Windows.Forms.GroupBox
End Class
