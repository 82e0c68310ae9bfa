Imports DzNet
Imports System.Threading
Imports System.Data.OleDb

Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form
#Region "#변수선언"
#Region "######## 디자이너생성코드 ########"
    ''' <summary>
    ''' Designer container for non-visual components. Dispose releases everything registered with it
    ''' in one call, so a component added to it needs no separate cleanup.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents bt전체 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb시작행 As System.Windows.Forms.ComboBox
    Friend WithEvents bt엑셀불러오기 As System.Windows.Forms.Button
    ''' <summary>
    ''' Fp외부S is the SheetView behind the Fp외부 spread; rows and cells are read and written through
    ''' the sheet view, while the FpSpread control only displays it. fp and fpS are the same kind of
    ''' pair.
    ''' </summary>
    Friend WithEvents Fp외부S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt전표생성 As System.Windows.Forms.Button
    Friend WithEvents Fp외부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ck전표번호자동부여 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전표날짜자동부여 As System.Windows.Forms.CheckBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents cb기본계정 As System.Windows.Forms.ComboBox
    Friend WithEvents bt핸디터미널변환 As System.Windows.Forms.Button
    Friend WithEvents ck단가변환 As System.Windows.Forms.CheckBox
    Friend WithEvents cb단가등급 As System.Windows.Forms.ComboBox
    Friend WithEvents gb핸디터미널 As System.Windows.Forms.GroupBox
    Friend WithEvents tb시작번호 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbPer As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gb기본사항 As System.Windows.Forms.GroupBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents DT900 As System.Windows.Forms.Button
    Friend WithEvents ck입고가생략 As System.Windows.Forms.CheckBox
    Friend WithEvents ckSet처리 As System.Windows.Forms.CheckBox
    Friend WithEvents rdtab변환오류 As System.Windows.Forms.RadioButton
    Friend WithEvents rdtab변환가능 As System.Windows.Forms.RadioButton
    Friend WithEvents rdtab전체 As System.Windows.Forms.RadioButton
    Public WithEvents bt새로고침 As System.Windows.Forms.Button
    ''' <summary>
    ''' Old-style ContextMenu; the four MenuItems below are its entries.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm거래처검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목검색 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목추가 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ckDT900파일열기 As System.Windows.Forms.CheckBox
#End Region
    ''' <summary>
    ''' Code running on this thread must marshal any control update back to the UI thread, because
    ''' Windows Forms controls may only be touched from the thread that created them.
    ''' </summary>
    Dim thr As Thread
    Dim CheckTime As Integer
    Dim timeck As Boolean
    Dim TimeCnt As Integer
    Dim EDI거래처 As String
    Dim dataidx As String
    Dim svDir As String
    ''' <summary>
    ''' Declared without a size, so these arrays are Nothing until ReDim or assignment, and indexing
    ''' them before that throws.
    ''' </summary>
    Dim EDIColtxt() As String
    Dim EDIColnum() As Integer
    Dim 부서코드 As String
    Dim 사원코드 As String
    Dim Barcode As Integer
    Dim 기본부가세 As String
    ''' <summary>
    ''' An open OleDbDataReader keeps its connection busy, so xdr must be closed before another
    ''' command runs on the same connection.
    ''' </summary>
    Dim cmdEDI As OleDbCommand
    Dim xdr As OleDbDataReader
    ''' <summary>
    ''' Each DataTable has a matching DataView. A view filters and sorts its table's rows without
    ''' copying them and reflects later changes to that table.
    ''' </summary>
    Dim dt거래처 As DataTable
    Dim dt품목 As DataTable
    Dim dt창고 As DataTable
    Dim 거래처Cache As DataView
    Dim 품목코드Cache As DataView
    Dim dv창고 As DataView
    Dim xda As OleDbDataAdapter
    ''' <summary>
    ''' One Dim with several names gives every name the same type, so all nine are Integer.
    ''' </summary>
    Dim Max전표일련번호, Max전표번호, Max순서, UP, DN, YN, TH, ColCNT, k As Integer
    ''' <summary>
    ''' Decimal keeps base-10 amounts exact, so sums of prices and tax carry no binary rounding
    ''' error.
    ''' </summary>
    Dim UHD, HAP, TAX, TSUM As Decimal
    Dim 적요추가, 카드번호, 사업장코드 As String
    ''' <summary>
    ''' ArrayList is untyped: its items come back as Object and must be cast, and the field stays
    ''' Nothing until a list is created.
    ''' </summary>
    Dim 작성직원 As ArrayList
    Dim ColInfo As Fp유틸
    Dim colMap As Fp유틸
    Dim 미리등록적용 As Boolean
    Dim m미리등록처리 As Boolean

    Dim 원본파일 As ArrayList

    Dim Min회계년도 As String

#End Region

    ''' <summary>
    ''' disposing is True when called through Dispose() and False from the finalizer. Managed
    ''' components are released only in the first case, and the base call always runs so the form's
    ''' own controls and handle are freed too.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
