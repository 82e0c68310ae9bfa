Imports FarPoint.Win.Spread.CellType
Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    'Form에서 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from the finalizer, where other managed objects may already be
        ' gone.
        If disposing Then
            ' The components container can be Nothing when the form holds no designer components,
            ' so this check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own handle and child controls are always
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' bt선택 is declared Public while the other controls are Friend, so code outside this assembly
    ''' can reach it.
    ''' </summary>
    Public WithEvents bt선택 As Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt더미 As Button

    ''' <summary>
    ''' Fp and FpS are one spread control and its sheet; Fp매입 and FpS매입 below form a second,
    ''' separate pair.
    ''' </summary>
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents up표시건수 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents cb매입내역조건 As ComboBox
    Friend WithEvents Fp매입 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS매입 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb비고활용 As System.Windows.Forms.ComboBox
    Friend WithEvents ck매입수량호출 As System.Windows.Forms.CheckBox
    Friend WithEvents bt아래로 As System.Windows.Forms.Button
    Friend WithEvents bt위로 As System.Windows.Forms.Button
    Friend WithEvents ck제조전표포함 As System.Windows.Forms.CheckBox
    Friend WithEvents ck최근1년매출액 As System.Windows.Forms.CheckBox
    Friend WithEvents ckAS상담표시 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

#End Region

    ''' <summary>
    ''' These Public fields can be read and written by any caller that holds the form instance.
    ''' </summary>
    Public mDate As String
    Public mSa As Integer
    Public ret_ea As Decimal
    Public ret_price As Decimal
    Public ret_bigo As String
    Public KIND As Integer
    Public ITEMCODE As Integer
    Public CUST As Integer
    Public DAECHE As Integer
    Public SUBYES As Integer
    Public is메뉴창띄우기 As Boolean
    Public is포스 As Boolean
    ''' <summary>
    ''' This DataTable stays Nothing until some code assigns it.
    ''' </summary>
    Public dt복수품목용_일반_사원최종거래단가 As System.Data.DataTable

    ''' <summary>
    ''' These private fields start at 0, False or Nothing until assigned.
    ''' </summary>
    Private ret_vat As Decimal
    Private mDecimal2 As Decimal
    Private mDecimal3 As Decimal
    Private mDecimal4 As Decimal
    Private 단가조회완료 As Boolean
    Private rtt As Boolean
    Private mDecimal5 As Decimal
    Private kind전표 As Integer
    Private 현재일 As Integer
    Private 호출구분 As Integer
    Private mStr1 As String
    Private mStr2 As String
    Private mStr3 As String
    Private mStr4 As String
    Private mFlag3 As Boolean
    ''' <summary>
    ''' 컬럼정보 and fpUtil2 are Nothing until an instance of fp유틸 is assigned.
    ''' </summary>
    Private 컬럼정보 As fp유틸
    Private fpUtil2 As fp유틸
    Private 시작년도 As Integer
    Private 조회년도 As Integer
    Private mInt6 As Integer
    Private mInt7 As Integer
    Private mDecimal6 As Decimal
    Private mLong1 As Long

End Class
