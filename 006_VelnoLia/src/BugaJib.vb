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
    Dim objView2 As DataView

    Dim date1 As String
    Dim date2 As String
    Dim tablename As String
    Dim Field As String
    Dim year1 As Integer
    Dim year2 As Integer
    Dim Corporation As String
    Dim siup_jang As String

    ''' <summary>
    ''' Decimal keeps money sums exact, avoiding binary floating-point rounding. These are fields,
    ''' so their values carry over between runs on the same form instance unless they are reset to
    ''' zero first.
    ''' </summary>
    Dim cnt As Decimal
    Dim siup1 As Decimal
    Dim f1 As Decimal
    Dim f2 As Decimal
    Dim f3 As Decimal
    Dim f4 As Decimal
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
    Private list1 As ArrayList
    Private list2 As ArrayList
    Private list3 As ArrayList
    Private list4 As ArrayList
    Private list5 As ArrayList
    Private list6 As ArrayList
    Private list7 As ArrayList
    Private list8 As ArrayList
    Private list9 As ArrayList
    Private list10 As ArrayList
    Private list11 As ArrayList
    Private list12 As ArrayList
    Private list13 As ArrayList
    Private list14 As ArrayList
    Private list15 As ArrayList
    Private list16 As ArrayList
    Private list17 As ArrayList
    Private list18 As ArrayList
    Private list19 As ArrayList
    Private list20 As ArrayList
    Private list21 As ArrayList
    Private list22 As ArrayList
    Private list23 As ArrayList
    Private list24 As ArrayList
    Private list25 As ArrayList
    Private list26 As ArrayList
    Private list27 As ArrayList
    Private list28 As ArrayList
    Private list29 As ArrayList
    Private list30 As ArrayList
    Private list31 As ArrayList
    Private list32 As ArrayList
    Private list33 As ArrayList
    Private list34 As ArrayList
    Private list35 As ArrayList
    Private list36 As ArrayList
    Private list37 As ArrayList
    Private list38 As ArrayList
    Private list39 As ArrayList
    Private list40 As ArrayList
    Private list41 As ArrayList
    Private list42 As ArrayList
    Private list43 As ArrayList
    Private list44 As ArrayList
    Private list45 As ArrayList
    Private list46 As ArrayList
    Private list47 As ArrayList
    Private list48 As ArrayList
    Private list49 As ArrayList
    Private list50 As ArrayList
    Private list51 As ArrayList
    Private list52 As ArrayList
    Private list53 As ArrayList
    Private list54 As ArrayList
    Private list55 As ArrayList
    Private list56 As ArrayList
    Private list57 As ArrayList
    Private list58 As ArrayList
    Private list59 As ArrayList
    Private list60 As ArrayList
    Private list61 As ArrayList
    Private list62 As ArrayList
    Private list63 As ArrayList
    Private list64 As ArrayList
    Private list65 As ArrayList
    Private list66 As ArrayList
    Private list67 As ArrayList

    ''' <summary>
    ''' filenames and FILENAME are two separate fields, since the names differ by a letter and not
    ''' only by case.
    ''' </summary>
    Private filenames As String
    Private FILENAME As String
    Private CP As String
    Private rows As Integer
    Private row1 As Integer
    Private row2 As Integer
    Private 이장명 As String
    Private 사용인감 As String
    Private 생년월일 As String
    Dim Frm_Print As frmPRINT
    Dim Frm_Print1 As frmPRINT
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
    Dim Timer As Integer
    ''' <summary>
    ''' Starts as False, like the other Boolean fields below, until code sets it.
    ''' </summary>
    Dim StopFlag As Boolean
    Dim Start As Integer
    Dim BtnStart As Boolean
    Dim BtnPress As Boolean

End Class
