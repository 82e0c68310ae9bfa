#Region "Imports"

Imports System.data
Imports System.Data.SqlClient

Imports dzDbNet.DbOpen
Imports dzDbNet.SqlDb
Imports dzDbNet.frmSearch
Imports dzDbNet.Template
Imports dzDbNet.COMMON

Imports VB = Microsoft.VisualBasic

Imports FarPoint.Win
Imports FarPoint.Win.Spread

Imports BarcodeLib.Barcode
Imports OpenNETCF.Desktop.Communication.SerialPort

#End Region

'------------------------------------------------------------------------------------
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frees the designer's component container only when disposing is True, meaning an explicit
    ''' Dispose call rather than finalization, because managed objects must not be touched from a
    ''' finalizer.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container is Nothing when the designer created no non-control components, so
            ' this check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both the disposing and finalizing paths, so the form's window
        ' handle and child controls are always released after the container.
        MyBase.Dispose(disposing)
    End Sub

End Class
'-------------------------------------------------------------------------------------
