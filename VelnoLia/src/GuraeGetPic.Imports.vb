Option Strict Off
Option Explicit On 
Imports System.data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "
   
#End Region

End Class
