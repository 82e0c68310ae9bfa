Imports dzNet.CF
Imports Microsoft.VisualBasic
Imports System.Data.OleDb

Imports BarcodeLib
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports FarPoint.Win.Spread

Partial Public Class SMSimg
    Inherits System.Windows.Forms.Form
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Container for components that need disposing along with the form; Dispose below releases it
    ''' only when disposing is True and the field is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in any part of this partial class bind to the
    ''' control's events; assigning a new control to the field moves those handlers to it
    ''' automatically.
    ''' </summary>
    Friend WithEvents tb휴대폰번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb전달내용 As System.Windows.Forms.TextBox
    Friend WithEvents tb발신전화콜백 As System.Windows.Forms.TextBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt1건미리보기 As System.Windows.Forms.Button
    Friend WithEvents lb글자수 As System.Windows.Forms.Label
    Friend WithEvents tm로그인100 As System.Windows.Forms.Timer
    Friend WithEvents bt번호추가 As System.Windows.Forms.Button
    Friend WithEvents tb수신처메모 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고사항메모 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Two FpSpread grids, Fp메시지 and fp; their sheets are held separately as the SheetView fields
    ''' fpS and Fp메시지S.
    ''' </summary>
    Friend WithEvents Fp메시지 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt가변항목미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt목록저장 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button

    Friend WithEvents Fp메시지S As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' These are the older WinForms ContextMenu and MenuItem types, not ContextMenuStrip, so their
    ''' items raise Click through MenuItem.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm매출입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm주문입력 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm예비용 As System.Windows.Forms.MenuItem
    Friend WithEvents bt문자일괄발송 As System.Windows.Forms.Button
    Friend WithEvents bt발송 As System.Windows.Forms.Button
    Friend WithEvents bt다시쓰기 As System.Windows.Forms.Button
    Friend WithEvents lb송신건수 As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt복수번호추가 As System.Windows.Forms.Button
    Friend WithEvents ct목록호출 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm자체주소록불러오기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm엑셀파일불러오기 As System.Windows.Forms.MenuItem
    Friend WithEvents Fp외부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt스프레드저장 As System.Windows.Forms.Button

#Region " 폼변수 "
    ''' <summary>
    ''' Public OleDbConnection fields; Dispose below neither closes nor disposes them, and they are
    ''' not part of components, so closing them is left to whoever opens them.
    ''' </summary>
    Public SMSConn As OleDbConnection
    Public LMSConn As OleDbConnection
    Dim FState As Integer
    ''' <summary>
    ''' Colon-joined declarations on one line; Dim at class level makes each of these fields
    ''' Private.
    ''' </summary>
    Dim 이벤트번호넘 As String : Dim 이벤트내용넘 As String : Dim LoadCnt As Boolean
    Dim FP도구 As fp유틸
    Dim int2 As Integer
    ''' <summary>
    ''' One As clause types both j and k as Integer, so both start at 0.
    ''' </summary>
    Dim j, k As Integer : Dim 초기세팅 As Boolean
    Dim jtemp As String
    ''' <summary>
    ''' Untyped ArrayList: items are stored as Object, so reads need a cast and value types are
    ''' boxed.
    ''' </summary>
    Dim dic As System.Collections.ArrayList
    Dim FRow As Integer
    Dim testcnt As Integer

    Dim hpnumber As String
    Dim hprcvnumber As String
    ''' <summary>
    ''' Both counters are Integer and start at 0 until assigned.
    ''' </summary>
    Dim SMS건수, SMS충전건수 As Integer
    Dim myname As String
    Dim FM발신 As Boolean
    Dim FM발송ID As String
    Dim FM발송단수 As String
    Dim FM소송유무 As String
    Dim FM수신처번호1 As String
    Dim FM수신처명 As String
    Dim FM수신처구분 As String
    Dim FM발신여부 As String
    Dim FM결제구분 As Integer
    Dim FM건수 As Integer
    ''' <summary>
    ''' Form-level reference that stays Nothing until a SMS발송내역 instance is assigned.
    ''' </summary>
    Dim frm발송내역 As SMS발송내역
    Dim FM유무 As Boolean

#End Region

    ''' <summary>
    ''' Disposes components first and then calls the base class, so contained components are
    ''' released before the form's own teardown; when called with disposing False, only
    ''' MyBase.Dispose runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
