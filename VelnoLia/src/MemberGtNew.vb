Imports System.IO            '//file I/O
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class MemberGtNew
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any handler declared with a Handles clause be re-attached automatically
    ''' whenever one of these fields is reassigned; each field is Nothing until it is assigned, so
    ''' no control can be touched before the constructor has called InitializeComponent.
    ''' </summary>
    Friend WithEvents bt매입처 As System.Windows.Forms.Button
    Friend WithEvents bturl입력 As System.Windows.Forms.Button
    Friend WithEvents tb메모 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck확대 As System.Windows.Forms.CheckBox
    Friend WithEvents bt사진삭제 As System.Windows.Forms.Button
    Friend WithEvents bt확대 As System.Windows.Forms.Button
    Friend WithEvents tb위치 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고4 As System.Windows.Forms.TextBox
    Friend WithEvents tb나이2 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고2 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고3 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고1 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호2 As System.Windows.Forms.TextBox
    Friend WithEvents tb주소1 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호1 As System.Windows.Forms.TextBox
    Friend WithEvents tb자녀나이 As System.Windows.Forms.TextBox
    Friend WithEvents tb결혼후 As System.Windows.Forms.TextBox
    Friend WithEvents tb생일음력 As System.Windows.Forms.TextBox
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents tb자녀수 As System.Windows.Forms.TextBox
    Friend WithEvents tb가족수 As System.Windows.Forms.TextBox
    Friend WithEvents tb나이 As System.Windows.Forms.TextBox
    Friend WithEvents tb이메일 As System.Windows.Forms.TextBox
    Friend WithEvents tb특이사항 As System.Windows.Forms.TextBox
    Friend WithEvents tb직위 As System.Windows.Forms.TextBox
    Friend WithEvents tb직책 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These two public strings have no initializer, so they start as Nothing rather than an empty
    ''' string; any code holding the form can read or set them.
    ''' </summary>
    Public c명함 As String
    Public c관리코드 As String
    ''' <summary>
    ''' This value starts at -1 rather than the Integer default of 0, so code can tell a value that
    ''' was never assigned from a zero index.
    ''' </summary>
    Public CHAIN_CUST항목추가 As Integer = -1

    ''' <summary>
    ''' The form's private state starts with these values: the two Boolean flags start False, the
    ''' status string starts empty, and the photo-save flag starts True rather than False.
    ''' </summary>
    Private is수정됨 As Boolean = False
    Private agtm As Boolean = False
    Private agtn As String = ""
    ''' <summary>
    ''' gli저장위치 and gli저장행 have no initializer, so they start at 0, and glb저장파일 starts as Nothing,
    ''' not an empty string, which matters for any comparison or length check made before it is set.
    ''' </summary>
    Private n회원번호 As Integer
    Private glb저장파일 As String
    Private agtq As Integer
    Private glb사진저장실패 As Boolean = True


    ''' <summary>
    ''' This initializer runs on every construction, before the statements in Sub New, so ConnStr
    ''' must already hold a usable value by then; creating an OleDbConnection does not open it, so
    ''' nothing touches the database yet.
    ''' </summary>
    Dim conn자료 As OleDbConnection = New OleDbConnection(ConnStr)

    ''' <summary>
    ''' These ADO.NET objects are only declared here and stay Nothing until assigned. An
    ''' OleDbCommandBuilder attached to an adapter generates the insert, update and delete commands
    ''' from the adapter's select command, so the select must return key columns for updates to
    ''' work.
    ''' </summary>
    Dim cmd자료 As System.Data.OleDb.OleDbCommand
    Dim cb자료 As System.Data.OleDb.OleDbCommandBuilder

    Dim dt자료 As System.Data.DataTable
    Dim da자료 As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Like the other Boolean fields, agtx defaults to False, and the constructor sets it again.
    ''' </summary>
    Dim agtx As Boolean

    Private gl이전ImeMode As System.Windows.Forms.ImeMode

    ''' <summary>
    ''' InitializeComponent must run first: it builds the controls and sets the form's size, and
    ''' CenterToScreen centres using that size, so reversing the two would centre the form with the
    ''' wrong dimensions.
    ''' </summary>
    Sub New()

        InitializeComponent()
        CenterToScreen()
        i_scale = False     'mdiMain.Chk_Full

        ' agtx already defaults to False, so this assignment only makes the starting state
        ' explicit.
        agtx = False

    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is True, Dispose was called from code rather than from the finalizer, so
        ' managed objects may be released. AndAlso stops the check early when components is
        ' Nothing, which is the case if the form created no container components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so that Form releases its window handle and disposes
        ' its child controls, including every control field declared above.
        MyBase.Dispose(disposing)
    End Sub

End Class
