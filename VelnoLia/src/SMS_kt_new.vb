#Region " Option "
Option Explicit On 
Option Strict On
#End Region

Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.win

Imports System.ComponentModel



Imports System.Threading
Imports System.Management          'HDD정보를 얻는데 사용된다.

Imports System.Web            'mail
Imports System.Web.Mail        'mail


Imports System.Security
Imports System.Security.Permissions
Imports System.ServiceProcess
Imports System.Windows.Forms

Imports ktpc.cls


Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form

    ' Form은 Windows Form 디자이너에 필요합니다.
    Private components As IContainer

    ''' <summary>
    ''' Declares the controls and working state of a Windows Forms dialog and releases its
    ''' designer-created components when the form is disposed. The class is Partial, so every field
    ''' here is shared by all parts of it. Controls are held in Friend WithEvents fields, so
    ''' handlers bound with Handles clauses follow whatever instance is assigned, and reassigning a
    ''' field moves those handlers to the new object. Timers, spreadsheet grids, a context menu, a
    ''' tray notification icon and an ActiveX host control sit alongside Private fields holding
    ''' numbers, strings, flags, counters and lists. Dispose frees the components container only on
    ''' the disposing path, then always passes the call on to the base Form.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Windows 폼 디자이너를 사용하여 수정할 수 있습니다.  
    ' 코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents tmxSMS메시지 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tmF인증 As System.Windows.Forms.Timer
    Friend WithEvents cb등록전화 As System.Windows.Forms.ComboBox
    Friend WithEvents bt전화선택 As System.Windows.Forms.Button
    Friend WithEvents tb전화걸기1 As System.Windows.Forms.TextBox
    Friend WithEvents bt전화1 As System.Windows.Forms.Button
    ''' <summary>
    ''' FpSpread is the grid control itself, while the SheetView fields in this list hold individual
    ''' sheets displayed inside such grids.
    ''' </summary>
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstitem As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb전화걸기2 As System.Windows.Forms.TextBox
    Friend WithEvents bt전화2 As System.Windows.Forms.Button
    Friend WithEvents bt안서비스도움말 As System.Windows.Forms.Button
    Friend WithEvents tmCID읽기DB As System.Windows.Forms.Timer
    Friend WithEvents bt거래표입력 As System.Windows.Forms.Button
    Friend WithEvents bt발신자정보초기화 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt번호추가 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb수신처메모 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고사항메모 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fp메시지 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt가변항목미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt열기 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents lb송신건수 As System.Windows.Forms.Label
    Friend WithEvents Fp메시지S As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb거래처정보 As System.Windows.Forms.TextBox
    Friend WithEvents Fp최근거래 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp최근거래S As FarPoint.Win.Spread.SheetView
    Friend WithEvents lb선택거래처 As System.Windows.Forms.Label
    Friend WithEvents bt주문서입력 As System.Windows.Forms.Button
    Friend WithEvents txtUserMsg As System.Windows.Forms.TextBox
    Friend WithEvents bt메뉴 As System.Windows.Forms.Button
    ''' <summary>
    ''' Menu items declared WithEvents raise Click to their own handlers, and the ContextMenu
    ''' appears only when code shows it or it is attached to a control's ContextMenu property.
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
    Friend WithEvents bt재로그인 As System.Windows.Forms.Button
    Friend WithEvents gbCID As System.Windows.Forms.GroupBox
    Friend WithEvents bt다시쓰기 As System.Windows.Forms.Button
    Friend WithEvents bt문자일괄발송 As System.Windows.Forms.Button
    Friend WithEvents tb휴대폰번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb발신전화콜백 As System.Windows.Forms.TextBox
    Friend WithEvents bt1건미리보기 As System.Windows.Forms.Button
    Friend WithEvents bt송신 As System.Windows.Forms.Button
    Friend WithEvents bt패스워드 As System.Windows.Forms.Button
    Friend WithEvents bt아이디 As System.Windows.Forms.Button
    Friend WithEvents ck80자초과복수전송 As System.Windows.Forms.CheckBox
    Friend WithEvents lb글자수 As System.Windows.Forms.Label
    Friend WithEvents tb전달내용 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm메시지숨기기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm자동갱신 As System.Windows.Forms.MenuItem
    Friend WithEvents cb읽을날짜수 As System.Windows.Forms.ComboBox
    Friend WithEvents bt견적입력 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents lb지역번호 As System.Windows.Forms.Label
    Friend WithEvents tb강제지역번호 As System.Windows.Forms.TextBox
    Friend WithEvents bt대량SMS As System.Windows.Forms.Button
    ''' <summary>
    ''' This is a generated wrapper around an ActiveX control, so the COM component must be
    ''' registered on the machine and the form must run on a single-threaded apartment thread for
    ''' the control to load.
    ''' </summary>
    Friend WithEvents AxKTPCBizX1 As AxKTPCBizLib.AxKTPCBizX
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm회선청약 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm회원가입 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm비밀번호찾기 As System.Windows.Forms.MenuItem

    Private frm환경 As util.C폼환경

    ''' <summary>
    ''' Integer fields such as this one start at 0 and String fields start as Nothing until code
    ''' assigns them, so any reader must allow for those starting values.
    ''' </summary>
    Private prv수신처번호 As Integer
    Private prv수신처이름 As String

    Private prv거래처번호 As Integer
    Private prv거래처이름 As String

    ''' <summary>
    ''' The DataTable field starts as Nothing, so it must be assigned before its rows are read or a
    ''' NullReferenceException follows.
    ''' </summary>
    Private dt수신처목록 As DataTable
    Private prv발신전화 As String

    Private bm등록 As Boolean   '메시지 등록 상태
    Private fp_ As fp유틸       '그리드 제어 변수
    Private fp_item As fp유틸       '그리드 제어 변수

    Private prv품목번호 As Integer
    Private prv상태표현 As Integer
    Private prv거래전체년월 As Integer
    Private prv메시지타입 As String

    ''' <summary>
    ''' An ArrayList stores its items as Object, so with Option Strict On each element must be cast
    ''' explicitly when it is read back.
    ''' </summary>
    Private arr_결과문자권별 As ArrayList

    Private ck_등록 As Boolean
    Private ck_Exe_정상 As Boolean
    Private ck_KTPC_Server_정상 As Boolean

    ''' <summary>
    ''' This total is an Integer, and Visual Basic checks integer overflow by default, so a sum past
    ''' Integer.MaxValue would raise OverflowException rather than wrap around.
    ''' </summary>
    Private prv전체송신메시지byte수 As Integer

    Private 메시지1 As String
    Private 메시지2 As String
    Private 메시지3 As String
    Private 메시지4 As String

    ''' <summary>
    ''' Both counters start at zero, and nothing in this declaration resets them, so any reset has
    ''' to be done by the code that uses them.
    ''' </summary>
    Private count_FP마스터키입력후 As Integer
    Private count_ck발송확인후 As Integer

    Private Prv아이디decode후 As String
    Private bln_ID중복확인 As Boolean
    Private bln중복가입 As Boolean

    Private arr_결과식별코드_권별 As String

    Private prv대체_단가 As String
    Private prv대체_과세 As String
    Private prv대체_공급가액 As String
    Private prv대체_부가세 As String
    Private prv대체_총금액 As String

    Private strCIC상태 As String

    ''' <summary>
    ''' This is a second ArrayList separate from arr_결과문자권별, and it also starts as Nothing until it
    ''' is created.
    ''' </summary>
    Private arr_결과문자권별_O As ArrayList

    Private prv문구체크건수 As Integer

    ''' <summary>
    ''' These fields are Protected rather than Private, so forms derived from this class can read
    ''' and set these flags and strCONCaller directly.
    ''' </summary>
    Protected bLogin As Boolean
    Protected bConnect As Boolean
    Protected bAlreayLogined As Boolean 'CIC가 로그인 되어 있는지...
    Protected strCONCaller As String
    Protected bCONCalling As Boolean

End Class
