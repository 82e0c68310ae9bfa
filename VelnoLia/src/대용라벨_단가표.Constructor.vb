Partial Public Class 대용라벨_단가표
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ck수정모드 As System.Windows.Forms.CheckBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents Fp대용 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp신양 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp신양S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp대용S As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Public so the caller can read it after the dialog closes; it stays 0 until assigned.
    ''' </summary>
    Public n리턴 As Decimal
    ''' <summary>
    ''' Like eColumn, it defaults to 0, so 0 cannot tell the caller whether a cell was picked.
    ''' </summary>
    Public eRow As Integer
    Public eColumn As Integer
    Private strNo1 As String = ""
    ''' <summary>
    ''' Unlike strNo1, these start as Nothing rather than an empty string.
    ''' </summary>
    Private strNo2, strSeq1 As String
    Private bReady As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization,
        ' and only if a container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
