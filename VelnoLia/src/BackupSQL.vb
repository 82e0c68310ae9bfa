#Region " Imports... "
Option Strict Off
Option Explicit On 
Imports System.IO                      'Directory 관련 클래스가 있다.
Imports System.Management               '쉘관련 라이브러리
Imports System.Data.OleDb              'OleDbException 를쓰려면 포함해야함
Imports System.Text                  'StringBuilder.Append 
Imports System.Threading           '스레드(작업을중지하고 팝업을 보여주기위한)때문에 필요
Imports Microsoft.VisualBasic.Compatibility
#End Region

Partial Public Class BackupSQL : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container the designer adds non-visual components to, so that Dispose can release them all
    ''' in one call.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose; when disposing is False, the
        ' managed objects may already have been finalized.
        If disposing Then
            ' Guards against a form whose container was never created, which leaves this field
            ' Nothing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base Form always frees its window handle
        ' and other resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents fields can be named in Handles clauses, so the form's event handlers bind to
    ''' whatever control object the field holds at the time.
    ''' </summary>
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
    Friend WithEvents dlg백업폴더 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents pbarSUB As System.Windows.Forms.ProgressBar
    Friend WithEvents tmBar As System.Windows.Forms.Timer
    Friend WithEvents lb테이블 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ck백업후저장폴더열기 As System.Windows.Forms.CheckBox
    Friend WithEvents ck백업후컴퓨터끄기 As System.Windows.Forms.CheckBox
    Friend WithEvents tb데이타베이스 As System.Windows.Forms.TextBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents tb데이타소스 As System.Windows.Forms.TextBox
    Friend WithEvents cb드라이브 As System.Windows.Forms.ComboBox
    Friend WithEvents tb암호확인 As System.Windows.Forms.TextBox
    Friend WithEvents tb암호 As System.Windows.Forms.TextBox
    Friend WithEvents ck전자계산서복구포함 As System.Windows.Forms.CheckBox
    Friend WithEvents pb공지 As System.Windows.Forms.PictureBox
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents lb백업폴더 As System.Windows.Forms.Label
    Friend WithEvents bt고속백업 As System.Windows.Forms.Button
    Friend WithEvents bt백업폴더 As System.Windows.Forms.Button
    Friend WithEvents bt고속백업도움말 As System.Windows.Forms.Button
    Friend WithEvents bt백업 As System.Windows.Forms.Button
    Friend WithEvents bt복구 As System.Windows.Forms.Button
    Friend WithEvents ck압축패스워드입력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck클라우드백업 As System.Windows.Forms.CheckBox
    Friend WithEvents bt클라우드안전백업 As System.Windows.Forms.Button
    Friend WithEvents lb클라우드백업일시 As System.Windows.Forms.Label
    Friend WithEvents pnSQL As System.Windows.Forms.Panel
    Friend WithEvents pn압축패스워드 As System.Windows.Forms.Panel
    Friend WithEvents tb조건부백업암호 As System.Windows.Forms.TextBox
    Friend WithEvents CdZipNET1 As CDZipNET

    ''' <summary>
    ''' Public fields can be read and set by code outside the form.
    ''' </summary>
    Public WORK As String
    Public is작업후종료 As Boolean
    Public is긴급복구 As Boolean
    '전역변수
    Dim G디비이름 As String
    Dim G아이디 As String
    Dim G패스 As String
    Dim G데이타소스 As String
    Dim G암호화 As String
    Dim G백업특정명 As String
    ''' <summary>
    ''' Stays Nothing until an array is assigned, so it must be checked before being read.
    ''' </summary>
    Private arrRESTOREFILES() As String
    ''' <summary>
    ''' An ArrayList must be created with New before Add is called on it.
    ''' </summary>
    Private aryBACKUPSQL As ArrayList
    Private aryBACKUPSP As ArrayList
    ''' <summary>
    ''' Windows Forms controls may only be touched from the thread that created them, so a worker
    ''' thread held here must marshal control updates through Invoke.
    ''' </summary>
    Private th작업스레드 As Thread
    ''' <summary>
    ''' Starts at zero.
    ''' </summary>
    Private iTH복구작업상태 As Integer
    Private b작업취소 As Boolean
    Private b알리기팝업NO As Boolean
    Private Gstr비동기호출시점 As String
    Private Gstr암호화시점 As String
    Private Gstr암호화상태초기화시점 As String
    Private Gstr비동기호출타입 As String
    Private Gstr비동기telNo As String
    Private Gstr크리테오시작 As String
    Private Gcon As OleDb.OleDbConnection
    Private bChecked As Boolean
    Dim file_Info As System.IO.FileInfo
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this CheckBox; its events need
    ''' AddHandler.
    ''' </summary>
    Dim ck조건부백업 As CheckBox
    Dim nTest As Integer
    Dim str백업폴더명 As String
    ''' <summary>
    ''' These flags start as False until set.
    ''' </summary>
    Private b백업진행중 As Boolean
    Private b복구진행중 As Boolean
    Private b백업성공 As Boolean
    Private b무결성체크 As Boolean        ' 로그파일 생성후 0 이면 무조건 패스워드있는복원이도록
    Private b클라우드업로드_진행중 As Boolean        ' 서버별 업로드상태를 플레그로 체크해서 통보
    Private b클라우드업로드_성공 As Boolean        ' 해당경로에 파일이이전에도 존재하면 로그성과 관계없이 업로드실패로판단함.
End Class
