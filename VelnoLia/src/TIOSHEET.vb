Imports LormeLia.DBControl
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.IO.File
Imports adox
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports VelnoLia.대화
Imports KTPHONEMANAGERLib
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports KTPCBIZLib

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Declares the state of a Windows Forms form that holds a trade slip on screen. There are four
    ''' groups: the controls, menus, timers and spreads; public fields for the current slip's keys,
    ''' customer, flags and running sums; a second set of sums suffixed 2; and private scratch
    ''' fields. Controls are declared WithEvents, so handlers elsewhere in TIOSHEET can bind to them
    ''' with Handles clauses. Public fields have no change notification, so any writer must keep
    ''' related fields consistent itself. Every field starts at its CLR default (zero, False or
    ''' Nothing) until code assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents means a Handles clause on any method of TIOSHEET is attached to whatever instance
    ''' this field holds. If the field is reassigned, the handlers move from the old instance to the
    ''' new one, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents bt거래일자 As System.Windows.Forms.Button
    Friend WithEvents bt입력구분 As System.Windows.Forms.Button
    Friend WithEvents cb입력구분 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so code storing it in an Integer such as mJunNo must
    ''' convert it. Assigning a Value outside Minimum..Maximum throws ArgumentOutOfRangeException
    ''' instead of clamping.
    ''' </summary>
    Friend WithEvents UpDownNO As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt찾기 As System.Windows.Forms.Button
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    Friend WithEvents bt지판 As System.Windows.Forms.Button
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents tb지판 As System.Windows.Forms.TextBox
    Friend WithEvents lb전화 As System.Windows.Forms.Label
    Friend WithEvents lb주소 As System.Windows.Forms.Label
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt신규 As System.Windows.Forms.Button
    Friend WithEvents lb최근거래 As System.Windows.Forms.Label
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes. A MenuItem raises Click
    ''' when chosen, and its Checked property shows a tick with no grouping logic of its own.
    ''' </summary>
    Friend WithEvents ct리스트 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm다시읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사쓰기앞 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사쓰기뒤 As System.Windows.Forms.MenuItem
    Friend WithEvents ct조회 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents bt품목 As System.Windows.Forms.Button
    Friend WithEvents lb총수량합계 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop. Its handlers
    ''' can therefore touch controls directly, but a long handler freezes the form, and ticks are
    ''' not queued while one is running.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb상호 As System.Windows.Forms.Label
    Friend WithEvents lb사원 As System.Windows.Forms.Label
    Friend WithEvents lb지판 As System.Windows.Forms.Label
    Friend WithEvents ctm복사읽기처음부터 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제처음부터 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm리스트취소 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기전체 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The spread control is what the user sees and edits. fpS is declared as a separate SheetView,
    ''' so cell values are read and written through the sheet, and row and column indexes there are
    ''' zero-based.
    ''' </summary>
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctm빈줄삽입 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근거래취소 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents ct기타 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm셋트판매 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가처리법 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기타취소 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' DateTimePicker.Value is a DateTime, while mDate below is a String. Nothing in these
    ''' declarations links the two, so both must be updated whenever the trade date changes.
    ''' </summary>
    Friend WithEvents dt날짜 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ctm규격검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수량입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가입력 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수량2입력 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm금액환경1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm금액환경2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm금액환경3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm금액환경4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm금액환경5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm비고환경0 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm비고환경1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm비고환경2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm영업란입력 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm부가세입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전체찾기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단위란환경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단위1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단위2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단위3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm금액환경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm비고환경 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A second NumericUpDown, also Decimal-valued, declared next to the date controls. Its Value
    ''' is independent of dt날짜 unless handlers copy between them.
    ''' </summary>
    Friend WithEvents Up날짜 As System.Windows.Forms.NumericUpDown
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents tb주문번호 As System.Windows.Forms.TextBox
    Friend WithEvents dt납품예정일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb납품예정일 As System.Windows.Forms.Label
    Friend WithEvents ctm주문내역 As System.Windows.Forms.MenuItem
    Friend WithEvents bt주문찾기 As System.Windows.Forms.Button
    Friend WithEvents bt비고1 As System.Windows.Forms.Button
    Friend WithEvents bt비고2 As System.Windows.Forms.Button
    Friend WithEvents tb비고1 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고2 As System.Windows.Forms.TextBox
    Friend WithEvents ctm거래처수정 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One ToolTip component can attach tip text to any number of controls through SetToolTip, so
    ''' only a single instance is needed for the whole form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm화일쓰기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm화일읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm용지승인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기타승인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm임시사용승인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm패스워드해제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기타직원용 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm핸디터미널수신 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm핸디터미널변환 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm핸디구분선 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근거래일 As System.Windows.Forms.MenuItem
    Friend WithEvents ct할인부가 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm할인액입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm부가세 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm공급자등록 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm견적서로인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가재처리 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가재처리전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가재처리선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표입력환경 As System.Windows.Forms.MenuItem
    Friend WithEvents lb전잔액값 As System.Windows.Forms.Label
    Friend WithEvents lb부가세값 As System.Windows.Forms.Label
    Friend WithEvents lb입금액값 As System.Windows.Forms.Label
    Friend WithEvents lb출고액값 As System.Windows.Forms.Label
    Friend WithEvents lb잔액값 As System.Windows.Forms.Label
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm잘라내기전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm잘라내기선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처최근거래로입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm영업란대표입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm영업란라인별입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm지점고정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm영업란고정 As System.Windows.Forms.MenuItem
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmSMS거래처 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmSMS대체거래처 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmSMS영업 As System.Windows.Forms.MenuItem
    Friend WithEvents lb거래처비고 As System.Windows.Forms.Label
    Friend WithEvents ct최근품목검색열 As System.Windows.Forms.ContextMenu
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
    Friend WithEvents bt과거품목검색이력 As System.Windows.Forms.Button
    Friend WithEvents ctm금액환경7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가재처리선택임의단가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표내품명검색 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The panel groups the in-slip search box and its buttons, so hiding or showing the panel
    ''' hides or shows all of them together.
    ''' </summary>
    Friend WithEvents pn전표내품명검색 As System.Windows.Forms.Panel
    Friend WithEvents bt전표내품명검색반복 As System.Windows.Forms.Button
    Friend WithEvents bt전표내품명검색 As System.Windows.Forms.Button
    Friend WithEvents tb전표내품명검색 As System.Windows.Forms.TextBox
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents bt전표내품명검색종료 As System.Windows.Forms.Button
    Friend WithEvents ctm경상손익전표입력 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm계좌조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm발수주강제완료처리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm달력폭고정 As System.Windows.Forms.MenuItem
    Friend WithEvents bt되돌리기 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ctm서명조회 As System.Windows.Forms.MenuItem
    Friend WithEvents bt송장번호 As System.Windows.Forms.Button
    Friend WithEvents tb송장 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Controls placed inside this panel take their Visible and Enabled state from it as well as
    ''' from their own settings.
    ''' </summary>
    Friend WithEvents pn달력 As System.Windows.Forms.Panel
    Friend WithEvents ctm매입전표자동생성 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm실시간모든계좌조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm경영박사온라인주문서_직원용 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm카드내역조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가재계산할인율 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmDrTAX As System.Windows.Forms.MenuItem
    Friend WithEvents lb합계금액값 As System.Windows.Forms.Label
    ''' <summary>
    ''' The init_ fields are kept separate from mDate and mJunNo, so the starting date and number
    ''' stay available after the user moves to another slip. As a String, init_mDate is Nothing
    ''' until assigned; VB's = treats Nothing and "" alike, but calling a method on it throws.
    ''' </summary>
    Public init_mDate As String
    Public init_dNo As Integer
    Public initWork As Integer
    ''' <summary>
    ''' Integer fields start at 0, so code cannot tell an unset InWorkKind or initWork from one set
    ''' to 0 unless 0 is never a valid value.
    ''' </summary>
    Public InWorkKind As Integer
    Public InWork As String
    Public InWork전체입력 As String
    Public mDate As String
    ''' <summary>
    ''' mJunNo is an Integer, while UpDownNO.Value is Decimal, so copying between them needs a
    ''' conversion. CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public mJunNo As Integer
    Public ID폼 As String
    Public initmCust As Integer
    Public mCust단가등급 As Integer
    ''' <summary>
    ''' mCust, mSa and mJi hold integer codes, while the matching m…Name strings hold display text.
    ''' Nothing keeps a code and its name in step, so both must be set together.
    ''' </summary>
    Public mCust As Integer
    Public mSa As Integer
    Public mJi As Integer
    Public mCustName As String
    Public mSaName As String
    Public mJiName As String
    Public mCustKey As String
    Public mCust2 As Integer
    ''' <summary>
    ''' Decimal keeps exact base-10 digits, so sums such as 0.1 + 0.2 equal 0.3 exactly, which
    ''' Double would not. Overflow past about 7.9E28 throws OverflowException instead of wrapping.
    ''' </summary>
    Public mCust_JUNJAN As Decimal
    Public mCust2_JUNJAN As Decimal
    Public is포스처리중 As Boolean
    Public is주문찾기On As Boolean
    Public is전체입력 As Boolean
    Public isFormLoad As Boolean
    Public is단가슬래시 As Boolean
    Public is단가슬래시_make금액부가세 As Boolean
    ''' <summary>
    ''' al원본전표 is Nothing until an ArrayList is assigned, so calling Add or Count on it before that
    ''' throws NullReferenceException. Being untyped, it stores every item as Object, so value types
    ''' are boxed and need casting when read back.
    ''' </summary>
    Public al원본전표 As System.Collections.ArrayList
    Public mUpdate As Boolean
    ''' <summary>
    ''' The R-prefixed Decimal fields all start at 0 and are public, so code that recomputes a total
    ''' must reset each one it adds to first. Otherwise a second pass doubles the result, for
    ''' example 1000 plus another 1000 gives 2000.
    ''' </summary>
    Public RSUM As Decimal
    Public RSUMIN As Decimal
    Public RSUMEX As Decimal
    Public RSUMEX과세 As Decimal
    Public RSUMEX면세 As Decimal
    Public RSUMIG As Decimal
    Public RSUMBI As Decimal
    Public RSUMBIVAT As Decimal
    Public ROIN As Decimal
    Public ROEX As Decimal
    Public RGIN As Decimal
    Public RGOUT As Decimal
    Public RDGIN As Decimal
    Public RDGOUT As Decimal
    Public RERR As Decimal
    Public RHIN As Decimal
    Public RHEX As Decimal
    Public RCUSTJAN As Decimal
    Public RSUMINEA As Decimal
    Public RSUMEXEA As Decimal
    Public RSUMJU As Decimal
    Public RSUMJUVAT As Decimal
    Public RSUMJUEA As Decimal
    Public RSUMJK As Decimal
    Public RSUMJKVAT As Decimal
    Public RSUMJKEA As Decimal
    Public RSUMSJ As Decimal
    Public RSUMSJVAT As Decimal
    Public RSUMSJEA As Decimal
    Public RSUMVAT As Decimal
    Public RSUMIBVAT As Decimal
    Public RDAE_CHA As Decimal
    Public RDAE_DAE As Decimal
    Public RBAN_IB As Decimal
    Public RBAN_IBVAT As Decimal
    Public RBAN_EX As Decimal
    Public RBAN_EXVAT As Decimal
    Public RBONJO As Decimal
    Public RHAJO As Decimal
    Public RHAJOVAT As Decimal
    Public RJI_EX As Decimal
    Public RJI_IN As Decimal
    Public RJI_PAN As Decimal
    Public RJI_BAN As Decimal
    Public RJI_SUSU As Decimal
    Public RJI_INGUM As Decimal
    Public RJI_GU As Decimal
    Public RJI_OUTGUM As Decimal
    ''' <summary>
    ''' A second set of sums with the same base names plus 2 and the same Decimal type. Each starts
    ''' at 0 independently of its counterpart, so resetting RSUM does not reset RSUM2.
    ''' </summary>
    Public RSUM2 As Decimal
    Public RSUMIN2 As Decimal
    Public RSUMEX2 As Decimal
    Public RSUMIG2 As Decimal
    Public RSUMBI2 As Decimal
    Public ROIN2 As Decimal
    Public ROEX2 As Decimal
    Public RGIN2 As Decimal
    Public RGOUT2 As Decimal
    Public RERR2 As Decimal
    Public RSUMINEA2 As Decimal
    Public RSUMEXEA2 As Decimal
    ''' <summary>
    ''' These two are also Decimal sums starting at 0, separate from both sets of R totals above.
    ''' </summary>
    Public R무게 As Decimal
    Public R박스재고독립 As Decimal
    ''' <summary>
    ''' Decimal rates start at 0. Any amount multiplied by an unset rate is therefore 0 and raises
    ''' no error.
    ''' </summary>
    Public p거래처공급률 As Decimal
    Public p거래처판매율 As Decimal
    ''' <summary>
    ''' Both fields are Nothing until assigned, so members called through them before assignment
    ''' throw NullReferenceException.
    ''' </summary>
    Public f As fp유틸
    ''' <summary>
    ''' Another untyped ArrayList, Nothing until created, so it must be instantiated before anything
    ''' is added to it.
    ''' </summary>
    Public aDelete As System.Collections.ArrayList
    ''' <summary>
    ''' Public Boolean request flags default to False. Code outside this form can set them, and they
    ''' stay set until something clears them.
    ''' </summary>
    Public is전표저장요청 As Boolean
    Public is입금창_미니프린터인쇄요청 As Boolean
    ''' <summary>
    ''' An Integer that starts at 0, kept separate from the Decimal VAT sums above.
    ''' </summary>
    Public guraeVAT As Integer
    Public is확인인쇄 As Boolean
    Public is강제MeFocus As Boolean
    Public 승인취소_성공_전표삭제요청 As Boolean
    ''' <summary>
    ''' The private String fields all default to Nothing. Comparing one with "" using = is True in
    ''' VB, but String.Equals or reading .Length on it is not safe until it is assigned.
    ''' </summary>
    Private mHONG As String
    Private sValue2 As String
    Private sValue3 As String
    Private sValue4 As String
    Private sValue5 As String
    Private sValue6 As String
    ''' <summary>
    ''' Private flags start at False. Nothing in these declarations resets them, so a flag set once
    ''' stays set until code clears it.
    ''' </summary>
    Private b단가변경가능 As Boolean
    Private bt품목_OK As Boolean
    Private sValue7 As String
    Private sValue8 As String
    Private sValue9 As String
    Private sValue10 As String
    Private 셋트포장처리중 As Boolean
    Private is사원수수료 As Boolean
    Private is다음행대기 As Boolean
    Private m입력잠금 As Boolean
    Private flag7 As Boolean
    Private nValue1 As Integer
    ''' <summary>
    ''' System.Drawing.Color is a structure, so these fields start as Color.Empty, not as Black.
    ''' Color.Empty.IsEmpty is True, and it paints as fully transparent.
    ''' </summary>
    Private color1 As System.Drawing.Color
    Private color2 As System.Drawing.Color
    Private nValue2 As Integer
    Private nValue3 As Integer
    Private flag8 As Boolean
    Private flag9 As Boolean
    Private flag10 As Boolean
    Private flag11 As Boolean
    Private flag12 As Boolean
    Private flag13 As Boolean
    ''' <summary>
    ''' These are not WithEvents, so their events cannot use Handles. They share one field each, so
    ''' a new command or reader assigned here replaces the previous reference without closing it.
    ''' </summary>
    Private CCM As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' An open OleDbDataReader keeps its connection busy until Close or Dispose is called. Another
    ''' reader cannot run on that connection while this one is open.
    ''' </summary>
    Private CRD As System.Data.OleDb.OleDbDataReader
    Private nValue4 As Integer
    Private sValue11 As String
    Private flag14 As Boolean
    Private flag15 As Boolean
    ''' <summary>
    ''' Arrays declared without a size are Nothing, not empty. Reading .Length or an element before
    ''' assignment throws NullReferenceException, while UBound on Nothing throws
    ''' ArgumentNullException.
    ''' </summary>
    Private is단축입력Array As String() = New String() {}
    Private sValue12 As String
    Private sValue13 As String
    Private sValue14 As String
    Private intArray1 As Integer()
    ''' <summary>
    ''' ImeMode values select the input method state for a control, for example Hangul, Alpha or
    ''' Off. Four separate values are kept, so each can be restored to a different control.
    ''' </summary>
    Private imeMode1 As System.Windows.Forms.ImeMode
    Private imeMode2 As System.Windows.Forms.ImeMode
    Private imeMode3 As System.Windows.Forms.ImeMode
    Private imeMode4 As System.Windows.Forms.ImeMode
    Private sValue15 As String
    Private sValue16 As String
    Private sValue17 As String
    Private flag16 As Boolean
    Private flag17 As Boolean
    Private flag18 As Boolean
    Private flag19 As Boolean
    Private flag20 As Boolean
    ''' <summary>
    ''' A DateTime field starts at DateTime.MinValue, not Nothing. Comparing it against a real date
    ''' never fails, but an unset value sorts before every real date.
    ''' </summary>
    Private dateValue1 As System.DateTime
    ''' <summary>
    ''' calendar is Nothing until an instance is assigned, and it is not WithEvents, so its events
    ''' would need AddHandler.
    ''' </summary>
    Private calendar As C달력
    Private nValue5 As Integer
    Private nValue6 As Integer
    Private nValue7 As Integer
    Private nValue8 As Integer
    ''' <summary>
    ''' SerialPort's DataReceived event is raised on a worker thread, so handlers must marshal to
    ''' the UI thread with Invoke before touching controls. These fields are not WithEvents, so
    ''' handlers must be attached with AddHandler.
    ''' </summary>
    Private serialPort1 As System.IO.Ports.SerialPort
    Private serialPort2 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' Not WithEvents, so events on this TextBox can only be wired with AddHandler. Each AddHandler
    ''' must have a matching RemoveHandler, or the same handler runs more than once.
    ''' </summary>
    Private editTextBox As System.Windows.Forms.TextBox
    Private flag21 As Boolean
    ''' <summary>
    ''' Three more untyped ArrayLists alongside list1. All are Nothing until created, and they hold
    ''' Object items that need casting when read.
    ''' </summary>
    Private list1 As System.Collections.ArrayList
    ''' <summary>
    ''' A second String array, also Nothing until assigned, separate from textArray1.
    ''' </summary>
    Private textArray2 As String()
    Private sValue18 As String
    Private sValue19 As String
    Private list2 As System.Collections.ArrayList
    Private list3 As System.Collections.ArrayList
    Private list4 As System.Collections.ArrayList
    Private sValue20 As String
    Private flag22 As Boolean
    Private flag23 As Boolean
    ''' <summary>
    ''' Integer scratch fields default to 0, so an index stored here points at the first row or
    ''' column until it is assigned.
    ''' </summary>
    Private nValue9 As Integer
    Private nValue10 As Integer
    Private nValue11 As Integer
    Private nValue12 As Integer
    Private sValue21 As String
    Private nValue13 As Integer
    Private sValue22 As String
    Private sValue23 As String
    ''' <summary>
    ''' The last private string, Nothing by default like the rest.
    ''' </summary>
    Private sValue24 As String
End Class
