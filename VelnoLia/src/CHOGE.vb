Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class CHOGE
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls and form-level state of a report form, and builds the controls in the
    ''' constructor through InitializeComponent before the form is used.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ck건별합산 As System.Windows.Forms.CheckBox
    Friend WithEvents bt현금시작금액 As System.Windows.Forms.Button
    Friend WithEvents bt이월액수정 As System.Windows.Forms.Button
    Friend WithEvents rd현금품목 As System.Windows.Forms.RadioButton
    Friend WithEvents rd현금 As System.Windows.Forms.RadioButton
    Friend WithEvents rd원장 As System.Windows.Forms.RadioButton
    Friend WithEvents rd총계정 As System.Windows.Forms.RadioButton
    Friend WithEvents bt반복 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb계정코드 As System.Windows.Forms.TextBox
    Friend WithEvents tb계정번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb계정과목명 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents rd자금출납부 As System.Windows.Forms.RadioButton

    '명령 수행자 '1:출력 계정과목 선택 '2:출력데이터 조작 '3:출력 기간선택 '4:
    Public is일계표용 As Boolean '//현금출납부 윈도우가 일계표에서 띄워졌는지
    ''' <summary>
    ''' Starts as Nothing because no ArrayList is created here, so it holds nothing until some code
    ''' assigns it.
    ''' </summary>
    Public al일계표용리턴 As ArrayList '//일계표에서 띄워졌을시 리턴값
    Public MDAY1 As String
    Public MDAY2 As String
    ''' <summary>
    ''' The year fields start at 0 and the day strings start as Nothing until they are set.
    ''' </summary>
    Public MYEAR1 As Integer
    Public MYEAR2 As Integer
    '인쇄미리보기 클래스
    Public o As frmPRINT
#Region "전역변수"
    '데이타연결
    Dim con As New OleDbConnection(config.ConnStr)
    ''' <summary>
    ''' The connection above is created at field initialization, which runs before the constructor
    ''' body, while the command and reader stay Nothing until a query assigns them.
    ''' </summary>
    Dim cmd As OleDbCommand
    Dim rd As OleDbDataReader
    Dim S As String '쿼리문

    Dim CheckAccount As String '체크한 계정명
    Dim CheckJan As Decimal '체크한 잔액

    '계정명을 담은 배열
    Dim account_count() As Integer = New Integer() {}
    ''' <summary>
    ''' Both arrays start with zero length rather than Nothing, so their Length can be read as 0
    ''' before anything is added.
    ''' </summary>
    Dim account_name() As String = New String() {}

    '차변 / 대변 / 잔액
    Dim 차변 As Decimal
    Dim 대변 As Decimal

    ''건별합산
    Dim check건별 As String
    Dim checkJan건별 As String

    '제목담을 배열
    Dim aColumnHeader As ArrayList
    Dim m_TotalCountInPage As Integer   '종합
    Dim l_TotalCountInPage As Integer   '거래처 종합
    Dim s_TotalCountInPage As Integer   '은행 종합
    Dim m_CountOfLine As Integer        'line count
    Dim m_CountOfPage As Integer        'page count
    Dim m_TotalPageCount As Integer     '전체페이지 
    Dim PrintYN As String               '0: 인쇄시작할건지 1:취소 2: 인쇄시작
    Dim ORDER As String                 ' ORDER = ASC, DESC
    Dim 출력제목 As String
    '합산값
    Dim tot차변 As Decimal
    Dim tot대변 As Decimal
    Dim tot잔액 As Decimal
    Dim 이월 As Decimal
    Dim 전기이월 As Decimal
    Dim 누계 As Decimal

#End Region

    ''' <summary>
    ''' Field initializers, including the connection, run before InitializeComponent, so the control
    ''' fields are Nothing until that call creates them.
    ''' </summary>
    Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.


    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is freed only on an explicit dispose, while the base form is
        ' disposed in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
