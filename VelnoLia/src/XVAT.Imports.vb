Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.SqlClient
Imports System.IO 'StreamWriter 를 사용하기 위해
Imports System.Text '스트링빌더
Imports Microsoft.Win32
Imports WIA
Imports System.Threading
Imports System.Management
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography
Imports System.ServiceProcess
Imports FarPoint.Win.Spread

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

End Class
