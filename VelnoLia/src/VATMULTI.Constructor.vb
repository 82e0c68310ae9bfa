' Construction runs the base Form constructor and then InitializeComponent, and the private fields
' below are visible to every partial part of VATMULTI.
Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' Fields of 그리드정의, 화면초기화 and the closing handler (VATMULTI.Load).
    Private fpUtil, fpUtilDB As fp유틸
    ''' <summary>
    ''' This initializer runs right after MyBase.New and before InitializeComponent, so the cell
    ''' type exists for each new form.
    ''' </summary>
    Private comboCellType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private 복수거래처사원창 As GS_Selector
    Private 이전FPART, 거래처사원선택값 As String
    Private 로드완료 As Boolean
    Private 선택건수 As Integer
    Private 선택합계 As Decimal

End Class
