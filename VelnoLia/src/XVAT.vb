Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that the designer pattern fills with non-control components. Dispose releases it
    ''' only on an explicit dispose, so it must stay the field that Dispose checks.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any method in this partial class attach to these controls with a Handles
    ''' clause. Friend gives other code in the same assembly access to them, but not code outside
    ''' it.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents gb정렬검색 As System.Windows.Forms.GroupBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' fp is the spread control and fpS is one sheet view of it. Rows and cells are read and
    ''' written through the sheet view, while the control owns the display.
    ''' </summary>
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents bt발주일자 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents rd영수 As System.Windows.Forms.RadioButton
    Friend WithEvents rd청구 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dt작성 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt입력취소 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gb실거래내역검색 As System.Windows.Forms.GroupBox
    Friend WithEvents dt거래검색2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt거래검색1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt거래검색 As System.Windows.Forms.Button
    Friend WithEvents rd공란 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rd과세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd비과세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd면세 As System.Windows.Forms.RadioButton
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    ''' <summary>
    ''' Fp매출 and FpS매출 are a second control and sheet pair, separate from fp and fpS. Code that
    ''' fills one grid does not touch the other's cells.
    ''' </summary>
    Friend WithEvents Fp매출 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS매출 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    ''' <summary>
    ''' Only a timer with Enabled set and an interval raises Tick events. Declaring it WithEvents
    ''' lets a handler in this class subscribe by name.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb공급가액 As System.Windows.Forms.Label
    Friend WithEvents lb세액 As System.Windows.Forms.Label
    Friend WithEvents lb합계금액 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ck작성일자인쇄생략 As System.Windows.Forms.CheckBox
    Friend WithEvents ck비과세나누기 As System.Windows.Forms.CheckBox
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents rd영세 As System.Windows.Forms.RadioButton
    Friend WithEvents tb검색2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The menu items declared after this line can hang under this context menu. Each item is
    ''' WithEvents, so it can have its own Click handler.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu

    ''' <summary>
    ''' A Public field readable and writable from any class that holds a reference to the form. It
    ''' starts at 0 until something assigns it.
    ''' </summary>
    Public WORK As Integer
    ''' <summary>
    ''' The As clause applies to both names, so sqlPOS and mDate are both String. Both are Nothing
    ''' until assigned.
    ''' </summary>
    Public sqlPOS, mDate As String
    ''' <summary>
    ''' Integer field that any holder of the form can set. It starts at 0.
    ''' </summary>
    Public mJunNo As Integer
    ''' <summary>
    ''' Boolean field that starts as False until something outside or inside the form sets it.
    ''' </summary>
    Public is미리보기 As Boolean
    ''' <summary>
    ''' Both names take the type fp유틸 from the single As clause. As reference fields, both hold
    ''' Nothing until assigned.
    ''' </summary>
    Public f, f복사파일 As fp유틸
    ''전자계산서 자동발송 -그후 전자세금대상칸 색깔바꾸기위해서
    Public al전자발송성공레코드 As System.Collections.ArrayList
    ''' <summary>
    ''' Integer fields start at 0, so a 0 here can also mean the field was never set.
    ''' </summary>
    Dim 호출순번 As Integer ''버튼누르고 들어온경우 그 순번
    ''' <summary>
    ''' A class-level Dim is Private to XVAT. Every name in the list is String and starts as
    ''' Nothing, not as an empty string.
    ''' </summary>
    Dim lineDate, mText2, mText3, mText4, mText5, mText6, mText7 As String
    ''' <summary>
    ''' All seven are Integer and start at 0.
    ''' </summary>
    Dim avhp, avhq, avhr, i조회시작연도, i조회종료연도, mNum6, mNum7 As Integer
    ''' <summary>
    ''' Decimal fields start at 0D. Decimal holds amounts exactly, without binary floating-point
    ''' rounding.
    ''' </summary>
    Dim d공급가합계, d세액합계, lineUnitPrice, lineSupplyAmount, lineTaxAmount As Decimal
    Dim mNum8, mNum9, mNum10, mNum11 As Integer
    Dim mText8, mText9, mText10, mText11, mText12 As String
    Dim mText13, mText14 As String
    Dim mText15 As String
    Dim avik As Boolean = True
    ''' <summary>
    ''' The empty parentheses declare arrays with no size. Both hold Nothing until an array is
    ''' assigned or ReDim gives them bounds.
    ''' </summary>
    Dim mValues1(), mValues2() As Object
    Dim mFlag2, mFlag3 As Boolean
    Dim mText16 As String
    Dim mFlag4, mFlag5 As Boolean
    Dim mText17, mText18, mText19, mText20 As String
    Dim mNum12, mNum13, mNum14, mNum15, mNum16, mNum17, mNum18, mNum19, mNum20 As Integer
    ''' <summary>
    ''' Private list that starts as Nothing, separate from the Public list above it.
    ''' </summary>
    Dim mList1 As System.Collections.ArrayList
    Dim lineTotalAmount, mAmount7 As Decimal
    Dim mNum21, mNum22 As Integer
    ''' <summary>
    ''' Point is a structure, so this field holds (0, 0) from the start, never Nothing.
    ''' </summary>
    Dim mPoint As Point
    Dim mText21 As String
    ''' <summary>
    ''' Color is a structure. Its default value equals Color.Empty, which code can test to tell an
    ''' unset color from a real one.
    ''' </summary>
    Dim mColor As Color
    ''' <summary>
    ''' A FarPoint cell type object that is Nothing until created. Once assigned, one instance can
    ''' be given to many cells or columns.
    ''' </summary>
    Dim mComboCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim mText22 As String
    Dim mList2 As System.Collections.ArrayList
    Dim mText23 As String
    Dim mFlag6 As Boolean
    ''' <summary>
    ''' OleDb adapter field that starts as Nothing. The adapter must be created with a select
    ''' command before it can fill a table.
    ''' </summary>
    Dim mAdapter As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Starts as Nothing. The form's methods can share one table through this field between calls.
    ''' </summary>
    Dim mTable As DataTable
    Dim mNum23 As Integer
    Dim mFlag7, mFlag8 As Boolean
    Dim mText24 As String
    Dim mFlag9 As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose. During finalization, the managed
        ' objects they hold may already be finalized. The Nothing check covers a form that never
        ' created the container.
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        ' The base class runs last, after the components. It releases the child controls and the
        ' window handle, so skipping this call would leave them alive.
        MyBase.Dispose(disposing)
    End Sub
End Class
