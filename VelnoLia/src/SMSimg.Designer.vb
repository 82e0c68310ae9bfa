Partial Class SMSimg
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt스프레드복사 As System.Windows.Forms.Button
    Friend WithEvents bt발송내역 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bt엑셀파일호출 As System.Windows.Forms.Button
    Friend WithEvents bt목록호출 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck일괄발송목록 As System.Windows.Forms.CheckBox
    Friend WithEvents bt충전 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dt예약일시 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Fp외부S As FarPoint.Win.Spread.SheetView
End Class
