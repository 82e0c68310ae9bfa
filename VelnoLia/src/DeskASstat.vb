Imports System.Data.OleDb
Imports System.Threading

Partial Public Class DeskASstat
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each FpSpread control on the form is paired with a SheetView field below it, and WithEvents
    ''' lets handler methods attach to their events through Handles clauses.
    ''' </summary>
    Friend WithEvents Fp직원별 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp직원별S As FarPoint.Win.Spread.SheetView
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents tm_30sec As System.Windows.Forms.Timer
    Friend WithEvents Fp통계 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp통계S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt세부내역 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt새로고침서비스 As System.Windows.Forms.Button
    Friend WithEvents lb평균처리시간라벨 As System.Windows.Forms.Label
    Friend WithEvents lb평균처리시간 As System.Windows.Forms.Label
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents lbeTax싱크서버값 As System.Windows.Forms.Label
    Friend WithEvents lbeTax원본서버 As System.Windows.Forms.Label
    Friend WithEvents lbeTax원본서버값 As System.Windows.Forms.Label
    Friend WithEvents bt싱크오류체크 As System.Windows.Forms.Button
    Friend WithEvents lbeTax싱크서버 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bteTAX상태 As System.Windows.Forms.Button
    Friend WithEvents bt전담직원 As System.Windows.Forms.Button
    Friend WithEvents tm갱신요청 As System.Windows.Forms.Timer
    Friend WithEvents tm통화시간기록됨 As System.Windows.Forms.Timer
    Friend WithEvents ck자동갱신 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' This field is Public, so code outside the class can read or set it, and it is a Date value,
    ''' unlike the string-typed dates further down.
    ''' </summary>
    Public pDate As Date

    Dim pack As String   '선택된 패키지
    Dim ACtype As String    '선택된 상태
    Dim cnt As String       '선택된 건수
    Dim sql As String       '쿼리
    Dim dateArr() As Date               '오늘, 어제, 이번주, 지난주, 이번달, 지난달을 배열로 입력 받는다.
    Dim 오늘 As Date
    Dim 어제 As Date
    Dim 이주 As Date            '이번주 시작(월요일)
    Dim 지난주시작 As Date
    Dim 지난주마지막 As Date
    Dim 이번달 As Date
    Dim 지난달 As Date
    Dim 지난달마지막 As Date


    ''' <summary>
    ''' These dates are kept as String rather than Date, and nothing in these declarations ties them
    ''' to the Date fields above.
    ''' </summary>
    Dim 전날 As String
    Dim 시작날 As String
    Dim 끝날 As String
    Dim 그주월요일 As String
    Dim 전주월요일 As String
    Dim 전월1일 As String
    ''' <summary>
    ''' The counts are Integer while the rate and amount fields below are Decimal, so arithmetic
    ''' that mixes them widens to Decimal.
    ''' </summary>
    Dim total1 As Integer
    Dim total7 As Integer
    Dim totald As Integer
    Dim total30 As Integer
    Dim total60 As Integer
    Dim total90 As Integer
    Dim total120 As Integer
    Dim totalt1 As Decimal      '전담건 소진율
    Dim totalt2 As Decimal      '부담건 소진율
    Dim totalt3 As Decimal      '건강 소진율
    Dim total환불 As Decimal
    Dim total처리진행중 As Decimal

    ''' <summary>
    ''' Integer fields start at zero, so a count that has not been loaded yet reads as 0 rather than
    ''' failing.
    ''' </summary>
    Dim NAVER첨부_제공건 As Integer
    Dim 실시간환불완료건 As Integer
    Dim 금일처리진행중 As Integer
    Dim 건강보험재발송 As Integer


    '여기서 부터 ----ATX변동현황 '24-04-03' 

    Dim conn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Despite the ds prefix, ds1 and ds2 are DataTable objects, not DataSets.
    ''' </summary>
    Dim da As System.Data.OleDb.OleDbDataAdapter
    Dim ds1 As DataTable
    Dim ds2 As DataTable
    ''' <summary>
    ''' These Boolean fields are False until something assigns them.
    ''' </summary>
    Dim flag1 As Boolean
    Dim flag2 As Boolean
    Dim flag3 As Boolean

    Dim fp1 As fp유틸
    Dim fp2 As fp유틸
    Dim fp3 As fp유틸

    Dim 조회중 As String

    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until ReDim or an assignment sizes
    ''' it.
    ''' </summary>
    Dim 저장전_변경_내용데이터(,) As Object
    Dim 저장전_변경_내용 As Integer

    Dim 조회_날짜1 As String
    Dim 조회_날짜2 As String
    Dim lastsearch As String

    Dim NAVER첨부_미제공_잔여건 As Integer
    Dim 환불누적건 As Integer

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, and when disposing is
        ' False the components container is left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the base Form cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub
End Class
