Partial Public Class frmSPACE

    ''' <summary>
    ''' Language of the layout-check messages.
    ''' </summary>
    Private Enum eng_kor
        engKOR
    End Enum

    ''' <summary>
    ''' True while the layout check view of screen part sCode is switched on (the sample methods
    ''' then leave the grids alone). Nothing switches it on, so it is off.
    ''' </summary>
    Private Function anaDebugMsgBoxLng(ByVal sCode As String, ByVal lang As eng_kor) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Sets up the three 거래 grids (qrv), with the cell types qrv and the later setups hand out.
    ''' </summary>
    Private Sub F거래인쇄설정()
        If qre Is Nothing Then qre = New FarPoint.Win.Spread.CellType.TextCellType
        If qrf Is Nothing Then qrf = New FarPoint.Win.Spread.CellType.TextCellType
        If qrg Is Nothing Then qrg = New FarPoint.Win.Spread.CellType.TextCellType
        qrv()
    End Sub

    ''' <summary>
    ''' Sets up the five tax-invoice grids (label lists, styles, stored widths and heights).
    ''' </summary>
    Private Sub F세금인쇄설정()
        F출력물화면관련변수호출()
    End Sub

    ''' <summary>
    ''' Sets up the voucher grid.
    ''' </summary>
    Private Sub F회계인쇄설정()
        F출력물화면관련변수호출회계전표()
    End Sub

    ''' <summary>
    ''' The book-number, name, date and total grids are fully set up by F세금인쇄설정; nothing is left
    ''' to do per grid.
    ''' </summary>
    Private Sub F세금책번호설정()
    End Sub
    Private Sub F세금상호설정()
    End Sub
    Private Sub F세금작성일설정()
    End Sub
    Private Sub F세금합계금액설정()
    End Sub

    ''' <summary>
    ''' Loads the margin boxes from the grids of the current tab (as a tab change does).
    ''' </summary>
    Private Sub F여백정보호출()
        qsv(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes the sample texts into the tax-invoice grids, then shades their label cells and writes
    ''' the fixed captions.
    ''' </summary>
    Private Sub F기본값주기(ByVal sender As Object, ByVal e As EventArgs)
        Sub_세금계산서()
        qrt()
    End Sub

    ''' <summary>
    ''' Writes the sample texts into the 거래 grids.
    ''' </summary>
    Private Sub F기본값주기_거래()
        Sub_SAMPLE()
    End Sub

    ''' <summary>
    ''' Test print of the delivery statement, after the preview: the sample texts go back in.
    ''' </summary>
    Private Sub qrs()
        Sub_SAMPLE()
    End Sub

    ''' <summary>
    ''' Test print of the tax invoice, before printing: the grids lose their lines and shading
    ''' (qro), then get the sample texts (qrr).
    ''' </summary>
    Private Sub qro()
        F세금라인선감추기()
    End Sub
    Private Sub qrr()
        Sub_세금계산서()
    End Sub

End Class
