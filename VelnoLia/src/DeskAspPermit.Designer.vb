Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    Friend WithEvents rd신청 As System.Windows.Forms.RadioButton
    Friend WithEvents rd유효 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전체 As System.Windows.Forms.RadioButton
    Friend WithEvents rd불용 As System.Windows.Forms.RadioButton
    Friend WithEvents bt신청일괄삭제 As System.Windows.Forms.Button
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm승인취소 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cb딜러지정 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb가상SN2 As System.Windows.Forms.TextBox
    Friend WithEvents tb가상SN1 As System.Windows.Forms.TextBox
    Friend WithEvents bt딜러지정 As System.Windows.Forms.Button
    Friend WithEvents bt가상범위삭제 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btSOS해제 As System.Windows.Forms.Button
    Friend WithEvents bt구A가상SN부여 As System.Windows.Forms.Button
    Friend WithEvents btBIOS정보삭제 As System.Windows.Forms.Button
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm해당업체만보기 As System.Windows.Forms.MenuItem
    Friend WithEvents rd삭제대상 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt제품사업번호변경 As System.Windows.Forms.Button
    Friend WithEvents bt상호명삭제 As System.Windows.Forms.Button
    Friend WithEvents ctm상호변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ckERPonly As System.Windows.Forms.CheckBox
    Friend WithEvents tb판매내역 As System.Windows.Forms.TextBox
    Friend WithEvents dt판매일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb딜러필터 As System.Windows.Forms.ComboBox
    Friend WithEvents ctm당일출고현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm당월출고현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전체출고현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ck아이폰 As System.Windows.Forms.CheckBox
    Friend WithEvents ck안드로이드 As System.Windows.Forms.CheckBox
    Friend WithEvents bt승인종료 As System.Windows.Forms.Button
    Friend WithEvents ctm서비스등록으로검색 As System.Windows.Forms.MenuItem
End Class
