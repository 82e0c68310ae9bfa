<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class POSconfig
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents rbscr1280x1024고객 As System.Windows.Forms.RadioButton
    Friend WithEvents rbScr1024x768고객 As System.Windows.Forms.RadioButton
    Friend WithEvents rbscr고객OFF As System.Windows.Forms.RadioButton
    Friend WithEvents ck품목란금액부가세포함인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' UpDown매출할인버림자릿수 follows the same NumericUpDown rules as UpDown수량허용자리수: a Decimal Value
    ''' limited by Minimum and Maximum.
    ''' </summary>
    Friend WithEvents UpDown매출할인버림자릿수 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' All three flags are Private because class-level Dim defaults to Private. VB runs field
    ''' initializers right after MyBase.New and before InitializeComponent, so they are already
    ''' False when any event fires while the designer sets control properties.
    ''' </summary>
    Dim _DB_Read As Boolean = False
    Dim _제품군변경 As Boolean = False
    Dim _프린터수정 As Boolean = False

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New must run first, and the control fields stay Nothing until InitializeComponent has
    ''' created them. Any constructor code that touches a control belongs after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

#End Region

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form's Dispose still runs if disposing the
        ' components container throws.
        Try
            ' components can be Nothing when no component needed a container. When disposing is
            ' False the call comes from the finalizer, and managed objects must not be touched, so
            ' both conditions are required.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and disposes the child controls in
            ' its Controls collection. It runs in both the explicit and the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
