Imports dzNet
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Drawing2D
Imports System.ServiceProcess
Imports OpenNETCF.Desktop.Communication
Imports System.Net.Mail
Imports VelnoLia.MapPoint
Imports System.Math


Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

End Class
