Partial Class GURDAY
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents myfp매입매출 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfp매입매출_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents myfp매출 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfp매출_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
End Class
