Imports System.Data.OleDb
Imports System.Drawing
Imports System.Threading
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form cleanup still runs if disposing the designer
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True)
            ' and only when the container exists. A finalizer call skips this branch.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container also disposes every component that was added to it.
                components.Dispose()
            End If
        Finally
            ' Base disposal runs last. It releases the window handle and the child controls after
            ' the container has been dealt with.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents tm1Sec창닫기 As System.Windows.Forms.Timer
    Friend WithEvents ctm종료 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' WithEvents lets Click handlers elsewhere attach to these menu items through Handles clauses.
    ''' </summary>
    Friend WithEvents ctm덧글팝업메뉴 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctm덧글_본문게시자 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_공개사용자표시 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_직전덧글삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm덧글글씨체 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm내덧글색상 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글바탕색상 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 파일올리기ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 도움말ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tm최소화 As System.Windows.Forms.Timer
    Friend WithEvents bt전송 As System.Windows.Forms.Button
    Friend WithEvents pn덧글 As System.Windows.Forms.Panel
    Friend WithEvents tb발신문자 As System.Windows.Forms.TextBox
    Friend WithEvents tm덧글갱신 As System.Windows.Forms.Timer
    Friend WithEvents tm100ms As System.Windows.Forms.Timer
    Friend WithEvents ctm덧글_알림음 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Items ending in 2 are separate instances from their namesakes. Each one needs its own
    ''' handler or must be listed in a shared Handles clause.
    ''' </summary>
    Friend WithEvents ctm덧글_본문게시자2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_공개사용자표시2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_직전덧글삭제2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctm응답시간 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm응답시간1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm응답시간2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_기본음 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_조용히 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_소리파일지정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm덧글_대화시각표시 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm직전덧글읽은사용자 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm직전덧글읽은사용자2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' FpSpread is the visible control, while a SheetView holds cell contents and settings such as
    ''' the imported CellType types.
    ''' </summary>
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctm알림창 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm다운로드폴더열기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctm본문공지글상단고정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pn팝업 As System.Windows.Forms.Panel
    Friend WithEvents bt팝업닫기 As System.Windows.Forms.Button
    Friend WithEvents lb팝업메시지 As System.Windows.Forms.Label
    Friend WithEvents lb긴급 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component can supply tips for any number of controls on the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Public fields can be set by whatever code creates the form. Integer starts at 0 and Boolean
    ''' starts at False.
    ''' </summary>
    Public autokey As Integer
    Public is사이즈정상모드로열기, is최초팝업_알림금지 As Boolean
    ''' <summary>
    ''' Booleans declared together on one line all start False until assigned.
    ''' </summary>
    Private aumq As Boolean
    Private is창열림음요청 As Boolean
    Private is창열림출력요청, is팝업표시요청, is팝업확인요청, is팝업확인대기, is참여종료, is본문행작성요청 As Boolean
    Private is창깜빡임요청, is마지막행이동요청, is입력지우기요청 As Boolean
    Private aunb As Integer
    Private aunc As Long
    Private aund As String
    ''' <summary>
    ''' Byte arrays start as Nothing, so reading Length before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Private aune() As Byte
    Private aunf As Image
    Private b첨부그림() As Byte
    Private aunh As String
    Private n최신글번호 As Integer
    ''' <summary>
    ''' DataTable fields stay Nothing until filled, so code reading them must check for Nothing
    ''' first.
    ''' </summary>
    Private dt메모 As DataTable
    Private aunk, s수신자명단, s올린파일명, aunn As String
    Private s이전전체메모, s이전전체문자들, s새글제목, aunr As String
    Private auns, dt덧글 As DataTable
    Private s직전덧글 As String
    Private s직전덧글읽은사람 As String
    Private n직전덧글번호 As Integer
    Private s최신글작성자, auny, aunz As String
    Private a사번목록() As String
    Private a사번색상() As System.Drawing.Color
    Private auoc, auod, is덧글로드중, auof As Boolean
    ''' <summary>
    ''' A Thread instance can be started only once, so rerunning the work needs a new Thread stored
    ''' here. Code on that thread must marshal to the UI thread before touching controls.
    ''' </summary>
    Private th덧글로드 As System.Threading.Thread
    ''' <summary>
    ''' FormWindowState defaults to Normal, whose value is 0.
    ''' </summary>
    Private auoh As FormWindowState
    Private auoi As CheckBox
    Private auoj As TextBox
    Private fp컬럼유틸 As fp유틸
    ''' <summary>
    ''' Font objects hold GDI resources and implement IDisposable. These start as Nothing.
    ''' </summary>
    Private auol, auom, auon As Font
    Private auoo As Integer
End Class
