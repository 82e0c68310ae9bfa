Partial Class VATMULTI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ck발행완료보기 As System.Windows.Forms.CheckBox
    Friend WithEvents ck금액직접수정 As System.Windows.Forms.CheckBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents bt공급자등록 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents ctm합계금액0표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ck미발행체크 As System.Windows.Forms.CheckBox
    Friend WithEvents bt복수거래처사원검색 As System.Windows.Forms.Button
    Friend WithEvents ck카드장부포함 As System.Windows.Forms.CheckBox
    Friend WithEvents lb합계선택 As System.Windows.Forms.Label
    Friend WithEvents cb품목합산처리 As System.Windows.Forms.ComboBox
    Friend WithEvents gb집계방법2 As System.Windows.Forms.GroupBox
    Friend WithEvents rd거래코드 As System.Windows.Forms.RadioButton
    Friend WithEvents rd사업번호 As System.Windows.Forms.RadioButton
    Friend WithEvents ck자동검색 As System.Windows.Forms.CheckBox
    Friend WithEvents rd관리코드 As System.Windows.Forms.RadioButton
    Friend WithEvents ckVATOff상호제외 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전자계산서 As System.Windows.Forms.Button
End Class
