Option Strict Off
Option Explicit On

Imports Microsoft.Win32.SafeHandles
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing

Partial Public Class frmSPR
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the form's components; Dispose releases them only when disposing is true and the
    ''' container exists.
    ''' </summary>
    Dim components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The grids pair with their sheets: Fp매출 with FpS매출 and Fp매입 with FpS매입, each grid showing its
    ''' own sheet.
    ''' </summary>
    Friend WithEvents Fp매출 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS매출 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp매입 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS매입 As FarPoint.Win.Spread.SheetView
    Public f As fp유틸
    Private mList As System.Collections.ArrayList
    Private mSheet As FarPoint.Win.Spread.SheetView
    Private mValue1 As Integer
    Private mValue2 As Integer
    Private mValue3 As Integer
    Private mListSPR As ListSPR

    ''' <summary>
    ''' InitializeComponent runs first, so the grids and sheets exist before other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal always runs last, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
