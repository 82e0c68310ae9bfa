Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Management
Imports System.IO.Ports
Imports Microsoft.Win32
Imports FarPoint.Win.Spread
Imports FarPoint.Excel
Imports FarPoint.Win.Spread.Model
Imports BarcodeLib
Imports dr_MTS.DrAutoClient
Imports net.Json
Imports OpenNETCF.Desktop.Communication

Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The debugger steps over this wrapper instead of entering it, so stepping lands straight in
    ''' jkw.
    ''' </summary>
    <DebuggerStepThrough()>
    Private Sub RunWithoutArgument()
        ' Forwards to jkw with Nothing, which Visual Basic turns into the default value of
        ' whatever type jkw's parameter is.
        jkw(Nothing)
    End Sub

End Class
