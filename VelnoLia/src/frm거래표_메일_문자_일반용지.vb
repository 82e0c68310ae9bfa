Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm거래표_메일_문자_일반용지
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Fp거래15 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래15S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bt팩스 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.Button
    Friend WithEvents tb팩스 As System.Windows.Forms.Button
    Friend WithEvents PrtDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents Fp거래48 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래48S As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Public fields are meant for the caller to set. Until assigned, each Boolean is False, each
    ''' String is Nothing and the Integer is 0.
    ''' </summary>
    Public fDB As fp유틸
    Public p지점이동공급자 As String
    Public is일반용지인쇄 As Boolean
    Public is미리보기 As Boolean
    Public is이메일 As Boolean
    Public is팩스출력 As Boolean
    Public is문자발송 As Boolean
    Public is공거래표인쇄 As Boolean
    Public is확인인쇄 As Boolean
    Public is매입 As Boolean
    Public is수주만인쇄 As Boolean
    ''' <summary>
    ''' Dim at class level makes this field Private, like the other Dim fields here.
    ''' </summary>
    Dim m수주모드 As Boolean

    Public p이메일거래처 As Integer
    Public p상호 As String
    Public p휴대폰 As String
    Public p팩스 As String
    Public p문서명 As String

    Private m목록 As ArrayList
    Dim m초기화 As Boolean

    ''' <summary>
    ''' All three names in this one Dim are Integer, and each starts at 0.
    ''' </summary>
    Dim w_가로, w_가로3, w_세로 As Integer
    Private m시트 As FarPoint.Win.Spread.SheetView
    Private m텍스트셀 As FarPoint.Win.Spread.CellType.TextCellType
    Dim m로딩 As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and only if
            ' the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
