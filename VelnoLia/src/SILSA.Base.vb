Imports System.IO ' 파일 처리
Imports System.Data.OleDb
Imports System.Web
Imports System.Drawing.Printing
Imports System.Management
Imports Microsoft.Win32
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.SqlClient

Imports System.Net.Json



Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
End Class
