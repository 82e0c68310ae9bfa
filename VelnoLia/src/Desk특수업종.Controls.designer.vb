Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

    Friend WithEvents ck업종 As System.Windows.Forms.CheckBox
    Friend WithEvents ck기간 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents btADB승인 As System.Windows.Forms.Button
    Friend WithEvents ctm전자계산서공급자신청 As System.Windows.Forms.MenuItem
End Class
