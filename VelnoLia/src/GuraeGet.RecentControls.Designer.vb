Partial Class GuraeGet
    Inherits System.Windows.Forms.Form

    Friend WithEvents ctm최근검색17 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색18 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색19 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색20 As System.Windows.Forms.MenuItem
    Friend WithEvents cb이메일 As System.Windows.Forms.ComboBox
    Friend WithEvents bt최근담당사용내역지우기 As System.Windows.Forms.Button
    Friend WithEvents cb선결재 As System.Windows.Forms.ComboBox
    Friend WithEvents vip이메일 As System.Windows.Forms.Button
End Class
