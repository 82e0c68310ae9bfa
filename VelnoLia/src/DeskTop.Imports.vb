Imports valbeNia
Imports Microsoft.Win32
Imports system.threading
Imports System.io
Imports com.evvorix
Imports System.Data.SqlClient
Imports KTPCBizLib
Imports KTPHONEMANAGERLib
Imports system.text
Imports FarPoint.Win.Spread
Imports excel = Microsoft.Office.Interop.Excel ' Excel Namespace을 추가
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.ServiceProcess


Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form


End Class
