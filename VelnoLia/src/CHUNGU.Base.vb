Imports FarPoint.Win
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.drawing

Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form

End Class
