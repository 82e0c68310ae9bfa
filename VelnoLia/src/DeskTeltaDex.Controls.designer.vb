Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt계좌거래내역 As System.Windows.Forms.Button
    Friend WithEvents tm결과찾기 As System.Windows.Forms.Timer
    Friend WithEvents bt리스트검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents tm자동검색 As System.Windows.Forms.Timer
    Friend WithEvents lb조회일시 As System.Windows.Forms.Label
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt예금주 As System.Windows.Forms.Button
    Friend WithEvents tb예금주계좌 As System.Windows.Forms.TextBox
    Friend WithEvents lb예금주 As System.Windows.Forms.Label
    Friend WithEvents cb은행코드 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents bt지우기 As System.Windows.Forms.Button
    Friend WithEvents btSVC등록 As System.Windows.Forms.Button
    Friend WithEvents bt메신저검색 As System.Windows.Forms.Button
    Friend WithEvents btDB검색 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt이체등록 As System.Windows.Forms.Button
    Friend WithEvents cb입출금 As System.Windows.Forms.ComboBox
    Friend WithEvents bt액셀출력 As System.Windows.Forms.Button
    Friend WithEvents gb매출전표작성 As System.Windows.Forms.GroupBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents bt거래원장 As System.Windows.Forms.Button
    Friend WithEvents bt최근거래 As System.Windows.Forms.Button
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    Friend WithEvents bt지정해제 As System.Windows.Forms.Button
    Friend WithEvents bt매출 As System.Windows.Forms.Button
    Friend WithEvents bt항목추가 As System.Windows.Forms.Button
    Friend WithEvents bt항목수정 As System.Windows.Forms.Button
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    Friend WithEvents bt메신저확인처리 As System.Windows.Forms.Button

End Class
