Option Strict Off
Option Explicit On 

Imports System.Data.OleDb
Imports System.Threading

Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These Public fields can be set by any code that holds the form, typically before it is
    ''' shown. Being plain fields, they carry no validation and keep their defaults until assigned:
    ''' 0, Nothing or False.
    ''' </summary>
    Public ROOTSEL As Integer
    Public sqlCONDI외부 As String
    Public sql정렬외부 As String
    ''' <summary>
    ''' Defaults to False, so the form behaves as if the flag were off unless a caller sets it.
    ''' </summary>
    Public is브라인드 As Boolean
    ''' <summary>
    ''' Title strings are Nothing until assigned. String comparisons in VB treat Nothing as equal to
    ''' an empty string, but calling instance methods such as Trim on Nothing throws.
    ''' </summary>
    Public p외부제목 As String
    Public p외부제목SubTitle As String

    ''' <summary>
    ''' Nothing until an array is assigned. Indexing it earlier throws NullReferenceException.
    ''' </summary>
    Private mRowValues As Object()
    Private mText01 As String
    Private mText02 As String
    Private mText03 As String
    Private mText04 As String
    Private mText05 As String
    Private mText06 As String
    Private mText07 As String
    Private mText08 As String
    ''' <summary>
    ''' Integer counters and indexes start at 0 with each new form instance. They are not reset
    ''' between runs unless code assigns them.
    ''' </summary>
    Private mNum01 As Integer
    Private mNum02 As Integer
    Private mNum03 As Integer
    Private mNum04 As Integer
    Private mNum05 As Integer
    Private mNum06 As Integer
    Private mNum07 As Integer
    Private mNum08 As Integer
    ''' <summary>
    ''' Decimal keeps base-10 values exact, so sums of amounts such as 0.1 + 0.2 give exactly 0.3
    ''' without binary rounding. These fields start at 0D.
    ''' </summary>
    Private mAmount01 As Decimal
    Private mAmount02 As Decimal
    Private mAmount03 As Decimal
    Private mAmount04 As Decimal
    Private mAmount05 As Decimal
    Private mNum09 As Integer
    Private mNum10 As Integer
    Private mNum11 As Integer
    Private mNum12 As Integer
    ''' <summary>
    ''' Boolean state flags start as False on each new instance.
    ''' </summary>
    Private mFlag01 As Boolean
    ''' <summary>
    ''' A plain Thread must not read or change the controls declared above directly. Windows Forms
    ''' controls belong to the thread that created them, so a worker has to go through Invoke or
    ''' BeginInvoke. A foreground thread left running also keeps the process alive after the form
    ''' closes, unless IsBackground is set.
    ''' </summary>
    Private mWorker As Thread
    Private mNum13 As Integer
    Private mFlag02 As Boolean
    Private mNum14 As Integer
    Private mNum15 As Integer
    ''' <summary>
    ''' Nothing until allocated with a size. Its length must be fixed, or ReDim Preserve used,
    ''' before elements are written.
    ''' </summary>
    Private mNumbers01 As Integer()
    ''' <summary>
    ''' ArrayList stores every element as Object, boxing numbers and Decimals. With Option Strict
    ''' Off, reading elements back converts them implicitly. A wrong element type therefore surfaces
    ''' only at run time as InvalidCastException, not at compile time. Each list is Nothing until
    ''' created with New.
    ''' </summary>
    Private mList01 As ArrayList
    Private mList02 As ArrayList
    Private mList03 As ArrayList
    Private mList04 As ArrayList
    Private mList05 As ArrayList
    Private mList06 As ArrayList
    Private mList07 As ArrayList
    Private mList08 As ArrayList
    Private mList09 As ArrayList
    Private mList10 As ArrayList
    Private mList11 As ArrayList
    Private mList12 As ArrayList
    Private mList13 As ArrayList
    Private mList14 As ArrayList
    Private mList15 As ArrayList
    Private mList16 As ArrayList
    Private mList17 As ArrayList
    Private mList18 As ArrayList
    Private mList19 As ArrayList
    Private mList20 As ArrayList
    Private mList21 As ArrayList
    Private mList22 As ArrayList
    Private mList23 As ArrayList
    Private mList24 As ArrayList
    Private mList25 As ArrayList
    Private mList26 As ArrayList
    Private mList27 As ArrayList
    Private mList28 As ArrayList
    Private mList29 As ArrayList
    Private mList30 As ArrayList
    Private mList31 As ArrayList
    Private mList32 As ArrayList
    Private mList33 As ArrayList
    Private mList34 As ArrayList
    Private mList35 As ArrayList
    Private mList36 As ArrayList
    Private mList37 As ArrayList
    Private mList38 As ArrayList
    Private mList39 As ArrayList
    Private mList40 As ArrayList
    Private mList41 As ArrayList
    Private mList42 As ArrayList
    Private mList43 As ArrayList
    Private mList44 As ArrayList
    Private mList45 As ArrayList
    Private mList46 As ArrayList
    Private mList47 As ArrayList
    Private mList48 As ArrayList
    Private mList49 As ArrayList
    Private mList50 As ArrayList
    Private mList51 As ArrayList
    Private mList52 As ArrayList
    Private mList53 As ArrayList
    Private mList54 As ArrayList
    Private mList55 As ArrayList
    Private mList56 As ArrayList
    Private mList57 As ArrayList
    Private mList58 As ArrayList
    Private mList59 As ArrayList
    Private mList60 As ArrayList
    Private mList61 As ArrayList
    Private mList62 As ArrayList
    Private mList63 As ArrayList
    Private mList64 As ArrayList
    Private mList65 As ArrayList
    Private mList66 As ArrayList
    Private mList67 As ArrayList
    Private mList68 As ArrayList
    Private mList69 As ArrayList
    Private mList70 As ArrayList
    Private mList71 As ArrayList
    Private mList72 As ArrayList
    Private mList73 As ArrayList
    Private mList74 As ArrayList
    Private mList75 As ArrayList
    Private mList76 As ArrayList
    Private mList77 As ArrayList
    Private mList78 As ArrayList
    Private mList79 As ArrayList
    Private mList80 As ArrayList
    Private mList81 As ArrayList
    Private mList82 As ArrayList
    Private mList83 As ArrayList
    Private mList84 As ArrayList
    Private mList85 As ArrayList
    Private mList86 As ArrayList
    Private mList87 As ArrayList
    Private mList88 As ArrayList
    Private mList89 As ArrayList
    Private mList90 As ArrayList
    ''' <summary>
    ''' A second integer array that, like mNumbers01, must be allocated before use.
    ''' </summary>
    Private mNumbers02 As Integer()
    Private mNum16 As Integer
    Private mFlag03 As Boolean
    Private mFlag04 As Boolean
    Private mText09 As String
    Private mText10 As String
    Private mNum17 As Integer
    Private mNum18 As Integer
    Private mText11 As String
    Private mText12 As String
    Private mText13 As String
    Private mText14 As String
    Private mNum19 As Integer
    Private mNum20 As Integer
    Private mNum21 As Integer
    Private mNum22 As Integer
    Private mNum23 As Integer
    Private mNum24 As Integer
    Private mNum25 As Integer
    ''' <summary>
    ''' Another block of Decimal totals, all starting at 0D. Any per-group total must be set back to
    ''' 0 before the next group is added, or values carry over.
    ''' </summary>
    Private mAmount06 As Decimal
    Private mAmount07 As Decimal
    Private mAmount08 As Decimal
    Private mAmount09 As Decimal
    Private mAmount10 As Decimal
    Private mAmount11 As Decimal
    Private mAmount12 As Decimal
    Private mAmount13 As Decimal
    Private mAmount14 As Decimal
    Private mAmount15 As Decimal
    Private mAmount16 As Decimal
    Private mAmount17 As Decimal
    Private mAmount18 As Decimal
    Private mAmount19 As Decimal
    Private mAmount20 As Decimal
    Private mAmount21 As Decimal
    Private mAmount22 As Decimal
    Private mAmount23 As Decimal
    Private mAmount24 As Decimal
    Private mAmount25 As Decimal
    Private mAmount26 As Decimal
    Private mText15 As String
    Private mText16 As String
    Private mNum26 As Integer
    Private mNum27 As Integer
    Private mNum28 As Integer
    Private mNum29 As Integer
    Private mNum30 As Integer
    Private mNum31 As Integer
    Private mAmount27 As Decimal
    Private mFlag05 As Boolean
    Private mFlag06 As Boolean
    ''' <summary>
    ''' Starts as Nothing, so members of these objects cannot be used until an instance is assigned.
    ''' </summary>
    Private mDatePrice As CDatePrice
    Private m지점고정 As C지점고정
    ''' <summary>
    ''' DataTable fields start as Nothing. A DataTable keeps its rows in memory after loading, so it
    ''' can be read repeatedly without going back to the database.
    ''' </summary>
    Private mTable01 As DataTable
    Private mText17 As String
    Private mText18 As String
    Private mText19 As String
    ''' <summary>
    ''' Holds a form instance once assigned. A form that has been closed after Show is disposed and
    ''' cannot be shown again.
    ''' </summary>
    Private mPrintForm As frmPRINT
    Private mText20 As String
    Private mText21 As String
    Private mFlag07 As Boolean
    Private mFlag08 As Boolean
    Private mFlag09 As Boolean
    Private mFlag10 As Boolean
    ''' <summary>
    ''' More string fields, each Nothing until assigned. Concatenating Nothing with &amp; yields the
    ''' other operand, so building text from them does not throw.
    ''' </summary>
    Private mText22 As String
    Private mText23 As String
    Private mText24 As String
    Private mText25 As String
    Private mTable02 As DataTable
    Private mTable03 As DataTable
    Private mTable04 As DataTable
    Private mTable05 As DataTable
    ''' <summary>
    ''' A DataView shows a filtered and sorted window over its table's rows. It reflects later
    ''' changes to that table, and changing RowFilter or Sort does not copy or alter the underlying
    ''' rows.
    ''' </summary>
    Private mView01 As DataView
    Private mView02 As DataView
    ''' <summary>
    ''' Two more flags, False by default.
    ''' </summary>
    Private mFlag11 As Boolean
    Private mFlag12 As Boolean
    ''' <summary>
    ''' An OleDbConnection holds a native database connection until Close or Dispose is called.
    ''' </summary>
    Private mConnection As OleDbConnection
    ''' <summary>
    ''' OleDbDataAdapter.Fill opens the connection itself if it is closed and closes it again
    ''' afterward. If the connection is already open, Fill leaves it open.
    ''' </summary>
    Private mAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Further Decimal accumulators, starting at 0D, kept separate from the earlier blocks.
    ''' </summary>
    Private mAmount28 As Decimal
    Private mAmount29 As Decimal
    Private mAmount30 As Decimal
    Private mAmount31 As Decimal
    Private mAmount32 As Decimal
    Private mAmount33 As Decimal
    Private mAmount34 As Decimal
    Private mAmount35 As Decimal
    Private mAmount36 As Decimal
    Private mAmount37 As Decimal
    Private mAmount38 As Decimal
    Private mAmount39 As Decimal
    Private mAmount40 As Decimal
    Private mAmount41 As Decimal
    ''' <summary>
    ''' A final block of string fields, Nothing until assigned.
    ''' </summary>
    Private mText26 As String
    Private mText27 As String
    Private mText28 As String
    Private mText29 As String
    Private mText30 As String
    Private mText31 As String
    Private mText32 As String
    Private mText33 As String
    Private mText34 As String
    Private mText35 As String
    Private mText36 As String
    Private mText37 As String
    Private mText38 As String

    ''' <summary>
    ''' Dispose(Boolean) runs with disposing True when Dispose or Close is called explicitly. It
    ''' runs with False from the finalizer.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose. During finalization the objects
        ' they hold may already have been finalized. AndAlso skips the call when components is
        ' Nothing, so a form with no container does not throw here.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, whatever the value of disposing. The base Form releases its window handle
        ' and child controls here, so skipping this call would leak them.
        MyBase.Dispose(disposing)
    End Sub
End Class
