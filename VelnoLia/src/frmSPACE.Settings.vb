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
    ''' Sets up the three 거래 grids (F거래그리드설정), with the cell types F거래그리드설정 and the later setups hand out.
    ''' </summary>
    Private Sub F거래인쇄설정()
        If ct기본 Is Nothing Then ct기본 = New FarPoint.Win.Spread.CellType.TextCellType
        If ct세로쓰기 Is Nothing Then ct세로쓰기 = New FarPoint.Win.Spread.CellType.TextCellType
        If ct줄바꿈 Is Nothing Then ct줄바꿈 = New FarPoint.Win.Spread.CellType.TextCellType
        F거래그리드설정()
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
        TabControl1_SelectedIndexChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes the sample texts into the tax-invoice grids, then shades their label cells and writes
    ''' the fixed captions.
    ''' </summary>
    Private Sub F기본값주기(ByVal sender As Object, ByVal e As EventArgs)
        Sub_세금계산서()
        F세금라벨셀표시()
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
    Private Sub F거래테스트샘플표시()
        Sub_SAMPLE()
    End Sub

    ''' <summary>
    ''' Test print of the tax invoice, before printing: the grids lose their lines and shading
    ''' (F세금테스트인쇄준비), then get the sample texts (F세금테스트샘플표시).
    ''' </summary>
    Private Sub F세금테스트인쇄준비()
        F세금라인선감추기()
    End Sub
    Private Sub F세금테스트샘플표시()
        Sub_세금계산서()
    End Sub

End Class
