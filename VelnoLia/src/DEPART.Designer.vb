Partial Class DEPART
     Inherits System.Windows.Forms.Form

    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents gb포함제외 As System.Windows.Forms.GroupBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rd금액 As System.Windows.Forms.RadioButton
    Friend WithEvents rd수량 As System.Windows.Forms.RadioButton
    Friend WithEvents cb표시가격 As System.Windows.Forms.ComboBox
    Friend WithEvents Tab지점 As System.Windows.Forms.TabControl
    Friend WithEvents gb본지점선택 As System.Windows.Forms.GroupBox
    Friend WithEvents gb양식종류 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력내용 As System.Windows.Forms.GroupBox
    Friend WithEvents gb품목범위 As System.Windows.Forms.GroupBox
    Friend WithEvents gb품목구분 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents gb품목입력 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    Friend WithEvents bt품목별현황인쇄 As System.Windows.Forms.Button
    Friend WithEvents gb기타옵션 As System.Windows.Forms.GroupBox
    Friend WithEvents ck소계만출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents ck대분류출력 As System.Windows.Forms.CheckBox
    Friend WithEvents btSQL고속인쇄 As System.Windows.Forms.Button
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox

End Class
