Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports System.Threading
Imports dz.lib.util
Imports WebControls = System.Web.UI.WebControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ValraTraMoneyPlan
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class bind to the grid's events with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Public, so code outside the form can set the partner table and work mode directly.
    ''' </summary>
    Public dt거래처 As DataTable
    Public pWORK As String
    ''' <summary>
    ''' Nothing here assigns the four keys, so they start as Nothing.
    ''' </summary>
    Dim strKey1 As String
    Dim strKey2 As String
    Dim strKey3 As String
    Dim strKey4 As String
    Private testCredit As ValraTraCredit
    ''' <summary>
    ''' ArrayList items are untyped Objects, so values read back must be cast.
    ''' </summary>
    Private currentDataSource As System.Collections.ArrayList
    Private totalCredit As System.Collections.ArrayList
    Private totalDates As System.Collections.ArrayList
    Private creditList As System.Collections.ArrayList
    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Private creditVisible As Boolean
    Private InitFlag As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips disposal on the finalizer path or when no designer components exist.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base Form disposal even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
