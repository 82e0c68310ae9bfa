Partial Class Desk교육관리
    Inherits System.Windows.Forms.Form
#Region "Windows 폼 디자이너에서 생성한 코드 "

    Friend WithEvents dt교육일정 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb상태 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents lb등록수 As System.Windows.Forms.Label
    Friend WithEvents bt신청인원 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents bt입금확인창 As System.Windows.Forms.Button
    Friend WithEvents tb문자발송 As System.Windows.Forms.TextBox
    Friend WithEvents btSMS문자발송 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents lb잔여석 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents lb미입금 As System.Windows.Forms.Label
    Friend WithEvents ck입금완료 As System.Windows.Forms.CheckBox
    Friend WithEvents ck교육이수증 As System.Windows.Forms.CheckBox
    Friend WithEvents bt이수증전체이메일발송 As System.Windows.Forms.Button
    Friend WithEvents bt출석부 As System.Windows.Forms.Button
    Friend WithEvents lb거래처 As System.Windows.Forms.Label
    Friend WithEvents ck계산서완료 As System.Windows.Forms.CheckBox
    Friend WithEvents tb이메일2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb이메일1 As System.Windows.Forms.TextBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents tb생년월2 As System.Windows.Forms.TextBox
    Friend WithEvents tb생년월1 As System.Windows.Forms.TextBox
    Friend WithEvents cb교육신청일 As System.Windows.Forms.ComboBox
    Friend WithEvents bt강사용교육리스트 As System.Windows.Forms.Button
    Friend WithEvents tb교통편 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents cb기초회계 As System.Windows.Forms.ComboBox
    Friend WithEvents rd1 As System.Windows.Forms.RadioButton
    Friend WithEvents rd2 As System.Windows.Forms.RadioButton
    Friend WithEvents rd3 As System.Windows.Forms.RadioButton
    Friend WithEvents ck참가확인URL As System.Windows.Forms.CheckBox
    Friend WithEvents tb강사 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
#End Region

End Class
