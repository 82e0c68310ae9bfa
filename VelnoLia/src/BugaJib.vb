Imports System.Data.OleDb

Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the base Form constructor first, then InitializeComponent; every WithEvents control
    ''' field below stays Nothing until that call has assigned it, so no code may touch a control
    ''' before it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call; on the finalizer path it is False
        ' and managed objects must not be touched.
        If disposing Then
            ' Guards against components never having been created, which would otherwise throw a
            ' NullReferenceException here.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whichever branch was taken, so the form's own window handle and child controls are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause naming these fields receive their events,
    ''' and assigning a new control to a field moves those handlers onto it; Friend exposes the
    ''' controls to the rest of the assembly.
    ''' </summary>
    Friend WithEvents bt파일작성 As System.Windows.Forms.Button
    Friend WithEvents gb출력할기간 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rd1_3 As System.Windows.Forms.RadioButton
    Friend WithEvents gb기간입력 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rd4_6 As System.Windows.Forms.RadioButton
    Friend WithEvents rd임의 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents rd1_12 As System.Windows.Forms.RadioButton
    Friend WithEvents rd7_12 As System.Windows.Forms.RadioButton
    Friend WithEvents rd1_6 As System.Windows.Forms.RadioButton
    Friend WithEvents rd10_12 As System.Windows.Forms.RadioButton
    Friend WithEvents rd7_9 As System.Windows.Forms.RadioButton
    Friend WithEvents tbYear1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb조건 As System.Windows.Forms.ComboBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents gb집계방법 As System.Windows.Forms.GroupBox
    Friend WithEvents rd사업번호 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래코드 As System.Windows.Forms.RadioButton
    Friend WithEvents rd발행분면세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd발행분부가세 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Public and initialised to an empty string rather than Nothing, so outside code can set it
    ''' before the form is shown.
    ''' </summary>
    Public WORK As String = ""
    ''' <summary>
    ''' Created when the form is constructed but not opened here; cmd and dr share this one
    ''' connection, so a reader must be closed before another reader is executed on it.
    ''' </summary>
    Private con As OleDbConnection = New OleDbConnection(config.ConnStr)
    Private cmd As OleDbCommand
    Private dr As OleDbDataReader
    ''' <summary>
    ''' When Fill runs on a closed connection, the adapter opens it and closes it again itself.
    ''' </summary>
    Private SelectDs As DataSet
    Private SelectDa As OleDbDataAdapter
    Dim bht As DataView

    Dim date1 As String
    Dim date2 As String
    Dim bhw As String
    Dim bhx As String
    Dim year1 As Integer
    Dim year2 As Integer
    Dim Corporation As String
    Dim siup_jang As String

    ''' <summary>
    ''' Decimal keeps money sums exact, avoiding binary floating-point rounding. These are fields,
    ''' so their values carry over between runs on the same form instance unless they are reset to
    ''' zero first.
    ''' </summary>
    Dim 수출세액합계 As Decimal
    Dim 수출공급가합계 As Decimal
    Dim 수출건수합계 As Decimal
    Dim 카드세액합계 As Decimal
    Dim 카드공급가합계 As Decimal
    Dim bih As Decimal
    Dim f5 As Decimal
    Dim f6 As Decimal
    Dim f7 As Decimal
    Dim f8 As Decimal
    Dim f9 As Decimal
    ''' <summary>
    ''' Same type and lifetime as the totals above, with the same need to be reset before reuse.
    ''' </summary>
    Private cnt1 As Decimal
    Private siup2 As Decimal
    Private f11 As Decimal

    ''' <summary>
    ''' Each list is Nothing until it is created with New. An ArrayList stores Object, so numbers
    ''' are boxed when added and must be cast back when read.
    ''' </summary>
    Private 수출상호 As ArrayList
    Private 수출거래월 As ArrayList
    Private 수출건수 As ArrayList
    Private bit As ArrayList
    Private 수출관리코드 As ArrayList
    Private 수출검색키 As ArrayList
    Private biw As ArrayList
    Private 수출소재지 As ArrayList
    Private 수출공급가 As ArrayList
    Private 수출세액 As ArrayList
    Private 전표상호 As ArrayList
    Private 전표거래월 As ArrayList
    Private 전표건수 As ArrayList
    Private 전표계산서번호 As ArrayList
    Private 전표관리코드 As ArrayList
    Private 전표검색키 As ArrayList
    Private 전표사업자번호 As ArrayList
    Private 전표소재지 As ArrayList
    Private 전표공급가 As ArrayList
    Private 전표세액 As ArrayList
    Private 카드대장상호 As ArrayList
    Private 카드대장거래월 As ArrayList
    Private 카드대장건수 As ArrayList
    Private 카드대장계산서번호 As ArrayList
    Private 카드대장관리코드 As ArrayList
    Private 카드대장검색키 As ArrayList
    Private 카드대장사업자번호 As ArrayList
    Private 카드대장소재지 As ArrayList
    Private 카드대장공급가 As ArrayList
    Private 카드대장세액 As ArrayList
    Private bju As ArrayList
    Private bjv As ArrayList
    Private bjw As ArrayList
    Private bjx As ArrayList
    Private bjy As ArrayList
    Private bjz As ArrayList
    Private list37 As ArrayList
    Private bkb As ArrayList
    Private bkc As ArrayList
    Private bkd As ArrayList
    Private 카드상호 As ArrayList
    Private 카드거래월 As ArrayList
    Private 카드건수 As ArrayList
    Private 카드계산서번호 As ArrayList
    Private 카드검색키 As ArrayList
    Private 카드사업자번호 As ArrayList
    Private 카드소재지 As ArrayList
    Private 카드공급가 As ArrayList
    Private 카드세액 As ArrayList
    Private 시간외상호 As ArrayList
    Private 시간외거래월 As ArrayList
    Private 시간외건수 As ArrayList
    Private 시간외계산서번호 As ArrayList
    Private 시간외검색키 As ArrayList
    Private 시간외사업자번호 As ArrayList
    Private 시간외소재지 As ArrayList
    Private 시간외공급가 As ArrayList
    Private 시간외세액 As ArrayList
    Private bkw As ArrayList
    Private list60 As ArrayList
    Private bky As ArrayList
    Private bkz As ArrayList
    Private bla As ArrayList
    Private list64 As ArrayList
    Private blc As ArrayList
    Private bld As ArrayList
    Private list67 As ArrayList

    ''' <summary>
    ''' filenames and FILENAME are two separate fields, since the names differ by a letter and not
    ''' only by case.
    ''' </summary>
    Private filenames As String
    Private FILENAME As String
    Private CP As String
    Private rows As Integer
    Private blj As Integer
    Private blk As Integer
    Private bll As String
    Private blm As String
    Private bln As String
    Dim blo As frmPRINT
    Dim blp As frmPRINT
    Dim 타사업장 As String = ""
    Dim 등록번호명 As String = ""
    Dim 작성일자 As String
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until ReDim or an assignment gives it
    ''' elements.
    ''' </summary>
    Dim MyArray() As Object
    Dim 전체사업자 As Boolean = False

    ''' <summary>
    ''' Windows Forms controls may only be touched from the thread that created them, so work
    ''' running on this thread must marshal any control update back with Invoke.
    ''' </summary>
    Dim th As System.Threading.Thread
    ''' <summary>
    ''' Inside this class the bare name Timer resolves to this Integer field, which is why the
    ''' control above is declared with its fully qualified type name.
    ''' </summary>
    Dim blw As Integer
    ''' <summary>
    ''' Starts as False, like the other Boolean fields below, until code sets it.
    ''' </summary>
    Dim blx As Boolean
    Dim Start As Integer
    Dim BtnStart As Boolean
    Dim BtnPress As Boolean

End Class
