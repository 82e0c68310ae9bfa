Option Strict On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports system.Drawing.Printing
Imports Scripting
Imports System.Math
Imports System.Drawing.Text
Imports Microsoft.Win32
Imports System.Security
Imports KT.Core

'--------------------------------------------------------------------------------------------------
Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Main grid control and a SheetView. WithEvents lets methods in any part of this partial class
    ''' handle their events with Handles clauses, and assigning a new object to either field moves
    ''' those handlers to the new object.
    ''' </summary>
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents btPDF As System.Windows.Forms.Button
    Friend WithEvents bt즉시인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt액셀출력 As System.Windows.Forms.Button
    ''' <summary>
    ''' Standard print, preview, page-setup and font dialogs. PrintPreviewDialog1 is a second
    ''' instance of the same type as PreDlg, so each keeps its own document and settings.
    ''' </summary>
    Friend WithEvents PrtDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents PreDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageDlg As System.Windows.Forms.PageSetupDialog
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    ''' <summary>
    ''' These MenuItem fields use the older ContextMenu/MenuItem API, while ct팝업 and ctm셀복사 use the
    ''' ContextMenuStrip/ToolStripMenuItem API. Items of one kind cannot be added to a menu of the
    ''' other, so a new entry must match the menu it joins.
    ''' </summary>
    Friend WithEvents ct환경 As System.Windows.Forms.ContextMenu
    Friend WithEvents bt인쇄환경 As System.Windows.Forms.Button
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm그리드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm컬러 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작게 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm화면과같게 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm크게 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm격줄 As System.Windows.Forms.MenuItem
    Friend WithEvents bt여백 As System.Windows.Forms.Button
    Friend WithEvents ctm아주작게 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm가로인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm가운데정렬인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm자동항목조정 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' NumericUpDown.Value is Decimal, so under Option Strict On reading it into an Integer needs
    ''' an explicit conversion such as CInt.
    ''' </summary>
    Friend WithEvents u고정컬럼 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents ctm폭동기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm결재 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm인쇄환경 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Two more grids, each with its own SheetView and separate from fp, so their rows, columns and
    ''' formatting are kept apart from the main sheet's.
    ''' </summary>
    Friend WithEvents Fp결재 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps결재 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp공급자 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS공급자 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt차트 As System.Windows.Forms.Button
    Friend WithEvents lb폭초과 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ctm강제선긋기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm이메일 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm표준포맷 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수치포맷 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm표준포맷2_xml엑셀 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm엑셀포맷 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmCSV포맷 As System.Windows.Forms.MenuItem
    Friend WithEvents bt팩스 As System.Windows.Forms.Button
    Friend WithEvents ctm팩스요금 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm클립보드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm디폴트 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt메일 As System.Windows.Forms.Button
    Friend WithEvents ctm최근이메일발송내역조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm셀내용길때두줄표현 As System.Windows.Forms.MenuItem
    Friend WithEvents ct팝업 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm셀복사 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm엑셀원본포맷 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm엑셀원본포맷헤더 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm셀높이자동조정 As System.Windows.Forms.MenuItem
    Friend WithEvents bt종료 As Windows.Forms.Button
    Friend WithEvents bt휴대폰문자송신 As Windows.Forms.Button
    Friend WithEvents ctm표준포맷눈금선인쇄 As Windows.Forms.MenuItem
    Friend WithEvents bt검색법도움말 As Windows.Forms.Button

    ''' <summary>
    ''' These fields are Public so code outside this form can set them. Boolean fields start as
    ''' False, so every mode and option here stays off until some code turns it on.
    ''' </summary>
    Public is그대로찍기모드 As Boolean
    Public is견적서 As Boolean
    Public is발주서 As Boolean
    Public is청구서 As Boolean
    Public is계산서 As Boolean
    Public is일반멀티쉬트 As Boolean
    Public is읽기전용모드 As Boolean   '직접입력 불가능한 고정 프린트전용 시트
    Public isPDF출력중 As Boolean
    ''' <summary>
    ''' Starts empty: F로딩초기화 unlocks the columns listed here and only some callers (WONJANG) list any.
    ''' </summary>
    Public a직접수정가능컬럼() As Integer = New Integer() {}
    Public is차트지원 As Boolean

    '인쇄 옵션
    Public is외곽선 As Boolean
    Public is그리드 As Boolean
    Public is인쇄일시표시 As Boolean
    Public is헤더 As Boolean
    Public is스킨 As Boolean
    Public is인쇄가능 As Boolean = True 'callers turn printing and Excel off (DeskTop)
    Public is엑셀출력가능 As Boolean = True
    Public isCSV포맷강제출력 As Boolean
    Public is엑셀헤더표시 As Boolean
    ''' <summary>
    ''' These Integer arrays are Nothing until assigned.
    ''' </summary>
    Public arr자동줄연동() As Integer
    Public arr자동줄연동_을지() As Integer
    Public is결재란인쇄 As Boolean
    Public is공급자인쇄 As Boolean
    Public is갑지을지 As Boolean
    Public is미니프린터 As Boolean
    Public is고정폭줄 As Boolean
    Public is복수공급자로표시 As Boolean
    ''' <summary>
    ''' Integer fields start at 0 until assigned.
    ''' </summary>
    Public n거래처별_복수공급자 As Integer
    Public n거래처원장거래처 As Integer
    Public p이메일거래처 As Integer
    ''' <summary>
    ''' String fields start as Nothing, so calling an instance method on one before it is assigned
    ''' throws a NullReferenceException.
    ''' </summary>
    Public p상호 As String
    Public p휴대폰 As String

    Public isColumnWidthChanged회피 As Boolean

    Public Title As String
    Public SubTitle() As String
    ''' <summary>
    ''' ArrayList returns its items as Object, so under Option Strict On each title read from it
    ''' needs an explicit CStr or DirectCast before it can be used as a String.
    ''' </summary>
    Public a복수쉬트Title As ArrayList '복수의 쉬트형태로 출력시 사용 인덱스구조(0,1,2... : 순서대로 각 쉬트의 타이틀)
    Public c환경폭디폴트 As String
    Public c환경줄디폴트 As String
    Public c환경폰트디폴트 As String
    Public c도장디폴트 As String
    Public c팩스번호 As String
    Public c주문번호 As String
    Public SortRows사용했다 As Boolean
    Public p출력물명칭 As String
    ''' <summary>
    ''' Two-dimensional arrays are sized by whatever code fills them. GetUpperBound(0) and
    ''' GetUpperBound(1) give the limit of each dimension, and both arrays are Nothing until then.
    ''' </summary>
    Public spFIELD(,) As String
    Public spFIELD항목변경() As String = New String() {}
    Public spEXTEND(,) As String
    ''' <summary>
    ''' As with a복수쉬트Title, items come back as Object and need a cast under Option Strict On.
    ''' </summary>
    Public ColVisualFalse As ArrayList
    Public MeText양식여백 As String
    Public is소제목공통폰트적용 As Boolean
    Public is음수적색표시 As Boolean

    ''' <summary>
    ''' Dim at class level declares Private fields. Every part of this partial class can reach them,
    ''' but code outside the form cannot.
    ''' </summary>
    Dim c프린트번호 As String
    Dim n폭 As Int32
    Dim p컬럼증가 As Boolean
    Dim m행 As Integer  '출력행수
    Dim s엑셀파일 As String
    Dim str환경폭 As String
    Dim str환경줄 As String
    Dim d목록문서 As ListDoc
    Dim a컬럼폭() As Integer
    Dim a컬럼폭원본() As Integer
    Dim a줄높이() As Integer
    Dim a줄높이원본() As Integer
    Dim is거래처원장 As Boolean
    ''' <summary>
    ''' FarPoint PrintInfo holds page and print settings, and this field stays Nothing until some
    ''' code assigns it.
    ''' </summary>
    Dim pi인쇄정보 As New FarPoint.Win.Spread.PrintInfo
    Dim str환경폰트 As String
    Dim str도장 As String
    Dim arr도장위치 As New ArrayList  'F인쇄준비 hands this list unchanged to ListDoc as al도장
    Dim key환경폭 As String
    Dim key환경줄 As String
    Dim key환경폰트 As String
    Dim key도장 As String
    Dim strSP As String
    Dim str출력제목 As String
    Dim arr합계행() As ArrayList
    Dim is상태2 As Boolean
    Dim is상태3 As Boolean
    Dim f폰트 As Font
    Dim n잠금컬럼수 As Integer
    Dim n다운시작줄1 As Integer
    Dim n다운시작컬럼1 As Integer
    Dim n다운시작컬럼2 As Integer
    Dim is상태4 As Boolean

    ''' <summary>
    ''' Runs the designer setup and makes the hidden-column list that callers add to before Show.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ColVisualFalse = New ArrayList
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when Dispose() is called explicitly and False when the call comes from
        ' the finalizer, where other managed objects may already be finalized. That is why the
        ' container is released only on the True path.
        If disposing Then
            ' components stays Nothing when the designer created no components that need disposal,
            ' and this test avoids a NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the Form releases its window handle. When disposing
        ' is True, it also disposes child controls such as the grids and buttons above.
        MyBase.Dispose(disposing)
    End Sub

End Class
