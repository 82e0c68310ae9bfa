Imports VelnoLia.ModuleFunction.ModuleFunction
Imports VelnoLia.Module3
Imports Microsoft.Office.Interop.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System

Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that Dispose releases; it stays Nothing unless designer code assigns it, and
    ''' Dispose checks for that before using it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring these controls WithEvents lets Handles clauses in the class bind to their events,
    ''' and Friend lets other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rd전체 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래처별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd인쇄거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rd강제발행분 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전표입력분 As System.Windows.Forms.RadioButton
    Friend WithEvents rd동시출력 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
    Friend WithEvents rd책번호순 As System.Windows.Forms.RadioButton
    Friend WithEvents rd상호순 As System.Windows.Forms.RadioButton
    Friend WithEvents rd일자순 As System.Windows.Forms.RadioButton
    Friend WithEvents rd인보이스 As System.Windows.Forms.RadioButton
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents gb거래조건 As System.Windows.Forms.GroupBox
    Friend WithEvents gb정렬방법 As System.Windows.Forms.GroupBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents tb인쇄거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents lb거래처 As System.Windows.Forms.Label
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents rd외부전자계산서만 As System.Windows.Forms.RadioButton
    Friend WithEvents rd종이계산서만 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전자계산포함전체 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전자계산서만 As System.Windows.Forms.RadioButton
    Friend WithEvents gb전자계산포함조건 As System.Windows.Forms.GroupBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents rd발행분면세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd발행분부가세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd발행분전체 As System.Windows.Forms.RadioButton
    Friend WithEvents gb발행분조건 As System.Windows.Forms.GroupBox
    Friend WithEvents ck건별처리 As System.Windows.Forms.CheckBox
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents ck전체사업자 As System.Windows.Forms.CheckBox
    Friend WithEvents cb전표입력분조건 As System.Windows.Forms.ComboBox
    Friend WithEvents rd전자계산서모두 As System.Windows.Forms.RadioButton
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button

    ''' <summary>
    ''' mCust and mCustName are Public, so code outside the form can set or read them directly
    ''' rather than through a property.
    ''' </summary>
    Public mCust As Integer
    Public mCustName As String
    Private mFromDate As String
    Private mToDate As String
    Private nFromYY As Integer
    Private nToYY As Integer
    Private mValue3 As Integer
    Private mValue4 As Integer
    ''' <summary>
    ''' mFirst starts True and mDone starts False because their initializers run when the form is
    ''' constructed, after the base Form constructor and before InitializeComponent.
    ''' </summary>
    Private mFirst As Boolean = True
    Private mText3 As String
    Private mText4 As String
    Private mArray As System.Array
    ''' <summary>
    ''' mPrintForm1 and mPrintForm2 are two separate frmPRINT references, and both stay Nothing
    ''' until something assigns them.
    ''' </summary>
    Private frm출력 As frmPRINT
    Private n건별폼 As frmPRINT
    Private mDone As Boolean = False

    ''' <summary>
    ''' Field initializers have already run when InitializeComponent builds the controls, so those
    ''' default values are in place before any control exists.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only releases the components container when disposing is True, and always passes on to the
    ''' base Form so its own resources are released on both the disposing and finalizer paths.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so components is never touched when it is Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
