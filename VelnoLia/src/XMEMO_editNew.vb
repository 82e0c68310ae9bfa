Imports System.Data.OleDb
Imports System.ServiceProcess
Imports System.Diagnostics
Imports System.Net.Mail
Imports System.Threading
Imports dz.eref
Imports System.Web
Imports System.Management
Imports VelnoLia.MainFrameView

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees that MyBase.Dispose still runs if disposing the components
        ' container throws, so the Form's own window handle and controls are released in every
        ' case.
        Try
            ' disposing is False when the call comes from the finalizer, and managed objects must
            ' not be touched then, so only the base call runs. The Nothing check skips the
            ' container when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must stay last and run exactly once on each path. The base Form disposes its
            ' child controls and window handle, and raises the Disposed event.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctm대화창보기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm초대인사말 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm알림창 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm다운로드폴더열기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문공지글상단고정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pn팝업 As System.Windows.Forms.Panel
    Friend WithEvents bt팝업닫기 As System.Windows.Forms.Button
    Friend WithEvents lb팝업메시지 As System.Windows.Forms.Label
    Friend WithEvents ctm본문_선택글씨체 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_선택글씨색 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문_선택글씨바탕색 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb선택글씨바탕색 As System.Windows.Forms.Label
    Friend WithEvents lb선택글씨색 As System.Windows.Forms.Label
    Friend WithEvents lb선택글씨체 As System.Windows.Forms.Label
    Friend WithEvents lb긴급 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

#Region "클래스 변수선언부"
    ''' <summary>
    ''' Public so the opening code can set it before showing the form. It is an Integer while iDB자동키
    ''' is a Long: a key of 3,000,000,000 fits the Long but overflows here, because Integer stops at
    ''' 2,147,483,647, and Visual Basic's checked conversion raises OverflowException.
    ''' </summary>
    Public autokey As Integer
    ''' <summary>
    ''' Public Booleans start as False, so behaviour switched on by these three flags is off when
    ''' the opener assigns nothing.
    ''' </summary>
    Public is사이즈정상모드로열기 As Boolean
    Public is최초팝업_알림금지 As Boolean
    Public isXMEMO즉시대화요청 As Boolean
    ''' <summary>
    ''' An unassigned String is Nothing, not an empty string. Code that reads this before it is set
    ''' should treat Nothing and empty alike, for example with String.IsNullOrEmpty.
    ''' </summary>
    Public p선택된사용자 As String    '본문 참조명단에 있는 사용자
    '-------------------------------------------------------------------------------
    ' 본문의 속성
    Private is간단한화면 As Boolean   '크기변환가능여부
    Private is화면최크기 As Boolean   '크기변환가능여부
    Private is화면고정 As Boolean     '항상 화면의 최상위레이어에 유지
    Private is최소화 As Boolean       '화면의 최소화여부
    Private is본문패널_접기 As Boolean   '본문패널이 접힌상태
    Private is덧글패널_접기 As Boolean   '덧글패널이 접힌상태
    Private is디폴트_분리콘트롤바틈 As Boolean
    Private is디폴트_분리콘트롤탑 As Boolean
    Private is디폴트_분리본문바 As Boolean
    Private is디폴트_분리본문지정공개바 As Boolean
    Private is텍스트분리본문선택 As Boolean
    Private is공지글_상단에고정 As Boolean

    Private isXMEMO_확장XML리더GetData As Boolean        'XMEMO 최근 facebook 스타일 읽어올때 기본설정되어 있음
    Private i본문사진개수 As Integer
    ''' <summary>
    ''' This is a Long where the public autokey is an Integer, so moving a value from here to
    ''' autokey can overflow (see autokey).
    ''' </summary>
    Private iDB자동키 As Long
    Private s본문제목 As String
    ''' <summary>
    ''' The byte arrays and the Image fields are separate objects. Assigning one does not change the
    ''' other, so each pair must be updated together when a photo changes.
    ''' </summary>
    Private b내사진 As Byte()     '내가 발송한 사진
    Private b상대사진 As Byte()   '상대방이 발송한 사진
    ''' <summary>
    ''' System.Drawing.Image holds GDI+ resources and is IDisposable. The Dispose override above
    ''' reaches only the components container, so it does not release the images stored in these
    ''' fields.
    ''' </summary>
    Private i내사진 As System.Drawing.Image '내가 발송한 사진
    Private i상대사진 As System.Drawing.Image  '상대방이 발송한 사진
    Private b첨부파일 As Byte()        '첨부파일
    Private s첨부파일 As String      '첨부파일의 확장자를 포함한 파일명
    ''' <summary>
    ''' This is an Integer total. Adding sizes past 2,147,483,647, for example two values of
    ''' 1,200,000,000, raises OverflowException under Visual Basic's default checked arithmetic.
    ''' </summary>
    Private n첨부파일크기 As Integer      '첨부파일에는 불러온 파일사이즈 그리고 첨부한 사진 사이즈가 포함되어 있음
    ''' <summary>
    ''' A DataTable starts as Nothing until it is created. Rows or Columns must not be read before
    ''' it is assigned.
    ''' </summary>
    Private dt첨부파일 As DataTable    ' 테이블에 첨부파일 묶음
    Private s사진사이즈 As String     '첨부된 사진사이즈(본문보기 가로로 조사)
    '----------------------------------------------------------------------------------------------
    ' 대화창본문에 보여주는 항목들
    '----------------------------------------------------------------------------------------------
    Private s내가입력한제목 As String
    Private s상대가입력한제목 As String
    Private s본문글씨체 As String
    Private s공통본문글씨체 As String
    Private s내본문글씨색 As String
    Private s상대본문글씨색 As String
    Private dt본문목록 As DataTable
    Private dt덧글목록 As DataTable
    Private s첨부파일위치 As String
    Private s첨부파일이름 As String
    ''' <summary>
    ''' Numeric fields start at 0, so before assignment this reads as zero days, not as unknown.
    ''' </summary>
    Private i잔여보관일 As Integer
    Private s다운로드기본폴더 As String
    Private s파일생성시간 As String
    Private s원파일사이즈 As String
    ''' <summary>
    ''' Both arrays are Nothing until assigned. Calling Length or indexing before then throws
    ''' NullReferenceException, and an index must stay below each array's own Length.
    ''' </summary>
    Private s공개된사용자명단 As String()
    Private c사용자색 As System.Drawing.Color()
    ''' <summary>
    ''' These Boolean flags all start False. Any one that is set must be cleared explicitly, because
    ''' nothing in the declarations resets it.
    ''' </summary>
    Private b본문공개직접수정전 As Boolean
    Private b본문공개수정 As Boolean
    Private b팝업메뉴행열좌표 As Boolean
    Private b본문직전참조자개행 As Boolean
    Private 직전덧글삭제기능이용 As Boolean
    ''' <summary>
    ''' Windows Forms controls may only be used on the thread that created them. Code on this Thread
    ''' must call Invoke or BeginInvoke on the form to change a control.
    ''' </summary>
    Private Th본문패널분리 As Thread
    ''' <summary>
    ''' A FormWindowState field starts as Normal, the enum's zero value, until a state is stored in
    ''' it.
    ''' </summary>
    Private 이전창상태 As System.Windows.Forms.FormWindowState
    ''' <summary>
    ''' Both arrays start as Nothing. Entries in the menu array and in the index array stay matched
    ''' only if both are filled in the same order and to the same length.
    ''' </summary>
    Private ctm창모드 As ToolStripMenuItem()                   '창모드 메뉴의 동적로딩
    Private i창모드 As Integer()                               '창모드 설정인덱스
    Private f폰트 As fp유틸
    ''' <summary>
    ''' Font is IDisposable like Image. Replacing one of these three fields leaves the old Font to
    ''' be disposed by whichever code created it, because the Dispose override above does not reach
    ''' it.
    ''' </summary>
    Private 대표폰트설정 As System.Drawing.Font     '대표폰트
    Private 선택폰트설정 As System.Drawing.Font     '선택영역폰트
    Private 선택배경색폰트 As System.Drawing.Font     '선택바탕색폰트
    ''' <summary>
    ''' An Integer that starts at 0, unlike the Font fields, which start as Nothing. A zero here
    ''' cannot be told apart from a value that was deliberately set to zero.
    ''' </summary>
    Private In선택글씨색 As Integer                 '선택영역폰트
#End Region

End Class
