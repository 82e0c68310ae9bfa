Imports DrNet
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Net.Json
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports dznet
Imports dznet.dz포트

Partial Public Class XMEMO
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True), not from the
        ' finalizer, and only if the designer created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own window handle and base resources are
        ' released even when disposing is False or components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field rewires its Handles-clause handlers whenever it is assigned: setting
    ''' it to a new control detaches them from the old one, and while it is Nothing no handler
    ''' fires.
    ''' </summary>
    Friend WithEvents fp대화 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps대화 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt읽기 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tm_1sec갱신요청 As System.Windows.Forms.Timer
    Friend WithEvents bt대화창 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents pn메인 As System.Windows.Forms.Panel
    Friend WithEvents pn바틈 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pn탑 As System.Windows.Forms.Panel
    Friend WithEvents sp왼쪽 As System.Windows.Forms.Splitter
    Friend WithEvents pn왼쪽 As System.Windows.Forms.Panel
    Friend WithEvents Fp개인메모 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps개인메모 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp접속자 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp접속자S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt전체초대 As System.Windows.Forms.Button
    Friend WithEvents bt초대 As System.Windows.Forms.Button
    Friend WithEvents bt그룹초대 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 공개ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 팝업ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 화면고정ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 간단한화면ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ck자동실행 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so code outside the form can set it; it stays Nothing until assigned, and nothing
    ''' shown here creates it.
    ''' </summary>
    Public DT_popup As DataTable

    Public p선택된사용자 As String

    ''' <summary>
    ''' Class-level Dim fields are private to the form and start False, so every flag below is off
    ''' until some method sets it.
    ''' </summary>
    Dim 접속자검색중 As Boolean
    Dim 개인메모열기 As Boolean

    ''' <summary>
    ''' These strings start as Nothing until first assigned, so code reading them before then must
    ''' allow for Nothing.
    ''' </summary>
    Dim Constr_old As String
    Dim HISn_old As String
    Dim 의뢰_old As String
    Dim 생성자_old As String

    Dim 개인메모폼리사이즈요청 As Boolean
    Dim 새바탕만들기폼리사이즈요청 As Boolean
    Dim 새바탕만들기화면설정 As Boolean

    ''' <summary>
    ''' Both start as Nothing, so each must be created before its members are used.
    ''' </summary>
    Dim fp유틸1 As fp유틸
    Dim fp유틸2 As fp유틸

    ''' <summary>
    ''' Typed As Object, so it can hold a value of any type; it is Nothing until assigned.
    ''' </summary>
    Dim 디버그 As Object
End Class
