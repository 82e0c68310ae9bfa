#Region " Imports "
Imports System.Data.SqlClient
Imports System.Net.Json
Imports System.Web
Imports System.Web.Services
Imports BarcodeLib
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

#End Region


Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

#Region "Windows Form 디자이너에 의해 생성된 코드 "

#End Region

End Class
