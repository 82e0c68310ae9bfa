Option Strict Off
Imports System.Management
Imports dzNet
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports System.Net.Json



Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components registered at design time; Dispose releases it only when disposing is True
    ''' and it was assigned, so a form that never filled it skips that step.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses bind handlers to these controls, and Friend lets other code
    ''' in the same assembly read and change them directly.
    ''' </summary>
    Friend WithEvents gb설치폴더 As System.Windows.Forms.GroupBox
    Friend WithEvents lb설치폴더 As System.Windows.Forms.TextBox
    Friend WithEvents bt백업폴더 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents gb데이타베이스 As System.Windows.Forms.GroupBox
    Friend WithEvents rdMSSQL As System.Windows.Forms.RadioButton
    Friend WithEvents rdMDB As System.Windows.Forms.RadioButton
    Friend WithEvents gbMDB설치폴더 As System.Windows.Forms.GroupBox
    Friend WithEvents lbMDB폴더 As System.Windows.Forms.TextBox
    Friend WithEvents btMDB폴더 As System.Windows.Forms.Button
    Friend WithEvents bt서버테스트 As System.Windows.Forms.Button
    Friend WithEvents gbMSSQL설치위치 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents tb데이타소스 As System.Windows.Forms.TextBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb데이타베이스 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lb테이블 As System.Windows.Forms.Label
    Friend WithEvents pbarSUB As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update the progress
    ''' bars and labels without marshalling.
    ''' </summary>
    Friend WithEvents tmBar As System.Windows.Forms.Timer
    ''' <summary>
    ''' Both folder dialogs return a path only when the user confirms; a cancelled dialog leaves
    ''' SelectedPath unchanged.
    ''' </summary>
    Friend WithEvents dlg설치폴더 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents dlgMDB폴더 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rd경영박사ERP As System.Windows.Forms.RadioButton
    Friend WithEvents rd경영박사ERP클라이언트 As System.Windows.Forms.RadioButton
    Friend WithEvents gb제품번호 As System.Windows.Forms.GroupBox
    Friend WithEvents tb제품번호3 As System.Windows.Forms.TextBox
    Friend WithEvents tb제품번호2 As System.Windows.Forms.TextBox
    Friend WithEvents tb제품번호1 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업번호1 As System.Windows.Forms.TextBox
    Friend WithEvents lb사업번호 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents gb제품선택 As System.Windows.Forms.GroupBox
    Friend WithEvents ck개인용 As System.Windows.Forms.CheckBox
    Friend WithEvents tb사업번호3 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업번호2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private alki As String
    Private alkj As String
    Private alkk As String
    ''' <summary>
    ''' Controls on this form belong to the UI thread, so code running on this thread must go
    ''' through Invoke or BeginInvoke to touch them.
    ''' </summary>
    Private alkl As System.Threading.Thread
    Private alkm As Integer
    Private alkn As Boolean
    Private alko As String
    Private alkp() As String
    ''' <summary>
    ''' ArrayList stores items as Object; with Option Strict Off, reading them into typed variables
    ''' converts at run time and fails then, not at compile time, if a type does not match.
    ''' </summary>
    Private alkq As ArrayList
    Private alkr As String
    Private alks As String
    Private alkt As String
    Private alku As Integer
    Private alkv As String
    Private alkw As Integer
    Private alkx As String
    Private alky As String
    Private alkz As HelpInstall

    ''' <summary>
    ''' These three are public fields, not properties, so any code holding the form can overwrite
    ''' them with no check.
    ''' </summary>
    Public xCPU As String
    Public aJigwon As ArrayList
    Public xJIGWON As String

    Private alla As Boolean
    Private allb As String
    ''' <summary>
    ''' Until assigned, this holds the default Date value, so code comparing against it should treat
    ''' that value as unset.
    ''' </summary>
    Private allc As Date

    ''' <summary>
    ''' Releasing the form's own components before calling the base Dispose lets the base teardown
    ''' run last; when disposing is False, as on the finalizer path, managed objects are left alone.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
