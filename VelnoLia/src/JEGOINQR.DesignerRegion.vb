Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports OpenNETCF.Desktop.Communication
Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region


End Class
