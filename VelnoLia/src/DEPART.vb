Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient
Imports System.Threading   'Thread사용
Imports System.Data.OleDb
Imports System.Web.HttpServerUtility


Partial Class DEPART
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    ''' <summary>
    ''' The constructor must call MyBase.New before InitializeComponent so the base form exists
    ''' before any controls are created and attached to it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is True, which means an explicit Dispose
        ' call rather than finalization, and the Nothing check covers a form whose designer added
        ' no container components.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths, so its own handles are released even when
        ' disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause on them follows whatever control is
    ''' assigned, and assigning a new control rebinds those handlers to it.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt일괄취소 As System.Windows.Forms.Button
    Friend WithEvents bt일괄선택 As System.Windows.Forms.Button
    Friend WithEvents rd본지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents lst지점 As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rd지점재고현황 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지점판매현황 As System.Windows.Forms.RadioButton
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck이름없는 As System.Windows.Forms.CheckBox
    Friend WithEvents ck판매재고있는품목만 As System.Windows.Forms.CheckBox
    Friend WithEvents ck판매재고있는지점만 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck자유품목제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ck반제품 As System.Windows.Forms.CheckBox
    Friend WithEvents ck재공품 As System.Windows.Forms.CheckBox
    Friend WithEvents ck부재료 As System.Windows.Forms.CheckBox
    Friend WithEvents ck원재료 As System.Windows.Forms.CheckBox
    Friend WithEvents ck제품 As System.Windows.Forms.CheckBox
    Friend WithEvents ck상품 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update PBar1 and
    ''' lbPer directly, unlike code running on the SQL출력 thread.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar

#End Region

    ''' <summary>
    ''' WORK is Public and starts at 1, so code outside the form can read or change it before or
    ''' after the form is shown.
    ''' </summary>
    Public WORK As Integer = 1
    ''' <summary>
    ''' 출력중 starts False for every new form instance.
    ''' </summary>
    Dim 출력중 As Boolean = False
    ''' <summary>
    ''' SQL출력 is only declared here and stays Nothing until a Thread is assigned; code on that
    ''' thread must marshal through Invoke to touch any control.
    ''' </summary>
    Dim SQL출력 As Thread 'Thread 선언
    Dim 본지점번호 As Integer

    ''' <summary>
    ''' PROCESS starts False and COLEND starts at 0, the Integer default, until assigned.
    ''' </summary>
    Dim PROCESS As Boolean
    Dim COLEND As Integer

    ''' <summary>
    ''' These tables and the DataViews below stay Nothing until filled, so reading them first raises
    ''' NullReferenceException.
    ''' </summary>
    Dim dt_본지점 As DataTable
    Dim dt_지점 As DataTable
    Dim dt_품목 As DataTable

    Dim BUF_본사ID As Integer = 1
    ''' <summary>
    ''' This array has no bounds and stays Nothing until it is created with ReDim or assigned.
    ''' </summary>
    Dim BUF_지점ID() As Integer

    Dim 출력지점ID As String
    Dim 출력지점명 As String
    Dim 출력지점수 As Integer
    Dim IO본지점번호 As Integer
    Dim 시작년 As String
    Dim 끝년 As String
    Dim PRT지점 As frmPRINT
    ''' <summary>
    ''' As New creates one C지점고정 instance when the form is constructed, so it exists before any
    ''' event handler runs.
    ''' </summary>
    Dim 지점고정 As New C지점고정 '10PB
    Dim DV_본사 As DataView
    Dim DV_지점 As DataView
    Dim DV_품목 As DataView
    Dim SS양품목 As String = "" '09PB
    Dim 양식최대행수 As Integer '10PB
    ''' <summary>
    ''' 본지점소계출력 starts True until something sets it otherwise.
    ''' </summary>
    Dim 본지점소계출력 As Boolean = True '10PB

    ''' <summary>
    ''' These two codes are ordinary fields rather than constants, so they are set per instance and
    ''' can be reassigned at run time.
    ''' </summary>
    Dim CODE_곡물대 As String = "C50"
    Dim CODE_유류대 As String = "C100"
    ''' <summary>
    ''' 출력조건 and 출력제목 have no initializer and stay Nothing until assigned.
    ''' </summary>
    Dim 출력조건 As String
    Dim 출력제목 As String

End Class
