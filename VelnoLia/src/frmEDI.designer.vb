Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents ck품목내부코드연동 As System.Windows.Forms.CheckBox
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents ck거래처사업번호연동 As System.Windows.Forms.CheckBox
    Friend WithEvents ck효성CMS As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dt납품예정일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb납품예정일 As System.Windows.Forms.Label
    Friend WithEvents ck사원내부코드연동 As System.Windows.Forms.CheckBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
End Class
