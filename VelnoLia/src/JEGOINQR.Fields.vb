Partial Public Class JEGOINQR

    ''' <summary>
    ''' The stock-in and stock-out totals (dt입고계, dt출고계) and the branch reserved-box and
    ''' box-conversion tables, sorted by item for DefaultView.Find in the row loop.
    ''' </summary>
    Private dt입고계 As DataTable
    Private dt출고계 As DataTable
    Private dtm_지점예약박스재고 As DataTable
    Private dtm_지점입고박스환산 As DataTable
    ''' <summary>
    ''' Lot quantities of the sheet's two lot columns (o로트수량1, o로트수량2, built in the load only when the
    ''' column is shown) and the item's packed code flags (acaf), decoded again for each row.
    ''' </summary>
    Private o로트수량1 As ITEM_로트
    Private o로트수량2 As ITEM_로트
    Private acaf As New ITEM_CODE4
    ''' <summary>
    ''' Set for the old layout of this screen; the handlers that serve only one layout test it.
    ''' </summary>
    Private is구버전 As Boolean

End Class
