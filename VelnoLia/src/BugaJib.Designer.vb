Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form

    Friend WithEvents rd발행분전체 As System.Windows.Forms.RadioButton
    Friend WithEvents gb발행분조건 As System.Windows.Forms.GroupBox
    Friend WithEvents bt합계표 As System.Windows.Forms.Button
    Friend WithEvents gb구분 As System.Windows.Forms.GroupBox
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
    Friend WithEvents ck전표포함 As System.Windows.Forms.CheckBox
    Friend WithEvents gb정렬방법 As System.Windows.Forms.GroupBox
    Friend WithEvents rd상호순 As System.Windows.Forms.RadioButton
    Friend WithEvents rd사업번호순 As System.Windows.Forms.RadioButton
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents ck전자계산서용 As System.Windows.Forms.CheckBox
    Friend WithEvents ck카드대장연동 As System.Windows.Forms.CheckBox
    Friend WithEvents rd관리코드 As System.Windows.Forms.RadioButton
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents lb상태 As System.Windows.Forms.Label
    Friend WithEvents ck전체사업자 As System.Windows.Forms.CheckBox

End Class
