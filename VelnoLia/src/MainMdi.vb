#Region " Imports "

Imports System
Imports system.io
Imports System.net
Imports System.text
Imports Microsoft.win32
Imports system.reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports System.Data.SqlClient

Imports milelix.net.basedata
Imports milelix.net.auth.data

#End Region

Partial Public Class MainMdi
	Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

	''' <summary>
	''' Holds components that must be released together with the form; Dispose tests it for Nothing
	''' because the field starts out Nothing until something assigns it.
	''' </summary>
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Managed resources are released only when disposing is True, as on an explicit Dispose call;
	''' when it is False the components container is left alone and only the base cleanup runs.
	''' </summary>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' AndAlso short-circuits, so components.Dispose is never reached while the field is
		' Nothing, which would otherwise throw a NullReferenceException.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		' The base call sits outside the If so that the form's own handle and child controls are
		' released whether or not disposing is True and whether or not a container exists.
		MyBase.Dispose(disposing)
	End Sub

	''' <summary>
	''' WithEvents lets Handles clauses bind handlers to these fields; assigning a new object to one
	''' of them detaches the handlers from the old object and attaches them to the new one. Friend
	''' scope makes every control reachable from anywhere in the same assembly.
	''' </summary>
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	''' <summary>
	''' These are the classic ContextMenu and MenuItem classes, not ContextMenuStrip, so their
	''' entries are MenuItem objects rather than ToolStripItem ones.
	''' </summary>
	Friend WithEvents ct즐겨찾기제거 As System.Windows.Forms.ContextMenu
	Friend WithEvents ctm즐겨찾기제거 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm최대화면으로시작 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기아이콘표시 As System.Windows.Forms.MenuItem
	Friend WithEvents ct바탕화면메뉴 As System.Windows.Forms.ContextMenu
	Friend WithEvents ctm아이콘메뉴 As System.Windows.Forms.MenuItem
	Friend WithEvents lb데모 As System.Windows.Forms.Label
	Friend WithEvents pn내비 As System.Windows.Forms.Panel
	Friend WithEvents pn로고 As System.Windows.Forms.Panel
	''' <summary>
	''' A Windows.Forms.Timer raises Tick on the UI thread, so its handler can touch controls
	''' directly; it fires only while Enabled is True.
	''' </summary>
	Friend WithEvents tm_500ms As System.Windows.Forms.Timer
	Friend WithEvents lb현재기온 As System.Windows.Forms.Label
	Friend WithEvents pb제품 As System.Windows.Forms.PictureBox
	Friend WithEvents small이미지 As System.Windows.Forms.ImageList
	Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
	Friend WithEvents ctm취소 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm새로고침 As System.Windows.Forms.MenuItem
	Friend WithEvents bt더미 As System.Windows.Forms.Button
	Friend WithEvents lb기념일 As System.Windows.Forms.Label
	Friend WithEvents lb음력 As System.Windows.Forms.Label
	''' <summary>
	''' Each FpSpread here is paired with a SheetView field (Fp with fps, Fp달력 with Fps달력, Fp환율 with
	''' Fp환율S, fp즐겨찾기 with fp즐겨찾기S); the sheet holds the rows and cells that its spread control
	''' shows.
	''' </summary>
	Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
	Friend WithEvents fps As FarPoint.Win.Spread.SheetView
	Friend WithEvents Fp달력 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents Fps달력 As FarPoint.Win.Spread.SheetView
	Friend WithEvents bt다음달 As System.Windows.Forms.Button
	Friend WithEvents bt전월 As System.Windows.Forms.Button
	Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
	Friend WithEvents lb오늘날짜 As System.Windows.Forms.Label
	Friend WithEvents lb요일 As System.Windows.Forms.Label
	Friend WithEvents tb메모 As System.Windows.Forms.TextBox
	Friend WithEvents imgs공지 As System.Windows.Forms.ImageList
	Friend WithEvents ctm일정입력 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기도움말 As System.Windows.Forms.MenuItem
	Friend WithEvents bt오늘로 As System.Windows.Forms.Button
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents bt메뉴 As System.Windows.Forms.Button
	Friend WithEvents ctm초보가이드 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm전자계산서안내 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents cb지역 As System.Windows.Forms.ComboBox
	Friend WithEvents bt날씨 As System.Windows.Forms.Button
	Friend WithEvents ctm날씨정보표시 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm날씨지역선택표시 As System.Windows.Forms.MenuItem
	Friend WithEvents bt날씨주간 As System.Windows.Forms.Button
	Friend WithEvents ctm환율정보표시 As System.Windows.Forms.MenuItem
	Friend WithEvents Fp환율 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents Fp환율S As FarPoint.Win.Spread.SheetView
	Friend WithEvents ctm날씨환율색상변경 As System.Windows.Forms.MenuItem
	Friend WithEvents lb경고2 As System.Windows.Forms.Label
	Friend WithEvents lb경고1 As System.Windows.Forms.Label
	Friend WithEvents ctm바탕색변경 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm쪽지추가 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm쪽지관리 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기메뉴표시 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm메인메뉴글씨체 As System.Windows.Forms.MenuItem
	''' <summary>
	''' A FontDialog gives a new font only when ShowDialog returns OK; otherwise its Font property
	''' keeps its earlier value.
	''' </summary>
	Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
	Friend WithEvents ctm즐겨찾기고정 As System.Windows.Forms.MenuItem
	Friend WithEvents Fp환율pn As System.Windows.Forms.Panel
	Friend WithEvents bt날씨주간pn As System.Windows.Forms.Panel
	Friend WithEvents bt날씨pn As System.Windows.Forms.Panel
	Friend WithEvents pn즐겨찾기 As System.Windows.Forms.Panel
	Friend WithEvents pn일정 As System.Windows.Forms.Panel
	Friend WithEvents fp즐겨찾기 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents fp즐겨찾기S As FarPoint.Win.Spread.SheetView
	Friend WithEvents lb즐겨찾기 As System.Windows.Forms.Label
	Friend WithEvents bt즐겨찾기쇼핑몰 As System.Windows.Forms.Button
	Friend WithEvents bt즐겨찾기충전 As System.Windows.Forms.Button
	Friend WithEvents ctm위로이동 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm아래로이동 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm맨위로 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm맨아래로 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기초기화 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기기본값 As System.Windows.Forms.MenuItem
	Friend WithEvents pb현재날씨 As System.Windows.Forms.PictureBox
	Friend WithEvents bt날씨위젯닫기 As System.Windows.Forms.Button
	Friend WithEvents bt환율위젯닫기 As System.Windows.Forms.Button
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기아이콘폰트검정색바탕 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기아이콘폰트흰색바탕 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기아이콘제목바탕색불투명 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기아이콘1개삭제 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기메뉴이동드래그 As System.Windows.Forms.MenuItem
	Friend WithEvents bt즐겨찾기이동끝 As System.Windows.Forms.Button
	Friend WithEvents ctm메뉴스타일_간편메뉴 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm메뉴스타일_표준메뉴MDI As System.Windows.Forms.MenuItem
	Friend WithEvents ctm메뉴스타일_표준메뉴넓은독립창 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
	Friend WithEvents lb사용회사 As System.Windows.Forms.Label
	Friend WithEvents ctm메인메뉴간단표시 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm메인화면최대최소화방지 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm메인화면항상보이기 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm아이콘메뉴필수항목만 As System.Windows.Forms.MenuItem
	Friend WithEvents pn즐겨찾기하단광고 As System.Windows.Forms.Panel
	Friend WithEvents ctm추억의아이콘 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm즐겨찾기아이콘이름변경 As System.Windows.Forms.MenuItem
	Friend WithEvents pn오늘내일 As System.Windows.Forms.Panel
	Friend WithEvents pbx날씨 As System.Windows.Forms.PictureBox
	Friend WithEvents ctm즐겨찾기이동잠금 As System.Windows.Forms.MenuItem
	Friend WithEvents lb25년전통 As System.Windows.Forms.Label
	Friend WithEvents ctm현재아이콘 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm추억의아이콘2006 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm추억의아이콘2016 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm바탕색변경0 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm바탕색변경1 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm바탕색변경2 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm바탕색변경3 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A WebBrowser hosts a browser inside the form and must be used only from the UI thread.
    ''' </summary>
    Friend WithEvents web우하단배너 As System.Windows.Forms.WebBrowser
    Friend WithEvents pb메인 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Unlike the fields above, this one is Public and not WithEvents, so no Handles clause can
    ''' bind to it; its events can be hooked only with AddHandler, and any code that holds a
    ''' reference to the form can replace it.
    ''' </summary>
    Public ToolStrip엄마 As System.Windows.Forms.ToolStrip

#End Region

#Region "변수선언"
    ''' <summary>
    ''' Being Public, this flag can be read or set from outside the form; like every Boolean field
    ''' here, it starts out False.
    ''' </summary>
    Public can즐겨찾기메뉴 As Boolean
    ''' <summary>
    ''' Thread fields hold Nothing until a thread is created and assigned. A thread other than the
    ''' UI thread must reach the form's controls through Invoke or BeginInvoke, not directly.
    ''' </summary>
    Private tr_쪽지 As Threading.Thread
    Private s_이동 As String
    Private s_아이콘명 As String
    Private s_삭제 As String
    Private s_이름 As String
    ''' <summary>
    ''' Public so that other code can reach the weather object; it is Nothing until assigned.
    ''' </summary>
    Public o날씨 As CWeather
    Private s_외부색상 As String
    Private s_색상명 As String
    Private s_fore칼라값 As String
    Private s_back칼라값 As String
    Public is_disp날씨정보요청_외부 As Boolean
    Private s_목록() As String
    Private b_상태1 As Boolean
    Private b_상태2 As Boolean
    Private b_상태3 As Boolean

    ''' <summary>
    ''' An array declared with empty parentheses has no bounds and holds Nothing until it is given a
    ''' ReDim or an assignment, so reading its Length or an element before then throws; the same
    ''' holds for s_목록, bt_icon, bt_icon_line and s_icon_name.
    ''' </summary>
    Private a즐겨찾기버튼() As Button		 '선언!!
    ''' <summary>
    ''' An ArrayList stores its items as Object, so values read back need a cast; the field is
    ''' Nothing until it is created with New.
    ''' </summary>
    Private arr_Zip As ArrayList
    Private is_value变 As Boolean
    Private ir_위 As Integer
    Private ir_아래 As Integer
    Private i_위치 As Integer
    ''' <summary>
    ''' Point is a structure, so this field and ptn_확대피닉 start at (0, 0) rather than Nothing.
    ''' </summary>
    Private inition_point As Point

    Private ir_순서 As Integer
    ''' <summary>
    ''' Integer fields such as this one and ir_순서, ir_위, ir_아래 and i_위치 start at 0 until they are
    ''' assigned.
    ''' </summary>
    Private i_public_날짜 As Integer

    ''' <summary>
    ''' Public, so other forms can read or set it; it starts at 0.
    ''' </summary>
    Public p광고회피_내비높이 As Integer
    Private bt_icon() As Button

    Private bt_icon_line() As Button
    Private button_icon As Button
    Private s_icon_name() As String

    Private s_foreColor As String
    Private s_backColor As String
    Private image_background As Image

    ' 달력
    Private o달력 As C달력
    Private i_월 As Integer

    Private b_삭제여부 As Boolean
    Private b_아이콘관리 As Boolean

    '확피패널 포인트
    Private ptn_확대피닉 As Point
    ''' <summary>
    ''' A DataTable stays Nothing until it is created, so it must be checked or built before its
    ''' Rows are used.
    ''' </summary>
    Private dt_행넘버 As DataTable
    Private s_첨부파일경로man As String

    ''' <summary>
    ''' Nothing until a schedule object is assigned.
    ''' </summary>
    Private o일정 As CSchedule

    Private tr_핸드폰 As Threading.Thread
    Private th일정 As Threading.Thread
    Private tr_home As Threading.Thread
    ''' <summary>
    ''' These Public request flags start False and, being Public, can be set by code outside the
    ''' form.
    ''' </summary>
    Public is_disp현재날씨요청 As Boolean
    Public is_disp환율정보요청 As Boolean
    ''' <summary>
    ''' Public and starting at 0, so before anything assigns it, it points at the first entry of
    ''' whatever list it indexes.
    ''' </summary>
    Public index지역 As Integer
    Private s_url As String
    ''' <summary>
    ''' Both view flags start False until assigned.
    ''' </summary>
    Private b_날씨보기 As Boolean
    Private b_환율보기 As Boolean
#End Region


End Class
