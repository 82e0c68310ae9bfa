Partial Class WONJANG
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck건계출력 As System.Windows.Forms.CheckBox
    Friend WithEvents cb이력제 As System.Windows.Forms.ComboBox
    Friend WithEvents ck동일품명합산_brinoVia As System.Windows.Forms.CheckBox
    Friend WithEvents ck이력제 As System.Windows.Forms.CheckBox
    Friend WithEvents cb출고대장_동일품명규격화 As System.Windows.Forms.ComboBox
    Friend WithEvents ck품목별집계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck견적수발주표시 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rd소비가기준체크_초과 As System.Windows.Forms.RadioButton
    Friend WithEvents rd소비가기준체크_미만 As System.Windows.Forms.RadioButton
    Friend WithEvents rd소비가기준체크_동일 As System.Windows.Forms.RadioButton
    Friend WithEvents ck소비가기준체크 As System.Windows.Forms.CheckBox
    Friend WithEvents gb품목구분 As System.Windows.Forms.GroupBox
End Class
