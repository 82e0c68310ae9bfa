Imports System.Drawing.Printing.PrinterSettings
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form
    Public Sub New()
        InitializeComponent()
        mAL선택 = New ArrayList '선택 전표 (F전표찾기가 채움)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private vin As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class attach to these controls
    ''' through Handles clauses; the FarPoint spreads and their sheet views are held as separate
    ''' fields.
    ''' </summary>
    Friend WithEvents FpDB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpsDB As FarPoint.Win.Spread.SheetView
    Friend WithEvents lb합계 As System.Windows.Forms.Label
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ck수량합계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck총액나누기 As System.Windows.Forms.CheckBox
    Friend WithEvents ck발행일지정 As System.Windows.Forms.CheckBox
    Friend WithEvents ck사원별 As System.Windows.Forms.CheckBox
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents ck거래처별 As System.Windows.Forms.CheckBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents dt발행일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb출력조건 As System.Windows.Forms.ComboBox
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents bt환경 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents Fp전표 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents cb품목합산인쇄 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FpS전표 As FarPoint.Win.Spread.SheetView

    '설정변수
    Dim vae발행분류 As String
    ''' <summary>
    ''' Class-level Dim fields are Private, so these settings start at Nothing, 0 or False until
    ''' some code assigns them, and they keep their values for the life of the form.
    ''' </summary>
    Dim viam출력조건 As Integer
    Dim vitemmode As Integer
    Dim vjb항목구분 As String
    Dim viacopy As Integer '출력부수

    Dim vad발행일 As String
    Dim vae거래처 As String
    Dim vad거래처 As String

    Dim viad1 As Integer
    Dim viad2 As Integer

    Dim visortmode As String '분류 정렬방법
    Dim vfilter As String '선택된 양식 필터 이름
    Dim vlprint As String '선택된 양식 내용
    Dim vpick As String '선택항목 필터

    Dim vch1합계 As Boolean
    Dim vch2총액나누기 As Boolean
    Dim vch3발행일지정 As Boolean
    Dim vch4거래처별 As Boolean
    Dim vch5사원별 As Boolean
    Dim vch6합계 As Boolean


    '저장변수
    Dim vdv As DataView '전표 메모리테이블
    Dim vdv용지 As DataView '전표 메모리테이블

    ''' <summary>
    ''' These arrays are declared without bounds, so each one stays Nothing until it is sized with
    ''' ReDim; indexing it before that throws a NullReferenceException.
    ''' </summary>
    Dim vpg품목() As String
    Dim vpg수량() As String
    Dim vpg단위() As String
    Dim vpg단가() As String
    Dim vpg원금() As String

    ''' <summary>
    ''' The Decimal and Integer arrays below also stay Nothing until ReDim, and each element starts
    ''' at zero once sized.
    ''' </summary>
    Dim vpg합수량() As Decimal
    Dim vpg합단가() As Decimal
    Dim vpg합원금() As Decimal
    Dim vpw수량() As Decimal
    Dim vpw원금() As Decimal

    Dim vpiGRT_RW() As Integer
    Dim vpisu() As Integer
    Dim vpino() As Integer
    Dim viprice() As Integer
    Dim vitax() As Integer

    Dim vtax As Decimal
    Dim vptot As Decimal

    ''' <summary>
    ''' Both two-dimensional Object arrays need ReDim with two bounds before use, and their cells
    ''' can hold values of mixed types.
    ''' </summary>
    Dim vpsaveAry(,) As Object
    Dim vpc전표용지(,) As Object

    Dim viFpInsert As Boolean '스프레드 업데이트 사용 인덱스

    Dim vtsu As fp유틸
    Dim vtsu1 As fp유틸
    Dim vtsu2 As fp유틸

    ''' <summary>
    ''' An ArrayList stores items as Object, so values read back from it must be cast to their real
    ''' type.
    ''' </summary>
    Dim vp금액분류 As ArrayList  '분류금액저장
    Dim vp발행ARY As ArrayList  '발행내역 저장
    Dim vpy_yer As String  '출력년도

    ''' <summary>
    ''' These Decimal totals start at 0 when the form is created and keep their values between calls
    ''' unless some code resets them.
    ''' </summary>
    Dim vtotcustomer As Decimal
    Dim vtotouta As Decimal
    Dim vtotoutb As Decimal
    Dim vtotoutc As Decimal
    Dim vtotball As Decimal
    Dim vpw_tot As Decimal
    Dim vpw_yib As Decimal
    Dim vpw_not As Decimal

    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Dim vi缶 As Boolean
    Dim vimix As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the managed pass (disposing True) disposes vin, the designer's component container;
        ' the call is skipped on the finalizer pass or when vin is Nothing.
        If disposing AndAlso Not vin Is Nothing Then
            vin.Dispose()
        End If
        ' The base Form is disposed on every path, after the container, so its own cleanup always
        ' runs.
        MyBase.Dispose(disposing)
    End Sub

End Class
