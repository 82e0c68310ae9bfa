Imports System.Data.OleDb
Imports System.Math
Imports OpenNETCF.Desktop.Communication
Partial Public Class ILGEPR
    Inherits System.Windows.Forms.Form

    'Windows 폼 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents up시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ck자금상황처리 As System.Windows.Forms.CheckBox
    Friend WithEvents bt관리은행 As System.Windows.Forms.Button
    Friend WithEvents bt할인어음한도 As System.Windows.Forms.Button
    Friend WithEvents gb번호범위 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' myFp and myFps, and myFp2 and myFps2, each pair a FarPoint spread control with a sheet view,
    ''' so two independent sheets are available to this form.
    ''' </summary>
    Friend WithEvents myFp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFps As FarPoint.Win.Spread.SheetView
    Friend WithEvents myFp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFps2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents gb거래처범위 As System.Windows.Forms.GroupBox
    Friend WithEvents bt매출이익양식변경 As System.Windows.Forms.Button
    Friend WithEvents gb자금처리 As System.Windows.Forms.GroupBox
    Friend WithEvents ck전체번호 As System.Windows.Forms.CheckBox
    Friend WithEvents cb간이이익법 As System.Windows.Forms.ComboBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gb양식종류 As System.Windows.Forms.GroupBox
    Friend WithEvents ck헤더인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전표리스트 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래처집계 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls such
    ''' as PBar1 and lbPer directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb정상옵션 As System.Windows.Forms.GroupBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck단위 As System.Windows.Forms.CheckBox

    Dim 전표처리변환 As Object()             '// 일계,월계 처리를위해
    Dim 부가가치 As String = ""
    Dim 일계월계2008 As Boolean = False      '// 전체출력표시
    ''' <summary>
    ''' Controls belong to the UI thread, so code running on PER1 must not update PBar1, lbPer or
    ''' lbTIME directly but has to go through Invoke or let the UI thread do it.
    ''' </summary>
    Dim PER1 As System.Threading.Thread      '// 쓰레드 변수
    Dim PERCount As Integer                     '//프로그래스바의 포지션값(100%체크)
    Dim 북마크_종료 As Boolean              '// 종료표시
    Dim 인쇄_종료 As Integer                   '//인쇄 종료
    Public MDAY1 As String
    Dim Sdt1 As String
    Dim 시작전표번호1 As Integer
    Dim 종료전표번호1 As Integer
    ''' <summary>
    ''' As a field initializer this runs when the form is constructed, before InitializeComponent,
    ''' and Convert.ToInt32 throws if the configured value is not a valid number, so such a value
    ''' stops the form from being created at all.
    ''' </summary>
    Dim 교육비추가모드 As Integer = Convert.ToInt32(util.cfg숫자("TERMIFDAYBM", "OPENPR", ""))          '// 전표형식에 교육비 추가 있으면 1
    Dim TToDay() As Integer          '// syyyymmdd 의 월의 전일의 전표건수
    Dim 부가가치처리 As String
    Dim 실적계산처리 As String
    Dim 회계처리변환적용할것인가 As String = ""
    Dim 계산서별도작성 As String = ""
    Dim 양식2월계처리현黑 As String
    ''' <summary>
    ''' Declared without a size, T누계 stays Nothing until an array is assigned, so indexing it
    ''' earlier throws.
    ''' </summary>
    Dim T누계() As Integer
    ''' <summary>
    ''' An ArrayList stores items as Object, so each element read back must be cast to its actual
    ''' type.
    ''' </summary>
    Dim 출력자료 As ArrayList   '// ArrayList가변 배열
    Dim 일계자료 As ArrayList
    Dim 월계자료 As ArrayList
    Public aJAGUM_PR2 As ArrayList
    Dim aGEJP1 As ArrayList
    Dim aGWFA1 As ArrayList
    Public oDatePrice As CDatePrice
    ''' <summary>
    ''' These DataViews, ds and the adapters are Public, so code outside this form can read or
    ''' replace them.
    ''' </summary>
    Public dv전표 As DataView
    Public dv월계 As DataView
    Public dv전표번호순 As DataView
    Public dv거래처이월 As DataView
    Dim dvOBJ As DataView
    Public ds As DataSet
    Public ap As OleDb.OleDbDataAdapter
    Public ap월계 As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' An OleDbCommandBuilder generates INSERT, UPDATE and DELETE commands only for the single
    ''' adapter it is bound to, derived from that adapter's SELECT, which must return a key column.
    ''' </summary>
    Dim cmdBd As OleDb.OleDbCommandBuilder
    Dim frm인쇄 As frmPRINT

    ''' <summary>
    ''' In VB the field initializers above, including the 교육비추가모드 lookup, run right after MyBase.New
    ''' and before InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Windows Form Designer에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opened from a slip screen (ILMAIN) on the day it shows: both pickers start on that day.
    ''' </summary>
    Public Sub New(ByVal mDate As String)
        Me.New()
        dt1.Value = CTOD(mDate) : dt2.Value = CTOD(mDate)
    End Sub

    ''' <summary>
    ''' disposing is True on an explicit Dispose call and False from the finalizer, so only the
    ''' first case releases the managed components container, and the base call runs in both cases.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when the designer added no components, so the check
            ' prevents a NullReferenceException here.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
