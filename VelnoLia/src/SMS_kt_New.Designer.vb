Partial Class SMS_kt_New
    Inherits System.Windows.Forms.Form

    Friend WithEvents ctm내정보 As System.Windows.Forms.MenuItem
    Friend WithEvents bt로그인상태 As System.Windows.Forms.Button
    Friend WithEvents ctm문자내역조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전체ID보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수신알림창 As System.Windows.Forms.MenuItem
    Friend WithEvents Noti_CID As System.Windows.Forms.NotifyIcon
    Friend WithEvents tm외부호출 As System.Windows.Forms.Timer
    Friend WithEvents ctm도움말 As System.Windows.Forms.MenuItem

End Class
