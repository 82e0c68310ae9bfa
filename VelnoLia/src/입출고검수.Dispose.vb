Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 입출고검수
    Inherits ucMain

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the designer components throws.
        Try
            ' Managed components are released only when disposing is True, because on the
            ' finalizer path they may already be gone. The check skips them when the designer
            ' created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lb검수일시 As System.Windows.Forms.Label
    Friend WithEvents lb주문번호 As System.Windows.Forms.Label
    Friend WithEvents tb바코드 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래비고 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb검수비고 As System.Windows.Forms.TextBox
    Friend WithEvents bt신규 As System.Windows.Forms.Button
    Friend WithEvents bt검수량초기화 As System.Windows.Forms.Button
    Friend WithEvents bt검수완료 As System.Windows.Forms.Button
    ''' <summary>
    ''' FpItem is declared WithEvents together with its sheet lstItem, so Handles clauses in other
    ''' parts of this partial class can bind to their events.
    ''' </summary>
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Friend WithEvents lb상호 As System.Windows.Forms.Label
    Friend WithEvents lb사원 As System.Windows.Forms.Label
    Friend WithEvents lb계정 As System.Windows.Forms.Label
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Every crystalButton here is declared WithEvents, so a single handler can list several of
    ''' them in one Handles clause.
    ''' </summary>
    Friend WithEvents bt5 As VelnoLia.crystalButton
    Friend WithEvents bt100 As VelnoLia.crystalButton
    Friend WithEvents bt9 As VelnoLia.crystalButton
    Friend WithEvents bt8 As VelnoLia.crystalButton
    Friend WithEvents bt7 As VelnoLia.crystalButton
    Friend WithEvents bt1000 As VelnoLia.crystalButton
    Friend WithEvents bt6 As VelnoLia.crystalButton
    Friend WithEvents bt4 As VelnoLia.crystalButton
    Friend WithEvents bt3 As VelnoLia.crystalButton
    Friend WithEvents bt2 As VelnoLia.crystalButton
    Friend WithEvents btPLUS As VelnoLia.crystalButton
    Friend WithEvents bt1 As VelnoLia.crystalButton
    Friend WithEvents btMINUS As VelnoLia.crystalButton
    Friend WithEvents bt0 As VelnoLia.crystalButton
    Friend WithEvents btBS As VelnoLia.crystalButton
    Friend WithEvents btnFind As VelnoLia.crystalButton
    Friend WithEvents btUP As VelnoLia.crystalButton
    Friend WithEvents btCls As VelnoLia.crystalButton
    Friend WithEvents btDown As VelnoLia.crystalButton
    Friend WithEvents pnInput As ucPanelTitleH
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UcPanelTitleH1 As ucPanelTitleH
    Friend WithEvents btMinimize As VelnoLia.crystalButton
    Friend WithEvents btExit As VelnoLia.crystalButton
    Friend WithEvents ck제품자동검수 As System.Windows.Forms.CheckBox
    Friend WithEvents ck오류체크정지 As System.Windows.Forms.CheckBox
    Friend WithEvents ck검수완료숨기기 As System.Windows.Forms.CheckBox


    Private mbInq As Boolean
    Private mstrSqlInq As String

    ''' <summary>
    ''' The array stays Nothing until it is sized with ReDim or assigned, so indexing it earlier
    ''' throws a NullReferenceException.
    ''' </summary>
    Private mDataTable() As DataTable


    Private mTransChk As DataTable
    Private mbStart As Boolean
    Private mbSelectAll As Boolean

    Private mstrUpDate As String
    ''' <summary>
    ''' The command and reader are shared fields, so an open reader must be closed before the next
    ''' query reuses them on the same OleDb connection.
    ''' </summary>
    Private mCmd As OleDb.OleDbCommand
    Private mDataReader As OleDb.OleDbDataReader


    Private mOrderNumber As String
    Private mSerial As String
    Private mBarcode As String

    Private mbBarcode As Boolean


    ''' <summary>
    ''' The two ports and tbSerial are declared without WithEvents, so their events can only be
    ''' wired with AddHandler. Any handler attached that way has to be removed again when the
    ''' control is disposed.
    ''' </summary>
    Private SerialPort_1 As SerialPort
    Private SerialPort_2 As SerialPort
    Private tbSerial As TextBox

    ''' <summary>
    ''' These parallel arrays all start as Nothing. Code that walks them together has to size them
    ''' to the same length first, or an index that is valid in one can fail in another.
    ''' </summary>
    Private Warehouse() As String   '창고번호
    Private Warehouse_1() As String   '창고번호
    Private Num() As Integer       '수량
    Private Num_1() As Integer       '수량
    Private InputNum() As Integer  '입고수량
    Private InputNum_1() As Integer  '입고수량
    Private InputNum_2() As Integer  '입고수량
    Private OutputNum() As Integer '출고수량
    Private BiyoDate() As String     '비교
End Class
