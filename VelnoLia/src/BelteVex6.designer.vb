Partial Class BelteVex6
    Inherits System.Windows.Forms.Form

    Friend WithEvents ck코드표시 As System.Windows.Forms.CheckBox
    Friend WithEvents gb선택사항 As System.Windows.Forms.GroupBox
    Friend WithEvents ck지점순위 As System.Windows.Forms.CheckBox
    Friend WithEvents rd생산계획 As System.Windows.Forms.RadioButton
    Friend WithEvents rd생산계획대비실적 As System.Windows.Forms.RadioButton
    Friend WithEvents cb생산계획표시단가 As System.Windows.Forms.ComboBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents rd영업플생산 As System.Windows.Forms.RadioButton
    Friend WithEvents ck품명집계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck관리코드출력 As System.Windows.Forms.CheckBox
End Class
