Option Explicit On

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    #Region "멤버변수설정"
    ''' <summary>
    ''' Public, so code that holds this form can set or read it before or after the window is shown.
    ''' Like every String field here, it starts as Nothing until something assigns it.
    ''' </summary>
    Public WORK As String
    Public is메인메뉴 As Boolean
    Public is포스 As Boolean
    Public is매출계산서발행유무체크 As Boolean

    ''' <summary>
    ''' A two-dimensional Object array declared without bounds, so it stays Nothing until it is
    ''' allocated or assigned. Code must check for Nothing before reading its GetLength values or
    ''' indexing it.
    ''' </summary>
    Public retArr(,) As Object
    Public dt_pub As DataTable
    '조회시 사용할 쿼리
    Public sql검색 As String
    '최초로드될때는 검색숨김
    Public isLoad As Boolean
    Public p추가취소 As Boolean
    ''' <summary>
    ''' A class-level Dim is Private, so unlike the Public flags above, only this form's own code
    ''' can change it.
    ''' </summary>
    Dim is마지막조회 As Boolean

    ''' <summary>
    ''' Int32 fields begin at 0 when the form is created, so a caller that reads them before
    ''' anything is assigned gets zero, not an error.
    ''' </summary>
    Public Now항목코드 As Int32
    Public Now신규항목코드 As Int32
    Public Now항목명 As String
    Private Now열 As Int32
    Private Now행 As Int32
    Private Row번호 As Int32
    Private s화면설정 As String = ""
    Private atfo As String = ""
    Private atfp As String = ""
    Private s글꼴설정 As String
    Private is데이터수정 As Boolean
    Dim atfs As Int32
    Dim i초기검색항목 As Int32
    Dim UserID As String
    Dim s컬럼폭설정 As String
    Dim atfw As String
    ''' <summary>
    ''' Declared without bounds, so arrPhone is Nothing until assigned, and reading its Length
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Dim atfx() As String
    Dim hasHorizontal As Boolean
    Dim dt바로가기 As DataTable
    Dim is사원정렬순서 As Boolean

    Public s최근거래처수정시각 As String
    Public s최근사원수정시각 As String
    Public s최근명함수정시각 As String

    Public posCODE As Integer
    Public posNAME As Integer
    Public posCODE2 As Integer

    ''' <summary>
    ''' arCount is a separate Integer, so the language does not keep it equal to arColpos.Length. If
    ''' the two are used together, they must be updated together.
    ''' </summary>
    Private arColpos() As Integer
    Dim arCount As Integer

    ''' <summary>
    ''' ac컬러 is Public and ac배경컬러 is Private, so outside code can replace the first array but not
    ''' the second. Both are Nothing until assigned.
    ''' </summary>
    Public ac컬러() As System.Drawing.Color
    Private ac배경컬러() As System.Drawing.Color
    Dim ac컬러명() As String

    Public f As fp유틸
    Dim col상품번호열 As Integer
    Dim i행높이 As Integer

    Dim 추가탭번호 As String
    Dim 추가탭표시항목 As String
    Dim 추가탭필드 As String
    Dim 추가탭추가명령 As String

    ''' <summary>
    ''' lngWidth is a 64-bit Long while the other sizes here are Integer. With Option Strict left
    ''' off, assigning it to an Integer property narrows implicitly and throws OverflowException
    ''' above Int32.MaxValue.
    ''' </summary>
    Dim lngWidth As Long
    ''' <summary>
    ''' DateTime is a value type, so last조회시각 starts at DateTime.MinValue, not Nothing. Subtracting
    ''' it from the current time before its first assignment gives a span of roughly two thousand
    ''' years.
    ''' </summary>
    Dim last조회시각 As DateTime
    Dim arr중간 As ArrayList
    Dim s초기검색어 As String
    Dim GI_MAIN_DT As DataTable
    Dim arr이체은행 As Object
    Dim retStr As String

    Dim Dept As String
    Dim ActHeight As Integer
    ''' <summary>
    ''' pageSize is a Double, so dividing a row count by it keeps the fraction: 45 / 20 gives 2.25.
    ''' Any whole page number taken from such a quotient needs explicit rounding.
    ''' </summary>
    Dim pageSize As Double
    Dim 온라인데이터베이스 As String
    Dim CurRow As Integer

    Public is공란표시 As Boolean
    Dim is사원조회주소 As Boolean
    Dim i행수 As Integer
    Dim sw통관번호 As Boolean

    Dim old사원월마감 As String
    Dim s사업구분참조필드 As String
    Dim s변경전참조사원코드 As String
    Dim s변경후참조사원코드 As String
    Dim athe As String
#End Region '멤버변수설정

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The standard pattern: Dispose() passes True and the finalizer passes False. Managed
    ''' components are released only on the True path, because during finalization they may already
    ''' have been collected.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' This guard prevents a NullReferenceException when components was never assigned.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This call sits outside the If, so the base Form releases its window handle and child
        ' controls on both the disposing and the finalizer paths.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, the Handles clauses in the partial class bind to these fields. Assigning a
    ''' new control to a field moves its handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents bt항목조회 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt항목추가 As System.Windows.Forms.Button
    Friend WithEvents bt항목수정 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button

    Friend WithEvents gb검색 As System.Windows.Forms.GroupBox
    Friend WithEvents cb검색 As System.Windows.Forms.ComboBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These are the older ContextMenu and MenuItem classes rather than ContextMenuStrip. Each item
    ''' raises its own Click event, handled through its WithEvents field.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm양식변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm확인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm딜러용지승인 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch the grid and
    ''' the search box without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ctm중간문자검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm공란보기 As System.Windows.Forms.MenuItem
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' SheetView is the Spread type that holds a sheet's rows, columns and cell data. The control
    ''' itself is declared separately, as FpItem.
    ''' </summary>
    Friend WithEvents lstitem As FarPoint.Win.Spread.SheetView
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처처리환경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm휴대폰문자보내기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt검색법도움말 As System.Windows.Forms.Button
    Friend WithEvents ctm연간거래현황 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외복구 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ctm거래명세표입력 As System.Windows.Forms.MenuItem
    Friend WithEvents bt아래로 As System.Windows.Forms.Button
    Friend WithEvents bt위로 As System.Windows.Forms.Button
    Friend WithEvents bt최근거래 As System.Windows.Forms.Button
    Friend WithEvents ctm멀티커넥션 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사본만들기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents bt과거검색이력 As System.Windows.Forms.Button
    ''' <summary>
    ''' This menu has exactly ten fixed items, so without adding items at run time it can list at
    ''' most ten entries.
    ''' </summary>
    Friend WithEvents ct최근검색처 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm최근검색1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색6 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색8 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색9 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근검색10 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처코드합병 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm딜러라인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm딜러특수업종승인 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabControl As System.Windows.Forms.TabControl
    Friend WithEvents tab전체 As System.Windows.Forms.TabPage
    Friend WithEvents tab일반 As System.Windows.Forms.TabPage
    Friend WithEvents tab통장 As System.Windows.Forms.TabPage
    Friend WithEvents tab카드 As System.Windows.Forms.TabPage
    Friend WithEvents tab계정 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents pnPaging As System.Windows.Forms.Panel
    ''' <summary>
    ''' The page number box and lbTotalPage are both TextBoxes, despite the lb prefix. Their values
    ''' are strings, and converting non-numeric typed text to an Integer throws
    ''' InvalidCastException.
    ''' </summary>
    Friend WithEvents tbCurrentPageNum As System.Windows.Forms.TextBox
    Friend WithEvents lbTotalPage As System.Windows.Forms.TextBox
    Friend WithEvents ctm페이징옵션 As System.Windows.Forms.MenuItem
    Friend WithEvents KCID전화걸기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm서명조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제외상호보기 As System.Windows.Forms.MenuItem
#End Region

End Class
