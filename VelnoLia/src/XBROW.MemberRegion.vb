Imports VelnoLia.PrjFunc
Imports VelnoLia.CType
Imports System.Web
Imports dznet
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.CalcEngine
Imports System.Management
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

#Region "멤버 변수 선언"
#End Region


End Class
