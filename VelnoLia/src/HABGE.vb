Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class HABGE
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the designer-defined controls through InitializeComponent, so every WithEvents
    ''' control field below exists once the constructor returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    '폼에서 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so the components container is
        ' released then and skipped on the finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form's Dispose always runs last, whichever path was taken.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    'Code Editor를 사용하여 수정하지 마십시오.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' These NumericUpDown year and month pickers come in pairs, with 11 and 12 under GroupBox1 and
    ''' 21 and 22 under GroupBox2.
    ''' </summary>
    Friend WithEvents tbYear11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbYear12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbYear21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbYear22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These four radio buttons select which statement is produced.
    ''' </summary>
    Friend WithEvents rd시산표 As System.Windows.Forms.RadioButton
    Friend WithEvents rd대차대조표 As System.Windows.Forms.RadioButton
    Friend WithEvents rd손익계산서 As System.Windows.Forms.RadioButton
    Friend WithEvents rd제조원가명세서 As System.Windows.Forms.RadioButton
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This pair picks one of two layouts, and the public is계정식 flag below starts as True.
    ''' </summary>
    Friend WithEvents rd계정식 As System.Windows.Forms.RadioButton
    Friend WithEvents rd보고식 As System.Windows.Forms.RadioButton
    Friend WithEvents gb시산표조건 As System.Windows.Forms.GroupBox
    Friend WithEvents gb대차대조표조건 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each FpSpread control is paired with the SheetView field that follows it, giving three
    ''' separate grids.
    ''' </summary>
    Friend WithEvents myfp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps As FarPoint.Win.Spread.SheetView
    Friend WithEvents myfp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents myfp3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents ck재무상태표 As System.Windows.Forms.CheckBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    ''' <summary>
    ''' These OleDb objects and the sql string are shared by every method of the partial class, so a
    ''' reader left open affects later queries on the same connection.
    ''' </summary>
    Dim vru As System.Data.OleDb.OleDbConnection
    Dim cmd회계 As System.Data.OleDb.OleDbCommand
    Dim vrw As System.Data.OleDb.OleDbCommandBuilder
    Dim rd회계 As System.Data.OleDb.OleDbDataReader
    Dim sql As String
    Dim dk1234 As String
    Dim 전년도월1 As String '여기서 전년도월은 인쇄할때 인쇄내용에 들어가는 연월
    Dim 당년도월1 As String
    Dim 전년도월2 As String
    Dim 당년도월2 As String
    Dim 코드1234 As String
    Dim 코드123 As String
    Dim 코드전체 As String
    Dim rowprint As Integer '수기로 인쇄할 때 총 몇행이 있는지 '
    Dim row3总 As Integer '보고식 손익계산서 로우값 설정
    Dim col1, col2 As Integer
    Dim vsl As ArrayList
    Dim n현재행 As Decimal
    ''' <summary>
    ''' This field holds a frmPRINT instance.
    ''' </summary>
    Dim frmPUREF As frmPRINT

    ''' <summary>
    ''' Being Public with a default of 3, nMENU can be set by the caller before the form is shown.
    ''' </summary>
    Public nMENU As Integer = 3 '' 차대대조표

    Public is계정식 As Boolean = True
#End Region

End Class
