Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb잔여건수 As System.Windows.Forms.Label
    Friend WithEvents rdtab수정계산서 As System.Windows.Forms.RadioButton
    Friend WithEvents ctm공급받는자용전자인쇄조회 As System.Windows.Forms.MenuItem
    Friend WithEvents bt메일재전송공급자인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt수정계산서 As System.Windows.Forms.Button
    Friend WithEvents tb당초승인번호 As System.Windows.Forms.TextBox
    Friend WithEvents bt당초승인번호 As System.Windows.Forms.Button
    Friend WithEvents tm외부호출검색 As System.Windows.Forms.Timer
    Friend WithEvents bt전자세금dummy As System.Windows.Forms.Button
    Friend WithEvents ctm거래처정보수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ck미발행분 As System.Windows.Forms.CheckBox
    Friend WithEvents bt인증서상태 As System.Windows.Forms.Button
    Friend WithEvents cb과세면세영세 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ck오늘까지 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm휴폐업사업자번호조회 As System.Windows.Forms.MenuItem
    Friend WithEvents bt휴폐업사업자번호조회 As System.Windows.Forms.Button
    Friend WithEvents bt사업자조회 As System.Windows.Forms.Button
    Friend WithEvents ctm전자계산서자료복원 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전자계산서수신인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
End Class
