Imports System
Imports System.Exception
Imports System.Threading
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports WindowsApplication1.LormeLia.LormeLiaTableAdapters
Imports LGUBaseOpenAPILib

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that owns the form's non-control components. It stays Nothing when none are
    ''' registered, which is why Dispose tests it before disposing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#Region " Windows Form Designer generated code "

    Friend WithEvents bt242 As System.Windows.Forms.Button
    Friend WithEvents bt234 As System.Windows.Forms.Button
    Friend WithEvents bt240 As System.Windows.Forms.Button
    Friend WithEvents bt241 As System.Windows.Forms.Button
    Friend WithEvents bt239 As System.Windows.Forms.Button
    Friend WithEvents bt235 As System.Windows.Forms.Button
    Friend WithEvents lb총콜수 As System.Windows.Forms.Label
    Friend WithEvents ctm직원QnA As System.Windows.Forms.MenuItem
    Friend WithEvents ctm서비스현황 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm통화량분포 As System.Windows.Forms.MenuItem
    Friend WithEvents bt직게 As System.Windows.Forms.Button
    Friend WithEvents tm직게체크30sec As System.Windows.Forms.Timer
    Friend WithEvents ctm회계테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents bt총통화합계 As System.Windows.Forms.Button
    Friend WithEvents bt교육잔여 As System.Windows.Forms.Button
    Friend WithEvents ctm서비스메인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm일정관리 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents sbp고객공개버전 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbp직게공지 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each NotifyIcon appears in the notification area only while Visible is True and an Icon is
    ''' set. One left visible when the process ends can stay in the tray until the mouse passes over
    ''' it, so it needs to be disposed or hidden.
    ''' </summary>
    Friend WithEvents Noti고객 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Noti영업 As System.Windows.Forms.NotifyIcon
    Friend WithEvents bt연수전환 As System.Windows.Forms.Button
    Friend WithEvents ck상태 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm스크래핑테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents bt244 As System.Windows.Forms.Button
    Friend WithEvents bt243 As System.Windows.Forms.Button
    Friend WithEvents bt245 As System.Windows.Forms.Button
    Friend WithEvents lb통화대기 As System.Windows.Forms.Label
    Friend WithEvents ctm계좌조회ALDIS As System.Windows.Forms.MenuItem
    Friend WithEvents lb통화가능전체 As System.Windows.Forms.Label
    Friend WithEvents lb통화가능영업 As System.Windows.Forms.Label
    Friend WithEvents lb통화가능고객 As System.Windows.Forms.Label
    Friend WithEvents Noti원피스 As System.Windows.Forms.NotifyIcon
    Friend WithEvents tmBlink원피스 As System.Windows.Forms.Timer
#End Region

#Region "Dispose"
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method when Just My Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit call, because on the finalizer path it
            ' could reach objects that were already collected.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If

        Finally

            ' This call sits in Finally so the base Form still releases its window handle and
            ' child controls even if disposing the container throws.
            MyBase.Dispose(disposing)

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Integer fields start at 0 and Boolean fields at False. String, array, DataTable and Thread
    ''' fields start as Nothing until code assigns them.
    ''' </summary>
    Private 로그번호 As Integer
    Private 통화상태 As Integer
    Private m정수1 As Integer
    ''' <summary>
    ''' Code running on these threads must reach form controls and the ActiveX control through
    ''' Invoke or BeginInvoke, since Windows Forms controls belong to the thread that created their
    ''' handles.
    ''' </summary>
    Private m스레드1 As System.Threading.Thread
    Private 통화연결스레드 As System.Threading.Thread
    Private 상세통화연결스레드 As System.Threading.Thread
    Private 전화거는중 As Boolean
    ''' <summary>
    ''' This is a String rather than a Boolean. In Visual Basic, an unassigned String compared with
    ''' "" using = tests equal, but calling a method on it throws NullReferenceException.
    ''' </summary>
    Private 쓰기가능여부 As String
    Private m문자열1 As String
    Private m문자열2 As String
    Private m문자열3 As String
    Private m문자열4 As String
    Private m문자열5 As String
    Private 삭제할로그 As String
    Private 마지막로그 As String
    ''' <summary>
    ''' Two-dimensional Object array with no bounds until ReDim or assignment. Its elements are
    ''' late-bound, so reading them needs a conversion, and a wrongly typed value fails only at run
    ''' time.
    ''' </summary>
    Private 실시간상태(,) As Object
    ''' <summary>
    ''' Arrays declared without bounds are Nothing, so reading Length or an element before
    ''' allocation throws. ReDim without Preserve reallocates the array and clears its contents.
    ''' </summary>
    Private m버튼목록1() As System.Windows.Forms.Button
    Private m문자열목록1() As String
    Private m정수목록1() As Integer
    Private m정수목록2() As Integer
    Private m문자열목록2() As String
    Private m문자열목록3() As String
    Private m문자열목록4() As String
    ''' <summary>
    ''' Date fields start at Date.MinValue, which is a valid value and not an empty marker. Time
    ''' arithmetic against a date that was never set therefore gives a very large span instead of
    ''' failing.
    ''' </summary>
    Private m날짜목록1() As Date
    Private m문자열목록5() As String
    Private m테이블1 As System.Data.DataTable
    Private m날짜1 As Date
    Private m버튼목록2() As System.Windows.Forms.Button
    Private m버튼목록3() As System.Windows.Forms.Button
    Private m버튼목록4() As System.Windows.Forms.Button
    Private m문자열목록6() As String
    Private m문자열목록7() As String
    Private m문자열목록8() As String
    Private m문자열목록9() As String
    Private m날짜목록2() As Date
    Private m날짜2 As Date
    Private m버튼목록5() As System.Windows.Forms.Button
    Private m플래그1 As Boolean
    Private m플래그2 As Boolean
    Private m플래그3 As Boolean
    Private m플래그4 As Boolean
    Private m플래그5 As Boolean
    Private m플래그6 As Boolean
    Private m문자열6 As String
    Private m문자열7 As String
    Private m문자열8 As String
    Private m문자열9 As String
    Private m정수2 As Integer
    Private m문자열10 As String
    Private m문자열11 As String
    Private m문자열12 As String
    ''' <summary>
    ''' Long is 64-bit, so it holds values beyond Integer's range of about plus or minus 2.1
    ''' billion.
    ''' </summary>
    Private m긴정수1 As Long
    Private m정수3 As Integer
    Private m정수4 As Integer
    Private m정수5 As Integer
    Private m정수6 As Integer
    Private m정수7 As Integer
    Private m정수8 As Integer
    Private m정수9 As Integer
    Private m정수10 As Integer
    Private m정수11 As Integer
    Private m정수12 As Integer
    Private m플래그7 As Boolean
    Private m플래그8 As Boolean
    Private m플래그9 As Boolean
    ''' <summary>
    ''' Color fields start as Color.Empty, whose IsEmpty is True. Assigning it to a control's
    ''' BackColor makes the control fall back to its ambient color.
    ''' </summary>
    Private m색상1 As System.Drawing.Color
    Private m색상2 As System.Drawing.Color
    ''' <summary>
    ''' ArrayList stores items as Object, so values read back need casting and value types are boxed
    ''' on insert.
    ''' </summary>
    Private m목록1 As System.Collections.ArrayList
    Private m정수13 As Integer
    Private m스레드2 As System.Threading.Thread
    Private m플래그10 As Boolean
    ''' <summary>
    ''' DataTable fields are Nothing until they are created or assigned. Reading Rows.Count on one
    ''' that was never created throws instead of returning 0.
    ''' </summary>
    Private m테이블2 As System.Data.DataTable
    Private m테이블3 As System.Data.DataTable
    Private m테이블4 As System.Data.DataTable
    Private m테이블5 As System.Data.DataTable
    Private m테이블6 As System.Data.DataTable
    Private m문자열13 As String
    Private m문자열14 As String
    Private 자동알림 As MegaLock_LED_test

    Private m문자열목록10() As String
    Private m문자열15 As String
    Private m정수14 As Integer

End Class
