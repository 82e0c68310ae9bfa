Partial Public Class GuraeGet
    Inherits System.Windows.Forms.Form

    Friend WithEvents tb황외상 As System.Windows.Forms.TextBox
    Friend WithEvents tb계좌 As System.Windows.Forms.TextBox
    Friend WithEvents tb적외상 As System.Windows.Forms.TextBox
    Friend WithEvents tb통장명 As System.Windows.Forms.TextBox
    Friend WithEvents tb예금주 As System.Windows.Forms.TextBox
    Friend WithEvents tb담당 As System.Windows.Forms.TextBox
    Friend WithEvents tb종목 As System.Windows.Forms.TextBox
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents tb업태 As System.Windows.Forms.TextBox
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents tb전화2 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업자번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb주민번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb대표 As System.Windows.Forms.TextBox
    Friend WithEvents tb관리코드 As System.Windows.Forms.TextBox
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents bt구분찾기 As System.Windows.Forms.Button
    Friend WithEvents bt연간거래 As System.Windows.Forms.Button
    Friend WithEvents bt기타 As System.Windows.Forms.Button
    Friend WithEvents cb발수주처리 As System.Windows.Forms.ComboBox
    Friend WithEvents cb부가세입력 As System.Windows.Forms.ComboBox
    Friend WithEvents cb디엠발송지 As System.Windows.Forms.ComboBox
    Friend WithEvents bt우편번호찾기2 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호찾기1 As System.Windows.Forms.Button
    Friend WithEvents cb디엠 As System.Windows.Forms.ComboBox
    Friend WithEvents dt등록 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt중복검사 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    Friend WithEvents bt대표자 As System.Windows.Forms.Button
    Friend WithEvents bt전화 As System.Windows.Forms.Button
    Friend WithEvents bt업태 As System.Windows.Forms.Button
    Friend WithEvents bt관리코드 As System.Windows.Forms.Button
    Friend WithEvents bt사업번호 As System.Windows.Forms.Button
    Friend WithEvents bt전화2 As System.Windows.Forms.Button
    Friend WithEvents bt종목 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호1 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호2 As System.Windows.Forms.Button
    Friend WithEvents bt주소1 As System.Windows.Forms.Button
    Friend WithEvents bt담당 As System.Windows.Forms.Button
    Friend WithEvents bt통장명 As System.Windows.Forms.Button
    Friend WithEvents bt디엠수신자 As System.Windows.Forms.Button
    Friend WithEvents bt디엠발송지 As System.Windows.Forms.Button
    Friend WithEvents bt발수주처리 As System.Windows.Forms.Button
    Friend WithEvents bt외상황 As System.Windows.Forms.Button
    Friend WithEvents bt외상적 As System.Windows.Forms.Button
    Friend WithEvents btVAT입력 As System.Windows.Forms.Button
    Friend WithEvents bt예금주 As System.Windows.Forms.Button
    Friend WithEvents bt계좌 As System.Windows.Forms.Button
    Friend WithEvents bt등록일 As System.Windows.Forms.Button
    Friend WithEvents bt팩스 As System.Windows.Forms.Button

End Class
