Option Strict On
Option Explicit On
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any method in this class attach to the control's events with a
    ''' Handles clause, and when such a field is given a new control, the handlers move from the old
    ''' control to the new one.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The Text of a TextBox is always a String and may be empty, so any numeric use of this value
    ''' has to parse it and decide what an empty or non-numeric entry means.
    ''' </summary>
    Friend WithEvents tb소계유효길이 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 when nothing is selected, so code that indexes by the
    ''' selection has to allow for that case.
    ''' </summary>
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt일괄취소 As System.Windows.Forms.Button
    Friend WithEvents bt일괄선택 As System.Windows.Forms.Button
    Friend WithEvents rd본지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' ListView items carry their own Checked and Selected state, so which entries count as chosen
    ''' depends on which of the two the reading code looks at.
    ''' </summary>
    Friend WithEvents lst지점 As System.Windows.Forms.ListView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents ck전체출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck제외 As System.Windows.Forms.CheckBox
    Friend WithEvents ck이름없는 As System.Windows.Forms.CheckBox
    Friend WithEvents ck자유품목제외 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DateTimePicker Value holds a time of day as well as the date, so comparing it with stored
    ''' dates at whole-day precision needs the Date part or an explicit day boundary.
    ''' </summary>
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Setting Value outside Minimum to Maximum throws ArgumentOutOfRangeException; for example,
    ''' with the default range of 0 to 100, a value of 101 from a rounding step would fail, so a
    ''' computed percentage must be clamped first.
    ''' </summary>
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar

    '******************************************************************
    '   Private Variable (Form Member Variable)
    '*******************************************************************
    Public SUMST As Decimal
    ''' <summary>
    ''' These Public totals start at zero on a new form instance and can be read or written by any
    ''' code holding the form, so their values reflect whatever last changed them.
    ''' </summary>
    Public SUMEN As Decimal
    Public SUMTO As Decimal
    Public SUMSU As Decimal
    Public SUMGS As Decimal
    Public SUMBI As Decimal
    ''' <summary>
    ''' The array is Nothing until it is allocated with ReDim or assigned; indexing it before then
    ''' throws NullReferenceException, and after ReDim without Preserve every element is zero again.
    ''' </summary>
    Public aBI() As Decimal             '비고에 표시하기 위한 배열
    ''' <summary>
    ''' Starts as False, so valuation is off unless something sets it.
    ''' </summary>
    Public is자산평가 As Boolean

    ''' <summary>
    ''' mIsRunning and mCancel are plain Boolean fields that start as False on each new instance of
    ''' the form, so a fresh form is never marked as running or cancelled.
    ''' </summary>
    Private mIsRunning As Boolean
    ''' <summary>
    ''' Windows Forms controls may only be touched from the thread that created them, so any work
    ''' run on this thread must reach the progress bar, labels and buttons through Invoke or
    ''' BeginInvoke, not directly.
    ''' </summary>
    Private mThread As System.Threading.Thread
    ''' <summary>
    ''' Whatever is copied from this value into PBar1 must stay inside the bar's Minimum to Maximum
    ''' range.
    ''' </summary>
    Private mProgress As Integer
    Private mCancel As Boolean
    Private mRowCount As Integer
    Private mColCount As Integer
    ''' <summary>
    ''' The array is Nothing until allocated; mColCount and the length of this array are separate
    ''' fields, so code that walks the widths should check both.
    ''' </summary>
    Private mColWidths() As Integer
    Private mSql As String
    Private mWhere As String
    Private mStartRow As Integer
    Private mEndRow As Integer
    Private mTitle As String
    Private mHeaders() As String
    ''' <summary>
    ''' A data adapter's Fill opens its connection if it is closed and closes it again afterwards,
    ''' but leaves an already open connection open, so who opens the connection decides its state
    ''' after a fill.
    ''' </summary>
    Private mAdapter As System.Data.OleDb.OleDbDataAdapter
    Private mTable1 As System.Data.DataTable
    Private mTable2 As System.Data.DataTable
    Private mTable3 As System.Data.DataTable
    Private mTable4 As System.Data.DataTable
    Private mTable5 As System.Data.DataTable
    ''' <summary>
    ''' A DataView does not copy rows: filtering or sorting it changes only what is seen, and edits
    ''' to the underlying table show through the view at once.
    ''' </summary>
    Private mView As System.Data.DataView
    ''' <summary>
    ''' OleDb commands use positional question-mark parameters; parameter names are ignored, so
    ''' parameters must be added in the same order as the marks appear in the SQL text.
    ''' </summary>
    Private mCommand As System.Data.OleDb.OleDbCommand
    Private mRowIndex As Integer
    ''' <summary>
    ''' Each of these totals starts at zero; Decimal keeps sums of money and quantities exact in
    ''' base ten, so for example adding 0.1 ten times gives exactly 1.0, where Double would not.
    ''' </summary>
    Private mTotal1 As Decimal
    Private mTotal2 As Decimal
    Private mTotal3 As Decimal
    Private mTotal4 As Decimal
    Private mTotal5 As Decimal
    Private mTotal6 As Decimal
    Private mTotal7 As Decimal
    Private mTotal8 As Decimal
    Private mTotal9 As Decimal
    Private mTotal10 As Decimal
    Private mTotal11 As Decimal
    Private mTotal12 As Decimal
    Private mTotal13 As Decimal
    Private mTotal14 As Decimal
    Private mTotal15 As Decimal
    Private mTotal16 As Decimal
    Private mTotal17 As Decimal
    Private mTotal18 As Decimal
    Private mTotal19 As Decimal
    Private mTotal20 As Decimal
    Private mTotal21 As Decimal
    Private mTotal22 As Decimal
    Private mTotal23 As Decimal
    Private mTotal24 As Decimal
    Private mTotal25 As Decimal
    Private mTotal26 As Decimal
    Private mTotal27 As Decimal
    Private mTotal28 As Decimal
    Private mTotal29 As Decimal
    Private mTotal30 As Decimal
    Private mTotal31 As Decimal
    Private mTotal32 As Decimal
    Private mTotal33 As Decimal
    Private mTotal34 As Decimal
    Private mTotal35 As Decimal
    Private mTotal36 As Decimal
    Private mTotal37 As Decimal
    Private mTotal38 As Decimal
    Private mTotal39 As Decimal
    Private mTotal40 As Decimal
    Private mTotal41 As Decimal
    Private mTotal42 As Decimal
    Private mTotal43 As Decimal
    Private mTotal44 As Decimal
    Private mTotal45 As Decimal
    Private mTotal46 As Decimal
    Private mTotal47 As Decimal
    Private mTotal48 As Decimal
    Private mTotal49 As Decimal
    Private mCode As String
    ''' <summary>
    ''' Decimal fields default to zero and Integer fields to zero, so an item with no movement
    ''' contributes nothing unless these are set.
    ''' </summary>
    Private mQty As Decimal
    Private mAmount As Decimal
    Private mCount As Integer
    Private mText1 As String
    Private mText2 As String
    Private mText3 As String
    Private mUnib As CSUNIB
    Private mFormName As String
    ''' <summary>
    ''' Under Option Strict On an untyped System.Array cannot be indexed late-bound, so elements are
    ''' reached through GetValue and SetValue with explicit conversions of the returned Object.
    ''' </summary>
    Private mArray As System.Array
    ''' <summary>
    ''' Holds a reference that is Nothing until assigned, so use of it must check for Nothing or
    ''' follow the assignment.
    ''' </summary>
    Private mPrintForm As frmPRINT
    Private m지점고정 As C지점고정
    Private mFlag1 As Boolean
    Private mFlag2 As Boolean
    ''' <summary>
    ''' All column fields start at zero, so a column index that was never set points at the first
    ''' column rather than failing.
    ''' </summary>
    Private mCol1 As Integer
    Private mCol2 As Integer
    Private mCol3 As Integer
    Private mCol4 As Integer
    Private mCol5 As Integer
    Private mCol6 As Integer
    Private mCol7 As Integer
    Private mCol8 As Integer
    Private mCol9 As Integer
    Private mCol10 As Integer
    Private mCol11 As Integer
    Private mCol12 As Integer
    Private mCol13 As Integer
    Private mCol14 As Integer
    Private mCol15 As Integer
    Private mCol16 As Integer
    Private mCol17 As Integer
    Private mCol18 As Integer
    Private mCol19 As Integer
    Private mCol20 As Integer
    Private mCol21 As Integer
    Private mCol22 As Integer
    Private mCol23 As Integer
    Private mCol24 As Integer
    Private mCol25 As Integer
    Private mCol26 As Integer
    Private mCol27 As Integer
    Private mCol28 As Integer
    Private mCol29 As Integer
    Private mCol30 As Integer
    Private mCol31 As Integer
    Private mCol32 As Integer
    Private mCol33 As Integer
    Private mCol34 As Integer
    Private mCol35 As Integer
    Private mCol36 As Integer
    Private mCol37 As Integer
    Private mCol38 As Integer
    Private mCol39 As Integer
    Private mCol40 As Integer
    Private mCol41 As Integer
    Private mCol42 As Integer
    Private mCol43 As Integer
    Private mCol44 As Integer
    Private mCol45 As Integer
    Private mCol46 As Integer
    Private mCol47 As Integer
    Private mCol48 As Integer
    Private mCol49 As Integer
    Private mCol50 As Integer
    Private mCol51 As Integer
    Private mCol52 As Integer
    Private mCol53 As Integer
    Private mCol54 As Integer
    Private mCol55 As Integer
    Private mCol56 As Integer
    Private mCol57 As Integer
    Private mCol58 As Integer
    Private mCol59 As Integer
    Private mCol60 As Integer
    Private mCol61 As Integer
    Private mCol62 As Integer
    Private mCol63 As Integer
    Private mCol64 As Integer
    Private mCol65 As Integer
    Private mCol66 As Integer
    Private mCol67 As Integer
    Private mCol68 As Integer
    Private mCol69 As Integer
    Private mCol70 As Integer
    Private mCol71 As Integer
    Private mCol72 As Integer
    Private mCol73 As Integer
    Private mCol74 As Integer
    Private mCol75 As Integer
    Private mCol76 As Integer
    Private mCol77 As Integer
    Private mCol78 As Integer
    Private mCol79 As Integer
    Private mCol80 As Integer
    Private mCol81 As Integer
    Private mCol82 As Integer
    Private mCol83 As Integer
    Private mCol84 As Integer
    Private mCol85 As Integer
    Private mCol86 As Integer
    Private mCol87 As Integer
    Private mCol88 As Integer
    Private mCol89 As Integer
    Private mCol90 As Integer
    Private mCol91 As Integer
    Private mCol92 As Integer
    Private mCol93 As Integer
    Private mCol94 As Integer
    Private mCol95 As Integer
    Private mCol96 As Integer
    Private mCol97 As Integer
    Private mCol98 As Integer
    Private mCol99 As Integer
    Private mCol100 As Integer
    Private mCol101 As Integer
    Private mCol102 As Integer
    Private mCol103 As Integer
    Private mCol104 As Integer
    Private mCol105 As Integer
    ''' <summary>
    ''' Starts as False on each new instance.
    ''' </summary>
    Private mHasColumns As Boolean
    ''' <summary>
    ''' Subtotals start at zero; to give a separate figure per group, each one has to go back to
    ''' zero when a group ends, otherwise the next group's subtotal includes the previous one.
    ''' </summary>
    Private mSubTotal1 As Decimal
    Private mSubTotal2 As Decimal
    Private mSubTotal3 As Decimal
    Private mSubTotal4 As Decimal
    Private mSubTotal5 As Decimal
    Private mSubTotal6 As Decimal
    Private mSubTotal7 As Decimal
    Private mSubTotal8 As Decimal
    Private mSubTotal9 As Decimal
    Private mSubTotal10 As Decimal
    Private mSubTotal11 As Decimal
    Private mSubTotal12 As Decimal
    Private mSubTotal13 As Decimal
    Private mSubTotal14 As Decimal
    Private mSubTotal15 As Decimal
    Private mSubTotal16 As Decimal
    Private mSubTotal17 As Decimal
    Private mSubTotal18 As Decimal
    Private mSubTotal19 As Decimal
    Private mSubTotal20 As Decimal
    Private mSubTotal21 As Decimal

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called in code, not from the finalizer, and other
        ' managed objects may be released only in that case.
        If disposing Then
            ' The designer container is Nothing when no component was ever added to it, so the
            ' check prevents a NullReferenceException; anything that was added to it is disposed
            ' along with the form.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the Form still releases its
        ' window handle and child controls when the finalizer runs.
        MyBase.Dispose(disposing)
    End Sub

End Class
