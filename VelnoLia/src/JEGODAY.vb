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

    Private abls As String
    ''' <summary>
    ''' A data adapter's Fill opens its connection if it is closed and closes it again afterwards,
    ''' but leaves an already open connection open, so who opens the connection decides its state
    ''' after a fill.
    ''' </summary>
    Private ablu As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' OleDb commands use positional question-mark parameters; parameter names are ignored, so
    ''' parameters must be added in the same order as the marks appear in the SQL text.
    ''' </summary>
    Private cmd자료 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Each of these totals starts at zero; Decimal keeps sums of money and quantities exact in
    ''' base ten, so for example adding 0.1 ten times gives exactly 1.0, where Double would not.
    ''' </summary>
    Private abnj As Decimal
    ''' <summary>
    ''' Decimal fields default to zero and Integer fields to zero, so an item with no movement
    ''' contributes nothing unless these are set.
    ''' </summary>
    Private abod As Integer
    Private o수불계산 As CSUNIB
    ''' <summary>
    ''' Under Option Strict On an untyped System.Array cannot be indexed late-bound, so elements are
    ''' reached through GetValue and SetValue with explicit conversions of the returned Object.
    ''' </summary>
    Private a필드정의 As System.Array
    ''' <summary>
    ''' All column fields start at zero, so a column index that was never set points at the first
    ''' column rather than failing.
    ''' </summary>
    Private abrs As Integer
    Private abrt As Integer
    Private abru As Integer
    Private abrv As Integer
    Private abrw As Integer
    Private abrx As Integer
    Private abry As Integer
    Private abrz As Integer
    Private absa As Integer
    Private absb As Integer
    Private absc As Integer
    Private absd As Integer
    Private abse As Integer
    Private absf As Integer
    Private absg As Integer
    Private absh As Integer
    Private absi As Integer
    Private absj As Integer
    Private absk As Integer
    Private absl As Integer
    Private absm As Integer
    Private absn As Integer
    Private abso As Integer
    ''' <summary>
    ''' Starts as False on each new instance.
    ''' </summary>
    Private absp As Boolean
    ''' <summary>
    ''' Subtotals start at zero; to give a separate figure per group, each one has to go back to
    ''' zero when a group ends, otherwise the next group's subtotal includes the previous one.
    ''' </summary>
    Private abtc As Decimal
    Private abtd As Decimal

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
