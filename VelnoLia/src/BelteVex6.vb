Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Threading
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Web
Imports FarPoint.Win.Spread.CellType


Partial Public Class BelteVex6
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any handler that names it in a Handles clause is
    ''' attached and detached automatically whenever the field is assigned. Friend access lets other
    ''' code in the same assembly reach the control directly.
    ''' </summary>
    Friend WithEvents rd판매금액 As System.Windows.Forms.RadioButton
    Friend WithEvents rd판매수량 As System.Windows.Forms.RadioButton
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents lb에서 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents rd거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents rd품목 As System.Windows.Forms.RadioButton
    Friend WithEvents rd연별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd일별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd월별 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the form's own thread, so a Tick handler can
    ''' update labels and the progress bar without marshaling.
    ''' </summary>
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is a non-nullable DateTime, so these two pickers always hold a date and
    ''' never supply an empty bound.
    ''' </summary>
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb기준 As System.Windows.Forms.GroupBox
    Friend WithEvents gb품목범위 As System.Windows.Forms.GroupBox
    Friend WithEvents gb세로축 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래처범위 As System.Windows.Forms.GroupBox
    Friend WithEvents tb연별제목 As System.Windows.Forms.TextBox
    Friend WithEvents tb일별제목 As System.Windows.Forms.TextBox
    Friend WithEvents tb월별제목 As System.Windows.Forms.TextBox
    Friend WithEvents ck수량소수생략 As System.Windows.Forms.CheckBox
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ck순위처리 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Unlike the Dim fields, which are Private to the class, this one is Public. It stays Nothing
    ''' until something assigns it.
    ''' </summary>
    Public mDate As String
    Dim strPW As String
    Dim strDB As String
    Dim bt_Click As Boolean

    ''' <summary>
    ''' Windows Forms controls must not be touched from a worker Thread. Any control update made
    ''' from it has to go through Invoke or BeginInvoke on the form's thread.
    ''' </summary>
    Dim t1 As Thread
    ''' <summary>
    ''' Integer fields start at zero and Boolean fields at False until the form's code assigns them.
    ''' </summary>
    Dim RowCount As Integer
    Dim Breaker As Boolean

    Dim SameChk As Integer
    Dim SaveProID As String
    Dim SaveWareID As String
    Dim CountRow As Integer
    Dim Meas As Integer


    '시트에 항목 번호 적으면 배열에 담아서 출력하게...
    Dim arrNum() As String

    '텍스트 처리 변수
    Dim strTab As String

    Dim Mat_Price As Integer
    Dim intCol As Integer
    Dim intRow As Integer

    Dim kTab As String

    ''' <summary>
    ''' Each DataTable field is Nothing until a table is created or assigned, so using it earlier
    ''' throws NullReferenceException.
    ''' </summary>
    Dim aTable As DataTable
    Dim bTable As DataTable
    Dim cTable As DataTable

    Dim strDate1 As String
    Dim strDate2 As String
    Dim strOrder As String

    Dim str제목연 As String
    Dim str제목월 As String
    Dim str제목일 As String

    Dim strCMD As String
    Dim QtyGbn As String

    ''' <summary>
    ''' Arrays declared without bounds are Nothing until created or ReDim'd, so reading an element
    ''' or Length before that throws NullReferenceException.
    ''' </summary>
    Dim arrMain As String()
    Dim arrTotalData As Decimal()

    Dim fPrint As frmPRINT

    Dim strDANGA As String
    Dim strQty As String
    Dim Tstr As String
    Dim Tstr2 As String
    Dim CENA As String
    Dim CNM As String
    Dim DPS As String

    Dim arrPro() As String
    Dim arrTotal() As String

    Dim IsColorMat As String


    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method when Just My Code is enabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag limits the release of components to an explicit Dispose call rather
        ' than the finalizer path. The Nothing check covers a form whose designer created no
        ' component container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose always runs last, after the components, so the form's handle and child
        ' controls are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
