Option Strict Off
Option Explicit On

Imports lormeLia
Imports dzNet
Imports System.Runtime.InteropServices.Marshal
Imports System.Globalization.CultureInfo
Imports myLib.clsFile
Imports System.Data.SqlClient
Imports SystemMenu
Imports System.Math
Imports System.Data.SqlTypes

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form
#Region "Windows Form 디자이너에서 생성한 코드 "
#End Region
End Class
