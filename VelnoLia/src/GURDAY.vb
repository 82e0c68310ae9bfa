Imports VelnoLia.modDB
Imports VelnoLia.MODFUNCTION
Imports Microsoft.Office.Interop
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VelnoLia.PrintControll
Imports VelnoLia.CrownReport
Imports System.Threading
Partial Public Class GURDAY
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the form's event handlers attach to these controls through Handles clauses,
    ''' and they stay attached when a new control instance is assigned to the field.
    ''' </summary>
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents ck입출고없는상품포함 As System.Windows.Forms.CheckBox
    Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb품목범위 As System.Windows.Forms.GroupBox
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents ck개별거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계만출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck매출매입비교 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt전년 As System.Windows.Forms.Button

    ''' <summary>
    ''' These are Public fields, so any code holding this form can read or assign them directly, and
    ''' assigning one raises no event. Until assigned, the strings are Nothing and the integers 0.
    ''' </summary>
    Public WORK As String
    Public mCust As Integer
    Public mCustName As String
    Public mSa As Integer
    Public mSaName As String

    ''' <summary>
    ''' A Dim at class level is Private to this form. The Booleans start False, the Integers 0, and
    ''' the Strings and object references Nothing.
    ''' </summary>
    Dim MyOver As Boolean
    Dim myThread As Threading.Thread
    Dim myCount As Integer
    Dim myStop As Boolean
    Dim myRow As Integer
    Dim mEnd As Boolean
    Dim myTitle As String
    Dim myNACname As String
    ''' <summary>
    ''' In VB.NET the As clause covers every name in the list, so mySensu and proind are both
    ''' Integer.
    ''' </summary>
    Dim mySensu, proind As Integer
    ''' <summary>
    ''' m기간시작일 and m기간종료일 are Strings, not Dates, so any date comparison made with them follows
    ''' their text format.
    ''' </summary>
    Dim m기간시작일, m기간종료일 As String
    Dim myKind As Integer

    Dim mSujurate As String
    Dim mSujuStart As String
    Dim mSujuEnd As String

    Dim myRegID As String
    Dim BuseoName As String
    ''' <summary>
    ''' All four names are Decimal arrays. The empty parentheses give no size, so each stays Nothing
    ''' until it is given a ReDim or an assigned array, and indexing before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim uho(), uhp(), uhq(), uhr() As Decimal

    Dim myMaxnet As FarPoint.Win.ComplexBorderSide
    ''' <summary>
    ''' System.Array has no element type, so reading its elements gives Object values.
    ''' </summary>
    Dim m양식배열 As Array
    Dim dataPrint As frmPRINT '거래현항

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True on an explicit Dispose call and False when called from the finalizer,
        ' and only the explicit call may release managed components.
        If disposing Then
            ' components can be Nothing when the designer created no components, so the check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
