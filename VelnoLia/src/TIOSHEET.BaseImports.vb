Imports DrStock.Ki
Imports System.Data.OleDb
Imports dbPOSLib
Imports ZPLPrintManager.ClsZPLPrint
Imports System.io
Imports System.Threading
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports dbmycall
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

End Class
