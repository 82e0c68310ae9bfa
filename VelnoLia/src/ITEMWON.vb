Partial Public Class ITEMWON
    Inherits System.Windows.Forms.Form

    '------------------------------
    'public 변수
    '------------------------------
    Public n본지점지정 As Integer  '전화 송중 본지점 지정되서 송출 되는것
    ''' <summary>
    ''' Being a public Boolean field, it reads False whenever no caller assigns it.
    ''' </summary>
    Public is모달폼 As Boolean      '폼으로 뛸지 aaaa.show모드로 뛸지 aaaa.showdialog 모드인지 값지정

    ''' <summary>
    ''' An ArrayList holds every entry as Object, so codes read back from it need a conversion. The
    ''' field stays Nothing until a list is assigned, so it must be created before anything is added
    ''' to it.
    ''' </summary>
    Public al품목코드기억 As ArrayList    '로컬에서 로드되는 코드기억

    '------------------------------
    'thread 변수
    '------------------------------
    Private threadArgs As Object() '인자값 배열
    ''' <summary>
    ''' Plain Boolean field, separate from isRunning and manualStop.
    ''' </summary>
    Private threadRunning As Boolean    '쓰레드 상태
    ''' <summary>
    ''' Windows Forms controls may only be changed from the thread that created them, so code
    ''' running on this thread has to reach the form's controls through Invoke or BeginInvoke.
    ''' </summary>
    Private workerThread As System.Threading.Thread   '쓰레드 알체가

    '------------------------------
    '폼 변수
    '------------------------------
    Private startTick As Integer   '실행된 시작 시간
    Private manualStop As Boolean            '수동종료시

    Private currentIndex As Integer
    ''' <summary>
    ''' Both names share one declaration and both start as Nothing.
    ''' </summary>
    Private dateFormat1, dateFormat2 As String   '날자형식
    Private isRunning As Boolean '실행중인가
    Private printLogFile1, printLogFile2 As String '인쇄로그 파일명
    Private graphTableInput As Boolean '그래프 대상 입력 테이블

    ''' <summary>
    ''' Declared without bounds, so it is Nothing until ReDim sizes it. selectedCount is kept as a
    ''' separate Integer beside it.
    ''' </summary>
    Private selectedRows() As Integer   '선택된 행번호
    Private selectedCount As Integer

    Private printDate1 As String   '출력기준일 1
    Private printDate2 As String   '출력기준일 2
    Private printItemName As String   '출력기준품목명
    Private printItemSpec As String   '출력기준규격
    Private printQueryInfo As String   '출력기준좌회정보

    Private date1 As String   '날짜 1
    Private date2 As String   '날짜 2
    Private dayCount As Integer

    Private salesCustomerName As String       '매출 거래처명
    Private purchaseVendorName As String       '매입 거래처명

    Private salesSaveCondition As Integer      '매출거레저장조건
    Private totalCount As Integer       '쌓인 총계개수
    Private invalidCodeRemoved As Integer      '무효코드제거
    Private counter1 As Integer
    Private counter2 As Integer

    Private amount1 As Decimal
    Private amount2 As Decimal
    Private amount3 As Decimal
    Private amount4 As Decimal
    Private amount5 As Decimal
    Private isModified As Boolean  '수정여부

    '품목관련
    Private itemText1 As String
    Private itemText2 As String

    ''' <summary>
    ''' These twenty String arrays have no bounds, so each stays Nothing until a ReDim. Indexing one
    ''' before that throws NullReferenceException.
    ''' </summary>
    Private colText01() As String
    Private colText02() As String
    Private colText03() As String
    Private colText04() As String
    Private colText05() As String
    Private colText06() As String
    Private colText07() As String
    Private colText08() As String
    Private colText09() As String
    Private colText10() As String
    Private colText11() As String
    Private colText12() As String
    Private colText13() As String
    Private colText14() As String
    Private colText15() As String
    Private colText16() As String
    Private colText17() As String
    Private colText18() As String
    Private colText19() As String
    Private colText20() As String

    ''' <summary>
    ''' After ReDim, every element of these Integer arrays starts at 0.
    ''' </summary>
    Private colInt1() As Integer
    Private colInt2() As Integer
    Private colInt3() As Integer
    Private colInt4() As Integer
    Private colInt5() As Integer

    ''' <summary>
    ''' Decimal keeps base-ten amounts exact, so sums of money avoid the rounding drift of Double.
    ''' Each array is Nothing until ReDim sizes it.
    ''' </summary>
    Private colDec1() As Decimal
    Private colDec2() As Decimal
    Private colDec3() As Decimal
    Private colDec4() As Decimal
    Private colDec5() As Decimal

    Private itemCount As Integer  '개수
    Private index1 As Integer
    Private index2 As Integer
    Private index3 As Integer
    Private code As Integer  '코드
    Private codeIndex As Integer

    Private text1 As String
    Private text2 As String
    Private text3 As String
    Private text4 As String

    Private rowNumbers() As Integer
    Private flag1 As Boolean
    Private flag2 As Boolean

    ''' <summary>
    ''' The subQty and subAmount fields are a separate set from the totalQty and totalAmount fields
    ''' below, and all of them start at 0.
    ''' </summary>
    Private subQty1 As Decimal '개수
    Private subQty2 As Decimal
    Private subQty3 As Decimal
    Private subAmount1 As Decimal  '금액
    Private subAmount2 As Decimal

    ''' <summary>
    ''' Unbounded like the column arrays, so it must be sized before it is written.
    ''' </summary>
    Private unitPrices() As Decimal    '단가

    Private totalQty1 As Decimal '개수
    Private totalQty2 As Decimal
    Private totalQty3 As Decimal
    Private totalAmount1 As Decimal '금액
    Private totalAmount2 As Decimal

    Private itemTable As DataTable
    ''' <summary>
    ''' A DataView presents a filtered or sorted view over a DataTable's rows without copying them.
    ''' </summary>
    Private itemView As DataView
    Private queryText1 As String
    Private queryText2 As String
    Private queryText3 As String
    ''' <summary>
    ''' Typed as the base Array class, so its elements are read through GetValue or late binding
    ''' rather than by a fixed element type.
    ''' </summary>
    Private valueArray As Array

    Private printForm As frmPRINT     '출력모음 폼
    Private returnValue1 As String   '폼에서 넘겨오는 값 받음
    Private returnValue2 As String   '폼에서 넘겨오는 값 받음
    Private returnValue3 As String   '폼에서 넘겨오는 값 받음

#Region " Windows Form 디자이너에서 생성한 코드 "

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer, and
        ' components is Nothing until a container is created, so the check avoids a
        ' NullReferenceException.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base Form releases its handle and child controls, and it runs
        ' after components so their cleanup comes first.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses and moves them to any new control
    ''' assigned to the field.
    ''' </summary>
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt복수품목선택 As System.Windows.Forms.Button
    Friend WithEvents ck금액표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck단가 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is chosen.
    ''' </summary>
    Friend WithEvents cb출력양식 As System.Windows.Forms.ComboBox
    Friend WithEvents lv복수품목 As System.Windows.Forms.ListView
    Friend WithEvents gb품목입력 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Value outside MinDate and MaxDate throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gb지점처리 As System.Windows.Forms.GroupBox
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox
    Friend WithEvents ck거래내역없어도인쇄 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly, unlike code on workerThread.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbPer As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside Minimum to Maximum throws ArgumentOutOfRangeException, so any computed
    ''' progress must be clamped to that range.
    ''' </summary>
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb양식선택 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck현장인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents ck계정색상표시 As System.Windows.Forms.CheckBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button

#End Region

End Class
