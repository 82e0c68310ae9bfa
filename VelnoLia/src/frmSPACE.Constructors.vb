Partial Public Class frmSPACE

    ''' <summary>
    ''' Plain construction, used where the form is opened for the settings screen alone.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Print construction: the sheet becomes the source sheet (FpSh) every print routine reads.
    ''' </summary>
    Public Sub New(ByVal FpS As FarPoint.Win.Spread.SheetView)
        InitializeComponent()
        Me.FpSh = FpS
    End Sub

    ''' <summary>
    ''' Settings construction from a screen's margin button: the number is the tab the load handler
    ''' selects (ROOTSEL), e.g. 1 from Tio___ and 2 from JUNPO.
    ''' </summary>
    Public Sub New(ByVal nTab As Integer)
        InitializeComponent()
        Me.ROOTSEL = nTab
    End Sub

    ''' <summary>
    ''' Test print of the delivery statement (bt테스트인쇄_Click, case 0): the grids print as invisible layout
    ''' guides, as in F거래인쇄.
    ''' </summary>
    Private Sub F거래테스트인쇄준비()
        F거래인쇄선감추기()
    End Sub

    ''' <summary>
    ''' Test print of the accounting voucher (bt테스트인쇄_Click, case 2): with is필터적용 the data stays and only
    ''' the cells turn transparent.
    ''' </summary>
    Private Sub F회계테스트인쇄준비(ByVal is필터적용 As Boolean)
        F회계선감추기(is필터적용)
    End Sub
End Class
