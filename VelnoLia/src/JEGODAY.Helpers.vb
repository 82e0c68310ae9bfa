Partial Public Class JEGODAY

    ''' <summary>
    ''' init_Pos reads the REV102 column positions only when this is on. No part sets it, so the
    ''' fields keep their previous values (off).
    ''' </summary>
    Private ReadOnly USE_JEGODAY_REV102 As Boolean = False

    ''' <summary>
    ''' Run for each fBatchForm row before the stock figures are read: nothing supplies the store
    ''' and item figures any more, so they start from zero for every row instead of carrying over
    ''' from the previous one.
    ''' </summary>
    Private Sub STOM창고읽기(ByVal i As Integer)
        전월재고수량 = 0 : 기간증감수량 = 0 : 기말재고수량 = 0 : 실재고수량 = 0
        전월마감차액 = 0 : 전월재고액 = 0 : 전월평가금액 = 0 : 전월평가차감액 = 0
    End Sub

    Private Sub STOM품목읽기(ByVal i As Integer)
        부수량1 = 0 : 부수량2 = 0 : 부수량3 = 0 : 부수량4 = 0 : 부수량5 = 0
        박스입수 = 0
    End Sub

    ''' <summary>
    ''' The previous-week sales and expense figures for row I of frmPRINT; with no source for them
    ''' they are cleared per row.
    ''' </summary>
    Private Sub print前周買上(ByVal I As Integer)
        zdQBAN = 0 : zdQBX = 0 : zdQSET = 0 : zdQPAN = 0 : zdQGAN = 0
        a1QBAN = 0 : a1QBX = 0 : a1QSET = 0 : a1QGAN = 0
    End Sub

    Private Sub print前周経費(ByVal I As Integer)
        a2QBAN = 0 : a2QBX = 0 : a3QBX = 0 : a3QGAN = 0 : a2QSLY = 0 : a3QBAN = 0
        w2QBAN = 0 : w3QBAN = 0 : a2QMAR = 0 : a2QTAX = 0
    End Sub

    ''' <summary>
    ''' The per-row costing SHOW자료 runs before reading row I's totals: the manufacturing cost and
    ''' price start from zero for each row.
    ''' </summary>
    Private Sub SHOW자료1(ByVal I As Integer)
        t제조원가 = 0
    End Sub

    Private Sub SHOW자료2(ByVal I As Integer)
        t제조판매가 = 0
    End Sub

    ''' <summary>
    ''' The normal-layout fill for sheet row nRow of part nPart (the svFJEGO = 2 path copies abpk
    ''' directly); nothing else is known of it, so the row is left as written.
    ''' </summary>
    Private Sub BASE_PRINT_NORMAL(ByVal nRow As Integer, ByVal nPart As Integer)
    End Sub

    ''' <summary>
    ''' True when row i of fpX holds an item (a positive 품목 code); JEGODAY_RESET() keeps only those.
    ''' </summary>
    Private Function JEGODAY_IS제품(ByVal i As Integer) As Boolean
        Return util.drVAL(fpX.fpS.Cells(i, fpX.pos("품목", True)).Text, True) > 0
    End Function

    ''' <summary>
    ''' Per-row reset before the valuation of row i: the carried per-row figures start from zero.
    ''' </summary>
    Private Sub JEGODAY_RESET(ByVal i As Integer)
        STOM창고읽기(i)
        STOM품목읽기(i)
    End Sub
End Class
