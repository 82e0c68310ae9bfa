#Region " Imports "
Imports OpenNETCF.Desktop.Communication
Imports System.Threading
#End Region

Partial Public Class PDA
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    ''' <summary>
    ''' Order matters here: VB runs the field initializers below right after MyBase.New, then
    ''' InitializeComponent creates the controls, and only then does _전용변수초기화 run, so it can use
    ''' both the controls and the initialized fields.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '초기화 코드는 InitializeComponent() 호출 뒤에 추가하십시오.
        Call _전용변수초기화()
    End Sub

    ''' <summary>
    ''' Makes the device link and sets the key and default of the client settings string that Load
    ''' reads (airx) and closing writes: 29 characters, see aisi.
    ''' </summary>
    Private Sub _전용변수초기화()
        airj = New RAPI
        airv = "PDA설정"
        airw = "0000" & "00" & "000000" & "1" & "0" & "000000" & "0" & Space(6) & "00"
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so components is released only
        ' on that path.
        If disposing Then
            ' The Nothing check stops disposal from throwing if the container was never
            ' assigned.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so base cleanup is never
        ' skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls are Friend WithEvents so that Handles clauses can bind their events and
    ''' other code in the assembly can reach them. Each is Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents bt업데이트 As System.Windows.Forms.Button
    Friend WithEvents bt연결 As System.Windows.Forms.Button
    Friend WithEvents bt기초자료다운로드 As System.Windows.Forms.Button
    Friend WithEvents btPDA전표작성 As System.Windows.Forms.Button
    Friend WithEvents bt셋업파일전송 As System.Windows.Forms.Button
    Friend WithEvents tb상태 As System.Windows.Forms.Label
    Friend WithEvents tbInfo As System.Windows.Forms.TextBox
    Friend WithEvents cb단가등급 As System.Windows.Forms.ComboBox
    Friend WithEvents tb최대읽기 As System.Windows.Forms.TextBox
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox
    Friend WithEvents cb사원 As System.Windows.Forms.ComboBox
    Friend WithEvents ck사원고정 As System.Windows.Forms.CheckBox
    Friend WithEvents ck지점고정 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래내역송신 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents ckCE50 As System.Windows.Forms.CheckBox
    Friend WithEvents cb단가처리법 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ck윈도우모바일 As System.Windows.Forms.CheckBox
    Friend WithEvents gb거래내역송신 As System.Windows.Forms.GroupBox
    Friend WithEvents rd최근입금일이후 As System.Windows.Forms.RadioButton
    Friend WithEvents rd기간지정 As System.Windows.Forms.RadioButton
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gb단가송신법 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt최종매출특별단가변환 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the form's own thread, so its handlers may update
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gb연결 As System.Windows.Forms.GroupBox
    Friend WithEvents gb송수신 As System.Windows.Forms.GroupBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents lb진행안내 As System.Windows.Forms.Label
    Friend WithEvents btPDA프린팅서비스 As System.Windows.Forms.Button
    Friend WithEvents bt임시키전송 As System.Windows.Forms.Button
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents gb품목출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents lb품목전체출력 As System.Windows.Forms.Label
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ck관리코드필요 As System.Windows.Forms.CheckBox
    Friend WithEvents bt복수공급자선택 As System.Windows.Forms.Button
    Friend WithEvents ckF20 As System.Windows.Forms.CheckBox
    Friend WithEvents btPDA정보 As System.Windows.Forms.Button
    Friend WithEvents cbPDA설치폴더 As System.Windows.Forms.ComboBox
    Friend WithEvents ck최종매출반품생략 As System.Windows.Forms.CheckBox
    Friend WithEvents ck입고가제외전송 As System.Windows.Forms.CheckBox
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
#End Region

#Region " 전용 변수 선언 "
    ''' <summary>
    ''' RAPI from OpenNETCF.Desktop.Communication is the desktop-side link to a connected
    ''' device. It starts as Nothing, so code must assign an instance before calling anything on
    ''' it.
    ''' </summary>
    Dim rapi As RAPI
    ''' <summary>
    ''' dbL_PDA, dbL_이동옵션 and dbL_LINK get their values at construction. dbL_사원옵션 has no
    ''' initializer and stays Nothing until it is set.
    ''' </summary>
    Dim dbL_PDA As String = "SL_PDA옵션"
    ''' <summary>
    ''' None of the ten DataTable fields is created here, so each is Nothing until a method
    ''' assigns a table to it.
    ''' </summary>
    Dim arr_Info_PDA_1 As DataTable
    Dim arr_Info_PDA_2 As DataTable
    Dim arr_Info_PDA_3 As DataTable
    Dim arr_Info_PDA_4 As DataTable
    Dim arr_Info_DELETE_1 As DataTable
    Dim arr_Info_DEV_1 As DataTable
    Dim arr_Info_DEV_2 As DataTable
    Dim arr_Info_DEV_3 As DataTable
    Dim arr_Info_PDACUSTOMER_1 As DataTable
    Dim arr_Info_PDACUSTOMER_2 As DataTable
    Dim dbL_이동옵션 As String = "SL_이동옵션"
    Dim dbL_LINK As String = "제품출력"
    Dim dbL_사원옵션 As String ' <= 타점별 해당 사원이 읽는 옵션 관리
    ''' <summary>
    ''' tmpW_UP starts as an empty string rather than Nothing, so string members can be called
    ''' on it at once.
    ''' </summary>
    Dim tmpW_UP As String = ""
    ''' <summary>
    ''' The thread is only declared here. Any work run on it must marshal control updates back
    ''' to the form's thread, as Windows Forms requires.
    ''' </summary>
    Dim t_PDA목차 As Thread
    Dim tmp As Integer
    Dim aFileName As String = "SL_AutoUPLOAD.sql"
    ''' <summary>
    ''' tmpPDACHECK and tmpPDA start False and tmpPDACOUNT starts at 0. tmpPDALIST has no
    ''' bounds, so it is Nothing until an array is assigned or ReDim sizes it.
    ''' </summary>
    Dim tmpPDACHECK As Boolean
    Dim tmpPDACOUNT As Integer
    Dim tmpPDALIST() As String
    ''' <summary>
    ''' pdadir has no initializer, so it is Nothing rather than an empty string until it is set.
    ''' </summary>
    Dim pdadir As String
    Dim tmpPDA As Boolean
#End Region

End Class
