Partial Public Class frmSPACE

    ''' <summary>
    ''' Test print of the delivery statement (qsr, case 0): the grids print as invisible layout
    ''' guides, as in F거래인쇄.
    ''' </summary>
    Private Sub qrq()
        F거래인쇄선감추기()
    End Sub

    ''' <summary>
    ''' Test print of the accounting voucher (qsr, case 2): with is필터적용 the data stays and only
    ''' the cells turn transparent.
    ''' </summary>
    Private Sub qrp(ByVal is필터적용 As Boolean)
        F회계선감추기(is필터적용)
    End Sub
End Class
