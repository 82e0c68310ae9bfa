Option Explicit On

Imports System
Imports System.Threading
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Collections
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports BarcodeLib
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VelnoLia.CLS_DB
Imports System.Management
Imports System.Web
Imports System.Web.Services
Imports ADOX
Imports JRO
Imports System.Math
Imports System.Net.Json
Imports System.Web.Services.Protocols


Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form
#Region "멤버변수 선언부"
    ''' <summary>
    ''' Fields declared with Dim at class level are Private to the form and start at their type
    ''' defaults until assigned: Integer 0, Boolean False, and String and object references Nothing.
    ''' Code that reads the string fields before anything sets them must therefore allow for
    ''' Nothing.
    ''' </summary>
    Dim m_selidx1 As Integer
    Dim m_selObjStr As String
    Dim m_DayGubun As String
    Dim m_OldDate As Boolean
    Dim m_SearchFilter As Boolean   '검색 필터

    ''' <summary>
    ''' The TimeSpan field starts as zero; subtracting one DateTime from another in Visual Basic
    ''' yields a TimeSpan, which is the type this field holds.
    ''' </summary>
    Dim m_select时间 As DateTime
    Dim m_now时间 As DateTime
    Dim m_분차 As TimeSpan


    Dim str상태 As String
    Dim str담당 As String
    Dim str검색어 As String

    Dim m_첨부파일1 As String
    Dim m_첨부파일2 As String
    Dim m_문자1 As String
    Dim m_문자2 As String

    Dim bln기호 As Boolean
    Dim bln출력준비 As Boolean
    Dim bln주문입력 As Boolean
    Dim bln용지주문입력 As Boolean
    Dim m_플래그1 As Boolean

    Dim int기호 As Integer
    Dim m_플래그2 As Boolean
    Dim m_플래그3 As Boolean
    Dim int출력준비 As Integer

    ''' <summary>
    ''' Each DataTable field stays Nothing until a table is assigned, so reading its Rows or Columns
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Dim dtS상태 As DataTable
    Dim dtS담당 As DataTable
    Dim dtP검색 As DataTable  '환경변수 로딩
    Dim dtS완료사유 As DataTable
    Dim m_dt기타 As DataTable

    Dim m_선택값 As String
    ''' <summary>
    ''' Declared with empty parentheses, this array is Nothing and has no Length until ReDim or an
    ''' assignment gives it elements. Check it with Is Nothing before indexing it or reading Length.
    ''' </summary>
    Dim m_항목배열() As String
    Dim m_선택키 As String
    Dim m_글꼴 As System.Drawing.Font
    Dim m_정수1 As Integer
    Dim m_정수2 As Integer
    Dim m_정수3 As Integer
    Dim m_문자3 As String
    Dim m_문자4 As String
    Dim m_문자5 As String
    Dim m_문자6 As String
    Dim m_문자7 As String
    Dim m_문자8 As String
    Dim m_문자9 As String
    Dim m_문자10 As String
    Dim m_문자11 As String
    Dim m_문자12 As String
    Dim m_문자13 As String
    Dim m_문자14 As String
    Dim m_문자15 As String
    Dim m_문자16 As String
    Dim m_문자17 As String
    Dim m_문자18 As String
    Dim m_문자19 As String
    Dim m_문자20 As String
    Dim m_문자21 As String
    Dim m_문자배열() As String
    Dim m_플래그4 As Boolean
    Dim m_문자22 As String
    Dim m_주문메신저 As COrderMsn
    ''' <summary>
    ''' The generic lists are declared without New. Each one must be created before Add or Count is
    ''' used on it, or the call fails on Nothing.
    ''' </summary>
    Dim m_문자목록 As System.Collections.Generic.List(Of String)
    Dim m_행목록1 As System.Collections.Generic.List(Of Integer)
    Dim m_행목록2 As System.Collections.Generic.List(Of Integer)
    Dim m_행목록3 As System.Collections.Generic.List(Of Integer)
    Dim m_행목록4 As System.Collections.Generic.List(Of Integer)
    ''' <summary>
    ''' Decimal keeps amounts in base ten, so a sum such as 0.1 + 0.2 comes out as exactly 0.3. A
    ''' Double would carry binary rounding error into that result.
    ''' </summary>
    Dim m_금액1 As Decimal
    Dim m_금액2 As Decimal
    Dim m_문자23 As String
    Dim m_문자24 As String
    Dim m_문자25 As String
    ''' <summary>
    ''' A Microsoft.VisualBasic.Collection indexes from 1, unlike the zero-based generic lists
    ''' above, so Item(0) throws. It can also hold items under string keys, and adding a duplicate
    ''' key raises an error.
    ''' </summary>
    Dim m_컬렉션 As Microsoft.VisualBasic.Collection
    Dim m_문자26 As String
    Dim m_fp유틸1 As fp유틸
    Dim m_fp유틸2 As fp유틸


#End Region

#Region "API선언부"


#End Region
    ''' <summary>
    ''' This field sits outside the member region but behaves like the others: it is private and
    ''' starts at 0.
    ''' </summary>
    Dim m_select평가 As Integer
#Region " Windows 폼 디자이너에서 생성한 코드 "

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, which means Dispose was
        ' called from code. On the finalizer path other managed objects may already have been
        ' collected, so they are left alone.
        If disposing Then
            ' The Nothing check avoids a NullReferenceException when the component container was
            ' never created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths and comes last. This way the container's components are
        ' released before the form frees its own controls and window handle.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows 폼 디자이너에 필요합니다.
    '수정하려면 Windows 폼 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.

    Friend WithEvents bt저장보내기 As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents lets methods attach through Handles clauses. Assigning a different object to one
    ''' of these fields moves those handlers to the new object, and setting the field to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents gb입력 As System.Windows.Forms.GroupBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt추가답하기 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes. Each item raises Click
    ''' when chosen, and the menu raises Popup just before it is shown, so handlers can enable or
    ''' hide items at that point.
    ''' </summary>
    Friend WithEvents ctFAQ As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm상호검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents bt서비스등록 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents i평가아이콘 As System.Windows.Forms.ImageList
    Friend WithEvents ctm용지주문서인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents tb질문업체정보 As System.Windows.Forms.TextBox
    Friend WithEvents tb질문업체 As System.Windows.Forms.TextBox
    Friend WithEvents imgUP As System.Windows.Forms.Button
    Friend WithEvents imgDN As System.Windows.Forms.Button
    Friend WithEvents tb메일 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents bt휴대폰 As System.Windows.Forms.Button
    Friend WithEvents bt메일 As System.Windows.Forms.Button
    Friend WithEvents ctm계좌조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm입금검색 As System.Windows.Forms.MenuItem
    Friend WithEvents bt입금확인 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. Its handler can therefore update these
    ''' controls directly, but the form stops responding while the handler runs.
    ''' </summary>
    Friend WithEvents tm1Sec As System.Windows.Forms.Timer
    Friend WithEvents ctm단문FAQ As System.Windows.Forms.MenuItem
    Friend WithEvents fpAI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt용지승인 As System.Windows.Forms.Button
    Friend WithEvents lb안내 As System.Windows.Forms.Label

    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents ctm상호수정 As System.Windows.Forms.MenuItem
    Friend WithEvents bt거래처수정 As System.Windows.Forms.Button
    Friend WithEvents bt택배관리 As System.Windows.Forms.Button
    Friend WithEvents ctm팩스상호등록 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처지정해제 As System.Windows.Forms.MenuItem
    Friend WithEvents bt가상주문 As System.Windows.Forms.Button
    Friend WithEvents bt이지팩스 As System.Windows.Forms.Button
    Friend WithEvents bt전자계산서 As System.Windows.Forms.Button
    Friend WithEvents bt매출전표 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctm입금취소 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents tm1000ms컨트롤 As System.Windows.Forms.Timer
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    ''' <summary>
    ''' A second FpSpread control and its SheetView are kept in their own pair of fields, apart from
    ''' fp/fpS and fpAI/fpAIS. Rows, columns and cells are read and written through the SheetView,
    ''' while the FpSpread is the control placed on the form.
    ''' </summary>
    Friend WithEvents Fp계좌조회 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp계좌조회S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt입금선택 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt맞춤제작 As System.Windows.Forms.Button
    Friend WithEvents lb질문일자 As System.Windows.Forms.Label
    Friend WithEvents ctm제외보기 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm맞춤제작보기 As System.Windows.Forms.MenuItem
    Friend WithEvents bt검색지우기 As System.Windows.Forms.Button
    Friend WithEvents bt기타메뉴 As System.Windows.Forms.Button
#End Region

End Class
