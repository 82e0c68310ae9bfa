Partial Class ILGEPR
    Inherits System.Windows.Forms.Form

    Friend WithEvents ck관리코드표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck사원판매현황 As System.Windows.Forms.CheckBox
    Friend WithEvents gb선택사항 As System.Windows.Forms.GroupBox
    Friend WithEvents ck집계약식 As System.Windows.Forms.CheckBox
    Friend WithEvents ck집계정상 As System.Windows.Forms.CheckBox
    Friend WithEvents rd일계표 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매출이익리스트 As System.Windows.Forms.RadioButton
    Friend WithEvents rd자금출납부 As System.Windows.Forms.RadioButton
    Friend WithEvents ck전표계정정렬 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Up지어갯수 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ck소모전표인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents rd주문양식 As System.Windows.Forms.RadioButton
    Friend WithEvents ck견적발수주인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래처집계_상호순 As System.Windows.Forms.CheckBox
    Friend WithEvents ck회계구분제외 As System.Windows.Forms.CheckBox
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
End Class
