Partial Public Class Schedule

    ''' <summary>
    ''' Day-grid column indexes: hour and minute, holiday shift, repeat cycle, memo, alarm, author, time.
    ''' </summary>
    Private col시, col분, col휴일넘김, col반복주기, akrc, akre, akrg, akrh As Integer
    ''' <summary>
    ''' Repeat-grid column indexes.
    ''' </summary>
    Private akrm, akrn, akro, akrp, akrq, akrr, akrs, akrt, akru As Integer
    ''' <summary>
    ''' Width given to every line TextToRtf writes into a month or week cell.
    ''' </summary>
    Private n줄폭 As Integer
    ''' <summary>
    ''' Kind characters (second character of REE2), aligned with a구분명's labels and a구분색상's RGB triples.
    ''' </summary>
    Private a구분문자() As String
    Private a구분색상(,) As Integer
    ''' <summary>
    ''' Set by TextToRtf when a cell needs rich text: ty리치텍스트 is then used, ty텍스트 otherwise.
    ''' </summary>
    Private is리치텍스트 As Boolean
    Private ty리치텍스트 As New FarPoint.Win.Spread.CellType.RichTextCellType
    Private ty텍스트 As New FarPoint.Win.Spread.CellType.TextCellType

End Class
