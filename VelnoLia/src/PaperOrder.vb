Imports VelnoLia.AutoCom.주문
Imports System.Data.OleDb

Partial Public Class PaperOrder
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

    ''' <summary>
    ''' The m치환문자열 assignments must come after InitializeComponent, and the array needs at least
    ''' four elements or index 3 throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent()를 호출한 다음 초기화 코드를 추가하십시오.
        Me.m치환문자열(0) = "#C선생님#"
        Me.m치환문자열(1) = "#C회사명#"
        Me.m치환문자열(2) = "#C회사전화#"
        Me.m치환문자열(3) = "#C회사주소#"
    End Sub


    ''' <summary>
    ''' Public so other code can set it before showing the form; it starts as False.
    ''' </summary>
    Public isPaperOrder1510호출 As Boolean

    ' Windows Form 디자이너에서 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These reader-side fields are form-level, so every method of the class shares the same
    ''' command and reader; both start as Nothing.
    ''' </summary>
    Dim cmd As OleDb.OleDbCommand
    Dim dr As OleDb.OleDbDataReader
    Dim isCellEnd As Boolean

    ''' <summary>
    ''' The four mo fields start as empty strings rather than Nothing, so string operations on them
    ''' work before first assignment.
    ''' </summary>
    Dim mo1 As String = ""
    Dim mo2 As String = ""
    Dim mo3 As String = ""
    Dim mo4 As String = ""

    ''' <summary>
    ''' Designer components are released only on an explicit dispose (disposing True), and the base
    ''' form is always disposed.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' A form with no designer components leaves components as Nothing.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정합니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt주문 As System.Windows.Forms.Button
    Friend WithEvents bt사용회사 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' The sheet shown by the Fp spread control.
    ''' </summary>
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt계좌변경 As System.Windows.Forms.Button
    Friend WithEvents tb은행 As System.Windows.Forms.TextBox
    Friend WithEvents tb계좌 As System.Windows.Forms.TextBox
    Friend WithEvents tb예금주 As System.Windows.Forms.TextBox
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt클립보드 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt용지샘플확인 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
#End Region
End Class
