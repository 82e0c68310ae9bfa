Partial Class JEGOINQR
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt거래품목제외 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ck재고일자적용 As System.Windows.Forms.CheckBox
    Friend WithEvents dt재고일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt거래일괄마킹 As System.Windows.Forms.Button
    Friend WithEvents ctm클라우드이미지관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목연간거래현황 As System.Windows.Forms.MenuItem
End Class
