Partial Public Class k_hap
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Fp매출갑 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp매출갑S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp매출을 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp매출을S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp매입갑 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp전자매출갑 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp전자매출갑S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp매입갑S As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Defaults to False, so the form starts in its non-exempt mode until a caller sets it.
    ''' </summary>
    Public is면세 As Boolean = False
    Public WORK As String
    ''' <summary>
    ''' Unlike the other string fields here, which start as Nothing, this one starts as an empty
    ''' string.
    ''' </summary>
    Public p사업자번호 As String = ""
    Public p년기 As String
    Public p기간 As String
    Public p기간월일 As String
    Public o As frmPRINT
    Public o전자 As frmPRINT
    Public ck전자계산서용 As CheckBox

    ''' <summary>
    ''' Field initializers above run before InitializeComponent, so the designer code sees these
    ''' defaults.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
