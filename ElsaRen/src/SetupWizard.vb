Imports Microsoft.Win32
Imports ElsaRen.DAL

Imports System.Management
Imports System.Net.Mail

Imports System.Text
Imports System.Threading
'''자료실:http://support.microsoft.com/kb/315431

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SetupWizard
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All these controls are declared WithEvents, so any method whose Handles clause names one of
    ''' these fields is attached when the field is assigned, and assigning a different control to
    ''' the field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents WizardPage10 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
    ''' <summary>
    ''' pBar and pbarSUB are standard ProgressBars, so any Value written to them must stay between
    ''' Minimum and Maximum (0 and 100 unless set otherwise), or the setter throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lb테이블 As System.Windows.Forms.Label
    Friend WithEvents pbarSUB As System.Windows.Forms.ProgressBar
    Friend WithEvents WizardPage9 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons that sit in the same container exclude each other, so only one button in each
    ''' such set can be checked at a time.
    ''' </summary>
    Friend WithEvents rdServer As System.Windows.Forms.RadioButton
    Friend WithEvents rdErp As System.Windows.Forms.RadioButton
    Friend WithEvents rdLite As System.Windows.Forms.RadioButton
    Friend WithEvents WizardPage8 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents ck인터넷팩스 As System.Windows.Forms.CheckBox
    Friend WithEvents WizardPage7 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a TextBox, not a Label, despite the lb prefix, so the folder is read from and
    ''' written to its Text.
    ''' </summary>
    Friend WithEvents lbMDB폴더 As System.Windows.Forms.TextBox
    Friend WithEvents btMDB폴더 As System.Windows.Forms.Button
    Friend WithEvents WizardPage6 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cb클라우드 As System.Windows.Forms.ComboBox
    Friend WithEvents tb데이타소스 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents tb데이타베이스 As System.Windows.Forms.TextBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents WizardPage5 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents rdMSSQL As System.Windows.Forms.RadioButton
    Friend WithEvents rdMDB As System.Windows.Forms.RadioButton
    Friend WithEvents WizardPage4 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents rd서버 As System.Windows.Forms.RadioButton
    Friend WithEvents rd2007 As System.Windows.Forms.RadioButton
    Friend WithEvents rd라이트 As System.Windows.Forms.RadioButton
    Friend WithEvents WizardPage3 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is also a TextBox, not a Label, so the install folder is held in its Text.
    ''' </summary>
    Friend WithEvents lb설치폴더 As System.Windows.Forms.TextBox
    Friend WithEvents bt백업폴더 As System.Windows.Forms.Button
    Friend WithEvents WizardPage2 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents tb사업번호3 As System.Windows.Forms.TextBox
    Friend WithEvents tb제품번호1 As System.Windows.Forms.TextBox
    Friend WithEvents lb상호명 As System.Windows.Forms.Label
    Friend WithEvents tb사업번호2 As System.Windows.Forms.TextBox
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업번호1 As System.Windows.Forms.TextBox
    Friend WithEvents lb제품번호 As System.Windows.Forms.Label
    Friend WithEvents tb제품번호3 As System.Windows.Forms.TextBox
    Friend WithEvents tb제품번호2 As System.Windows.Forms.TextBox
    Friend WithEvents CompletionWizardPage1 As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents WizardPage1 As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WelcomeWizardPage1 As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel55 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' A Const is fixed when the code is compiled and copied into every place that uses it, so
    ''' changing the text requires a rebuild.
    ''' </summary>
    Private Const 설치버전 As String = "경영박사 설치 v190830.2"

    ''' <summary> MsgBox용 </summary>
    Public x가상시계 As Date = Now
    Public MAINWORK As String = ""

    ''' <summary>
    ''' keylockOut starts at 0 and isKeylockOut starts at False.
    ''' </summary>
    Public keylockOut As Integer = 0
    Public isKeylockOut As Boolean = False '' 키락작업 종료여부
    ''' <summary>
    ''' A non-generic Stack stores Object, so popped items must be cast back, and calling Pop or
    ''' Peek on an empty stack throws InvalidOperationException.
    ''' </summary>
    Private stack1 As New Stack


    ''' <summary>
    ''' The which fields all start as empty strings, so a VB = "" test on any of them is True until
    ''' a value is assigned.
    ''' </summary>
    Private which제품 As String = "" ''' 구입제품(레벨)
    Private which제품2 As String = "" ''' 구입제품(종류)
    Private which제품2_1 As String = "" ''' 구입제품-서버+클라언트할경우(종류)
    Private which데모 As String = "" ''' 구입제품(데모)
    Private which키락 As String = ""  ''' 키락제품
    Private whichDB As String = ""
    ''' <summary>
    ''' Declared without an As clause, this field is typed Object and starts out holding a boxed
    ''' False.
    ''' </summary>
    Private is전환clicked = False ''' WizardPage4에서 라이트,2007제품 전환에 의한 방문인지 저장.
    Private 사업번호added As String = ""
    Private 전화번호added As String = ""
    Private is서버오류 As Boolean = False
    Private which키락제품 As String = ""

    ''' <summary>
    ''' Class-level Dim is Private, and this single builder is shared by the whole form, so it keeps
    ''' whatever was appended earlier unless it is cleared before reuse.
    ''' </summary>
    Dim nStrBuilder As New StringBuilder

    ''' <summary>
    ''' n키락 starts at 0 and only changes when code assigns it.
    ''' </summary>
    Private n키락 As Integer '' 스탈등 키락작업 횟수

    ''' <summary> 사업자번호 잘못되었음 </summary>
    Private is사업자번호wrong As Boolean

    ''' <summary>
    ''' Both fields are declared on one line but each gets its own "" initializer.
    ''' </summary>
    Private c제품번호 As String = "", c사업번호 As String = ""
    ''' <summary>
    ''' x서버시계 and x가상시계 hold the moment the form object was created, because field initializers run
    ''' once before the body of New, and they do not follow the clock after that.
    ''' </summary>
    Private x서버시계 As Date = Now
    Private c제품명코드 As String = ""
    ''' <summary>
    ''' n유저수 and c가상제품번호 are Integers that start at 0.
    ''' </summary>
    Private n유저수 As Integer
    Private c가상제품번호 As Integer

    Private cMacAddr As String = ""
    Private xMacAddr As String = ""
    ''' <summary>
    ''' userDPI stays 0 until code assigns it.
    ''' </summary>
    Private userDPI As Integer


    ''' <summary>
    ''' All three status flags start False.
    ''' </summary>
    Private is설치wrong As Boolean = False
    Private is설치done As Boolean = False
    Private is인터넷팩스wrong As Boolean = False

    ''' <summary>
    ''' These three connection strings have no initializer, so they are Nothing until assigned; VB's
    ''' = "" comparison still treats Nothing as equal to an empty string, but calling a member such
    ''' as Length on them throws NullReferenceException.
    ''' </summary>
    Private MDBConnStr임시 As String
    Private SQLconnStr As String
    Private SQLOLEconnSTR As String


    ''' <summary>
    ''' oThread is Nothing until a thread is created; the controls belong to the UI thread, so work
    ''' running on oThread must reach them through Invoke or BeginInvoke.
    ''' </summary>
    Private oThread As Threading.Thread
    ''' <summary>
    ''' nBar starts at 0.
    ''' </summary>
    Private nBar As Integer

    ''' <summary> 백업과정 및 다음페이지 진행을 취소 </summary>
    Private gbCancel As Boolean

    ''' <summary>
    ''' F실행폴더 has no initializer, so it is Nothing until assigned.
    ''' </summary>
    Private F실행폴더 As String
    ''' <summary>
    ''' The array holds 37 table names in a fixed order, with mixed letter case (some start with
    ''' sq), so any lookup that compares case-sensitively must match these spellings exactly.
    ''' </summary>
    Private a고정테이블 As String() = New String() {"USERSINI", "MEMOS", "ITEM", "PARTCODE", "GURAE", "SA", "sqMEMBER", _
                                                    "WOL91", "GTIT", "PRICE", "VAT", "BALJU", "SUJU", "FAX", "SERIAL", "PART", _
                                                    "EM", "ILHIS", "JUNPO", "MISUSTAT", "USENET", "PASS", "JIMOK", "sqGEJONG", "sqCFGSV", "ITSUB", "ITSUB2", _
                                                    "SAPAY2", "HAL", "USERS", "COMMANDER", "CID", "SCHEDULE", "VATITEM", "CARD", "BANK", "SILSA"}
    ''' <summary>
    ''' al테이블MDB is Nothing until an ArrayList is assigned, and its items come back as Object.
    ''' </summary>
    Private al테이블MDB As ArrayList
    Private c구입제품 As String = ""
    Private c제품명 As String = ""

    ''' <summary>
    ''' dlg설치도움말 is Nothing until a HelpInstall instance is created and assigned.
    ''' </summary>
    Private dlg설치도움말 As HelpInstall

    Public xCPU As String = ""
    ''' <summary>
    ''' aJigwon is Nothing until assigned, and because it is Public, code outside the form can
    ''' replace it.
    ''' </summary>
    Public aJigwon As ArrayList
    Public xJIGWON As String = ""
    ''' <summary>
    ''' is클라이언트 starts False.
    ''' </summary>
    Private is클라이언트 As Boolean = False

    ''' <summary>
    ''' Field initializers run before this body, then InitializeComponent creates the controls, so
    ''' every control field above stays Nothing until that call returns and must not be touched
    ''' earlier.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form disposal still runs even if disposing the
        ' components throws.
        Try
            ' disposing is False when the call comes from the finalizer, and then only the base
            ' class runs; components is Nothing when no components were ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
