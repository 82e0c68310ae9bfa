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

    Private arvp As String
    Private arvq As String
    Private arvr As String
    Private arvs As String
    Private arvu As String
    ''' <summary>
    ''' Integer counters and indexes start at 0 with each new form instance. They are not reset
    ''' between runs unless code assigns them.
    ''' </summary>
    Private arvy As Integer
    Private arwj As Integer
    Private arwl As Integer
    Private arwm As Integer
    Private i진행수 As Integer
    Private arwr As Integer
    ''' <summary>
    ''' ArrayList stores every element as Object, boxing numbers and Decimals. With Option Strict
    ''' Off, reading elements back converts them implicitly. A wrong element type therefore surfaces
    ''' only at run time as InvalidCastException, not at compile time. Each list is Nothing until
    ''' created with New.
    ''' </summary>
    Private arwv As ArrayList
    Private arww As ArrayList
    Private arwx As ArrayList
    Private arwy As ArrayList
    Private arwz As ArrayList
    Private arxc As ArrayList
    Private arxd As ArrayList
    Private arxf As ArrayList
    Private arxg As ArrayList
    Private arxh As ArrayList
    Private arxi As ArrayList
    Private arxj As ArrayList
    Private arxk As ArrayList
    Private arxl As ArrayList
    Private arxp As ArrayList
    Private arxq As ArrayList
    Private arxs As ArrayList
    Private arxt As ArrayList
    Private arxu As ArrayList
    Private arxv As ArrayList
    Private arxy As ArrayList
    Private arya As ArrayList
    Private aryb As ArrayList
    Private aryc As ArrayList
    Private aryd As ArrayList
    Private arye As ArrayList
    Private aryf As ArrayList
    Private aryg As ArrayList
    Private aryi As ArrayList
    Private aryj As ArrayList
    Private aryk As ArrayList
    Private arym As ArrayList
    Private aryn As ArrayList
    Private aryo As ArrayList
    Private aryp As ArrayList
    Private aryq As ArrayList
    Private arys As ArrayList
    Private aryt As ArrayList
    Private aryu As ArrayList
    Private aryx As ArrayList
    Private aryy As ArrayList
    Private aryz As ArrayList
    Private arza As ArrayList
    Private arzb As ArrayList
    Private arzf As ArrayList
    Private arzg As ArrayList
    Private arzj As ArrayList
    Private arzk As ArrayList
    Private arzl As ArrayList
    Private arzm As ArrayList
    Private arzn As ArrayList
    Private arzo As ArrayList
    Private arzp As ArrayList
    Private arzq As ArrayList
    Private arzr As ArrayList
    Private arzt As ArrayList
    Private arzu As ArrayList
    Private arzv As ArrayList
    Private arzx As ArrayList
    Private arzy As ArrayList
    Private arzz As ArrayList
    Private asaa As ArrayList
    Private asab As ArrayList
    Private asad As ArrayList
    Private asaf As ArrayList
    ''' <summary>
    ''' An integer array that, like arwt, must be allocated before use.
    ''' </summary>
    Private a선택계정 As Integer()
    Private i관리비계정 As Integer
    Private asai As Boolean
    Private asao As String
    Private asap As String
    Private asaq As String
    Private s합계조건 As String
    Private asas As Integer
    Private asat As Integer
    Private asau As Integer
    Private asav As Integer
    Private asaw As Integer
    Private asax As Integer
    ''' <summary>
    ''' Another block of Decimal totals, all starting at 0D. Any per-group total must be set back to
    ''' 0 before the next group is added, or values carry over.
    ''' </summary>
    Private asaz As Decimal
    Private asba As Decimal
    Private asbb As Decimal
    Private asbc As Decimal
    Private asbd As Decimal
    Private asbe As Decimal
    Private asbg As Decimal
    Private asbh As Decimal
    Private asbi As Decimal
    Private asbj As Decimal
    Private asbk As Decimal
    Private asbl As Decimal
    Private asbn As Decimal
    Private asbo As Decimal
    Private asbp As Decimal
    Private asbq As Decimal
    Private asbr As Decimal
    Private asbs As Decimal
    Private asbv As String
    Private ascb As Integer
    Private ascc As Decimal
    Private ascd As Boolean
    Private asce As Boolean
    ''' <summary>
    ''' DataTable fields start as Nothing. A DataTable keeps its rows in memory after loading, so it
    ''' can be read repeatedly without going back to the database.
    ''' </summary>
    Private asch As DataTable
    Private asci As String
    Private ascj As String
    Private asck As String
    Private ascm As String
    Private ascn As String
    Private ascr As Boolean
    ''' <summary>
    ''' More string fields, each Nothing until assigned. Concatenating Nothing with &amp; yields the
    ''' other operand, so building text from them does not throw.
    ''' </summary>
    Private s선택조건 As String
    ''' <summary>
    ''' A DataView shows a filtered and sorted window over its table's rows. It reflects later
    ''' changes to that table, and changing RowFilter or Sort does not copy or alter the underlying
    ''' rows.
    ''' </summary>
    Private dv원장 As DataView
    Private asdb As DataView
    ''' <summary>
    ''' Two more flags, False by default.
    ''' </summary>
    Private asdc As Boolean
    Private asdd As Boolean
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
