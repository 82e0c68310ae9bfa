Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Drawing.Color
Imports System.Net.Json
Imports System.Management
Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    'Windows 양식 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so any method with a Handles clause naming it is
    ''' hooked up as soon as the field is assigned. Assigning a new object to a field moves those
    ''' handlers to the new object and detaches them from the old one. Friend access lets other code
    ''' in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt승인연장 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt승인 As System.Windows.Forms.Button
    ''' <summary>
    ''' Fp is an FpSpread control and FpS a SheetView; Fp세부 and FpS세부 are a second pair of the same
    ''' two types, each also declared WithEvents for sheet and spread events.
    ''' </summary>
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt승인취소 As System.Windows.Forms.Button
    Friend WithEvents Fp세부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS세부 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb사용기한 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents up사용자수 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb제품명 As System.Windows.Forms.ComboBox
    Friend WithEvents bt임시승인 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lb등록업체 As System.Windows.Forms.Label
    Friend WithEvents lb금일접속 As System.Windows.Forms.Label
    ''' <summary>
    ''' ContextMenu1 and ContextMenu2 use the older ContextMenu and MenuItem classes, so handlers
    ''' for the ctm entries bind to MenuItem.Click rather than to ToolStripMenuItem events.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rd무접 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Public, so code outside this class can read or set it; as an Integer with no initializer it
    ''' holds 0 until something assigns it.
    ''' </summary>
    Public p거래처코드 As Integer
    ''' <summary>
    ''' None of these private fields has an initializer, so the strings start as Nothing, the flags
    ''' as False and mIndex as 0; code reading them before they are assigned must expect those
    ''' defaults.
    ''' </summary>
    Private mText1 As String
    Private mText2 As String
    Private mText3 As String
    Private mText4 As String
    Private mText5 As String
    Private mText6 As String
    Private mFlag1 As Boolean
    Private mFlag2 As Boolean
    Private mFlag3 As Boolean
    Private mIndex As Integer
    Private mText7 As String
    Private mText8 As String
    Private mText9 As String
    Private mText10 As String
    ''' <summary>
    ''' Both fields start as Nothing, so any member call on them before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Private fpUtil1 As fp유틸
    Private fpUtil2 As fp유틸
    ''' <summary>
    ''' The arrays start as Nothing, not empty, so reading Length or indexing one before it is
    ''' assigned throws rather than returning zero.
    ''' </summary>
    Private mArray1 As String()
    Private mArray2 As String()
    Private mArray3 As String()
    Private mArray4 As String()
    Private mArray5 As String()
    Private mArray6 As String()
    Private mFlag4 As Boolean

    ''' <summary>
    ''' Overrides the Form's Dispose(Boolean), which receives True from an explicit Dispose call and
    ''' False from the finalizer.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so the container is disposed only on the explicit path and only
        ' when it exists. On the finalizer path other managed objects may already be finalized, so
        ' they are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called unconditionally and last, so the base Form still releases its window handle and
        ' child controls on both paths.
        MyBase.Dispose(disposing)
    End Sub
End Class
