Partial Class GuraeGetPic
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt이메일 As System.Windows.Forms.Button
    Friend WithEvents tb이메일 As System.Windows.Forms.TextBox
    Friend WithEvents ck선택사항기억 As System.Windows.Forms.CheckBox
    Friend WithEvents ck확대 As System.Windows.Forms.CheckBox
    Friend WithEvents vip휴대폰 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents tb종번 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gb직원 As System.Windows.Forms.GroupBox
    Friend WithEvents rd도로명검색6 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지번검색 As System.Windows.Forms.RadioButton
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents cb단가등급 As System.Windows.Forms.ComboBox
    Friend WithEvents bt단가처리법 As System.Windows.Forms.Button
    Friend WithEvents cb단가처리법 As System.Windows.Forms.ComboBox
    Friend WithEvents bt관리카드 As System.Windows.Forms.Button
    Friend WithEvents tb부서 As System.Windows.Forms.TextBox
    Friend WithEvents ct체인모터 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm관리카드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm담당리스트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm채권회수계획서 As System.Windows.Forms.MenuItem
    Friend WithEvents bt부서 As System.Windows.Forms.Button
    Friend WithEvents ctm거래관리카드팝업 As System.Windows.Forms.MenuItem
    Friend WithEvents rd도로명검색5 As System.Windows.Forms.RadioButton
    Friend WithEvents bturl입력 As System.Windows.Forms.Button
    Friend WithEvents tb위치 As System.Windows.Forms.TextBox
    Friend WithEvents bt사진삭제 As System.Windows.Forms.Button
    Friend WithEvents bt사진확대 As System.Windows.Forms.Button
    Friend WithEvents bt사진찾기 As System.Windows.Forms.Button
    Friend WithEvents pb품목사진 As System.Windows.Forms.PictureBox
    Friend WithEvents ck사진OFF As System.Windows.Forms.CheckBox
    Friend WithEvents vip이메일 As System.Windows.Forms.Button

End Class
