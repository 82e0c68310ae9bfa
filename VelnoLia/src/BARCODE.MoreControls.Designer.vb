Partial Class BARCODE
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt액셀불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents ck수량단위인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents bt개별검색 As System.Windows.Forms.Button
    Friend WithEvents tb개별검색 As System.Windows.Forms.TextBox
    Friend WithEvents ck공통폰트사용 As System.Windows.Forms.CheckBox
    Friend WithEvents Fp로트양식1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp로트양식1S As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb바코드2상하여백 As System.Windows.Forms.TextBox
    Friend WithEvents ck자동폰트 As System.Windows.Forms.CheckBox
    Friend WithEvents cb바코드2_양식싱크 As System.Windows.Forms.ComboBox
    Friend WithEvents lb인쇄수량합계 As System.Windows.Forms.Label
    Friend WithEvents ck줄바꿈인식 As System.Windows.Forms.CheckBox
    Friend WithEvents lb바코드왼쪽여백 As System.Windows.Forms.Label
End Class
