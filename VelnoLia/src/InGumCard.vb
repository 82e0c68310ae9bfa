Imports dNet
Imports dNet2008.KTPhone
Imports VelnoLia.cObject
Imports System.Net.Json

Partial Public Class InGumCard
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents ck국세청자진발급 As System.Windows.Forms.CheckBox
    Friend WithEvents ck면세전용 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These public fields can be set by any code holding the form instance. Unless assigned
    ''' otherwise, Boolean fields start False, numeric fields start 0 and string fields start empty.
    ''' </summary>
    Public isDR_POS As Boolean = False
    Public mDate As String = ""
    Public mJunNo As Integer
    Public InWorkKind As Integer
    Public mCust As Integer
    Public mJi As Integer
    Public p승인번호 As String = ""
    Public p카드금액 As Decimal
    Public p비고 As String = ""
    Public is카드영수증인쇄생략 As Boolean
    Public is현금영수증 As Boolean

    ''' <summary>
    ''' It defaults to False like the other Boolean flags, so it stays off until some code sets it.
    ''' </summary>
    Public go승인취소 As Boolean

    Public p수정코드 As Integer = 0
    ''' <summary>
    ''' It is the only public flag here that starts True, so a caller that wants it off must set it
    ''' to False explicitly.
    ''' </summary>
    Public is포인트누적표시 As Boolean = True

    ''' <summary>
    ''' The list is created together with the form, so it is never Nothing at construction. Because
    ''' ArrayList is untyped, every item comes back as Object and must be cast by whoever reads it.
    ''' </summary>
    Public al미니프린터_인쇄정보 As New ArrayList
    ''' <summary>
    ''' Both references start as Nothing and must be assigned before any code dereferences them.
    ''' </summary>
    Public f전표 As fp유틸
    Public Fps전표 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Both values start at 0 until some code assigns them.
    ''' </summary>
    Public gum수정전 As Decimal
    Public vat수정전 As Decimal

    Public p면세금액 As Decimal

    Public is복합결재승인only As Boolean

    Public 승인취소_성공_전표삭제요청 As Boolean

    ''' <summary>
    ''' These private fields are visible only inside this class. p대화결과 starts as DialogResult.None,
    ''' whose underlying value is 0.
    ''' </summary>
    Dim p승인여부 As String = ""
    Dim p대화결과 As DialogResult
    Dim mCustNo As Integer
    ''' <summary>
    ''' Setting keys of the print options, the ones the save code writes.
    ''' </summary>
    Private Const CARDPRINT As String = "pc_print_on"
    Private Const ITEMEXCEPT As String = "pc_ck품목외발행"
    Private Const ITEMCODE As String = "pc_품목관리코드인쇄"
    Private Const 면세전용 As String = "면세전용"

    ''' <summary>
    ''' InitializeComponent must run before any code touches a control field, because until it
    ''' creates them every control reference above is Nothing.
    ''' </summary>
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form still releases its window and child controls
        ' even if disposing the component container throws.
        Try
            ' Managed objects are released only when disposing is True, which is the explicit
            ' Dispose path; the finalizer path passes False and must not touch them. components
            ' can be Nothing, so it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call always runs last, after this class's own cleanup, whatever the value
            ' of disposing.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
