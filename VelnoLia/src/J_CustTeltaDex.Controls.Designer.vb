Partial Class J_CustTeltaDex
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tm결과찾기 As System.Windows.Forms.Timer
    Friend WithEvents tm자동검색 As System.Windows.Forms.Timer
    Friend WithEvents gb매출전표작성 As System.Windows.Forms.GroupBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents bt전표연결 As System.Windows.Forms.Button
    Friend WithEvents lb품목코드 As System.Windows.Forms.Label
    Friend WithEvents tm1000ms컨트롤 As System.Windows.Forms.Timer
    Friend WithEvents lb합계 As System.Windows.Forms.Label
    Friend WithEvents fp가수금 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp가수금S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctFAQ As System.Windows.Forms.ContextMenu
    Friend WithEvents ctmJavaCheck As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm도움말 As System.Windows.Forms.MenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btDB검색 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
