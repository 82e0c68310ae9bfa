Imports LormeLia
Imports LormeLia.API
Imports LormeLia.DBUtil
Imports LormeLia.QQUtil
Imports System.Data.SqlClient
Imports LormeLia.FileManager
Imports LormeLia.ePostManager

Imports LormeLia.NetUtil
Imports System.Threading

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class Main
  Inherits Form


#Region " 폼 디자인부 "
  ''' <summary>
  ''' Holds the state of the main form: the menu bar items, two parallel toolbars, the favourites
  ''' grid and search box, the status bar, tray icon and carry-over panel, plus private lists,
  ''' flags, toolbar arrays and a keyboard hook. Each WithEvents field lets methods elsewhere in
  ''' this partial class attach handlers with a Handles clause, and those handlers are wired
  ''' whenever the field is assigned. Nothing is created here, so every object field is Nothing
  ''' until assigned, and any member access before that throws NullReferenceException. Non-control
  ''' components such as Timer, ImageList and ToolTip can be added to the components container, so
  ''' that disposing it disposes them together.
  ''' </summary>
  Private components As System.ComponentModel.IContainer
  Friend WithEvents Menu재고4_3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고5 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고6 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고7 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고8 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고9 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고10 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장2_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장2_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장2_3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장2_4 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장2_5 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장4 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장5 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장5_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장5_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장5_3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장5_4 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장5_5 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장6 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장7 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장8 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장9 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장9_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장10 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장10_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장10_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu어음1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu어음2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타4 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타5 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타6 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타7 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타8 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타9 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu기타10 As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' Status bar panels are shown in the order of the StatusBar.Panels collection, not in the order
  ''' of these declarations.
  ''' </summary>
  Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
  Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
  ''' <summary>
  ''' These items sit out of numeric order among the fields; field order never affects menu order,
  ''' which comes only from the order items are added to a collection.
  ''' </summary>
  Friend WithEvents Menu재고9_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고9_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고10_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu재고10_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu원장9_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매2_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매2_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매2_3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매2_4 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_2 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_4 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_5 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_6 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_7 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_8 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_9 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_10 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_11 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_12 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_13 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_14 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_15 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_16 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_17 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_18 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매7_7 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매5_8 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매5_9 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu어음3 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu어음5 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu어음6 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Menu판매1_21 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctm쪽지관리 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tm파워모드 As System.Windows.Forms.Timer
  Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctm메인화면전환0 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctm메인화면전환1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctm메인화면전환2 As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' This toolbar and ToolStrip2016 carry buttons with matching names, with or without the 2016
  ''' suffix. They are separate objects, so a change of text, image or visibility on one button does
  ''' not reach its twin.
  ''' </summary>
  Friend WithEvents ToolStrip2019 As System.Windows.Forms.ToolStrip
  Friend WithEvents bt전체입력 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt매출 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt매입 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt견적 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt거래처 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt품목 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt계산서 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt거래장 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt미수장 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt품목장 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt수불장 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt환경 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt백업 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt일정 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt메신저 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt도움말 As System.Windows.Forms.ToolStripButton
  Friend WithEvents bt충전 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ctm날씨와환율 As System.Windows.Forms.ToolStripMenuItem
  ''' <summary>
  ''' Separators are items in a ToolStrip's Items collection, so they take up index positions; code
  ''' that walks Items by index, or casts each item to ToolStripButton, must skip them.
  ''' </summary>
  Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator

#End Region

  ''' <summary>
  ''' Public fields can be read and replaced by any other class with no notification to this form.
  ''' </summary>
  Public dlg로고2015 As LOGO2015
  ''' <summary>
  ''' Args is Nothing until assigned, which differs from an empty array: reading Args.Length while
  ''' it is Nothing throws, so checks must test for Nothing before Length.
  ''' </summary>
  Public Args As String()
  Public NotifyIcon작업 As String
  ''' <summary>
  ''' Controls belong to the UI thread, so code running on thread중계서버 must reach them through
  ''' Invoke or BeginInvoke. A Thread is a foreground thread unless IsBackground is set, and a
  ''' foreground thread keeps the process alive after the form closes.
  ''' </summary>
  Private thread중계서버 As System.Threading.Thread
  Private oMainStart As MainStart
  ''' <summary>
  ''' With VB's = operator a String that is Nothing compares equal to "", but calling a member such
  ''' as Length on it throws.
  ''' </summary>
  Private workText As String
  Private workArgs As String()
  ''' <summary>
  ''' Each ArrayList stores its items as Object, so value types are boxed on Add and need a cast or
  ''' conversion when read. ArrayList is not synchronized; if thread중계서버 and the UI thread use the
  ''' same list, access must be locked.
  ''' </summary>
  Private al판매메뉴 As ArrayList
  Private al고객메뉴 As ArrayList
  Private al재고메뉴 As ArrayList
  Private al원장메뉴 As ArrayList
  Private al어음메뉴 As ArrayList
  Private al기타메뉴 As ArrayList
  Private al거래명세표메뉴 As ArrayList
  Private al전표입력메뉴 As ArrayList
  Private al세금계산서메뉴 As ArrayList
  Private al판매현황메뉴 As ArrayList
  Private al순위표메뉴 As ArrayList
  Private al일보월보메뉴 As ArrayList
  Private al회계장부메뉴 As ArrayList
  Private al영업실적메뉴 As ArrayList
  Private al영업원장메뉴 As ArrayList
  Private al라벨메뉴 As ArrayList
  Private al재고보고서메뉴 As ArrayList
  Private al재고조사서메뉴 As ArrayList
  Private al소요량메뉴 As ArrayList
  Private al지점메뉴 As ArrayList
  Private al복수거래원장메뉴 As ArrayList
  Private al부가세원장메뉴 As ArrayList
  Private al발주관리메뉴 As ArrayList
  Private al수주관리메뉴 As ArrayList
  Private al환경설정메뉴 As ArrayList
  Private al파일메뉴 As ArrayList
  Private al창메뉴 As ArrayList
  Private afjb As ArrayList
  ''' <summary>
  ''' Boolean fields start as False, so each flag reads False until code sets it.
  ''' </summary>
  Private b단축키준비 As Boolean
  Private bLogoutBusy As Boolean
  Private is정상종료된거야 As Boolean
  Private is중복실행체크스레드실행중 As Boolean
  Private is최초쓰레드실행1회 As Boolean
  Private is중계서버에서회사정보읽기스레드시작 As Boolean
  Private x우라방자동실행 As Boolean
  Private is최초일정표시체크중 As Boolean
  Private is최초일정표시 As Boolean
  Private is권한갱신중 As Boolean
  Private flag11 As Boolean
  Private flag12 As Boolean
  Private flag13 As Boolean
  ''' <summary>
  ''' The item reference and the name string are kept separately; assigning one never updates the
  ''' other, so code that changes the selection must set both.
  ''' </summary>
  Private selectedMenuItem As System.Windows.Forms.ToolStripMenuItem
  Private selectedMenuName As String
  ''' <summary>
  ''' An Image is IDisposable and may be shown by several buttons at once; disposing it while a
  ''' button still displays it makes that button's later painting fail.
  ''' </summary>
  Private img전체입력원본 As System.Drawing.Image
  Private buttonImage2 As System.Drawing.Image
  ''' <summary>
  ''' Button arrays hold references to the live toolbar buttons, so setting a property through an
  ''' array element changes the button on screen. Once created, an array's length is fixed; ReDim
  ''' Preserve makes a new array and copies the elements.
  ''' </summary>
  Private toolButtons1 As System.Windows.Forms.ToolStripButton()
  Private toolButtons2 As System.Windows.Forms.ToolStripButton()
  Private buttonImages As System.Drawing.Image()
  Private buttonTexts As String()
  Private keyText As String
  ''' <summary>
  ''' Assigning a new object to a WithEvents field unhooks its Handles methods from the old object
  ''' and hooks them to the new one; assigning Nothing unhooks them all.
  ''' </summary>
  Friend WithEvents kh As KeyboardHook_OneKey2

  ''' <summary>
  ''' Declare maps this to a call into kernel32. GetSystemDefaultLCID returns the locale identifier
  ''' of the system default locale, which can differ from the current user's locale and from
  ''' Thread.CurrentCulture. Being Private, it can be called only from this class.
  ''' </summary>
  Private Declare Function GetSystemDefaultLCID Lib "kernel32" () As Integer

End Class
