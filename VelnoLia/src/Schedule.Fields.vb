Partial Public Class Schedule

    ''' <summary>
    ''' Day-grid column indexes: hour and minute, holiday shift, repeat cycle, memo, alarm, author, time.
    ''' </summary>
    Private akqu, akqv, akqz, akra, akrc, akre, akrg, akrh As Integer
    ''' <summary>
    ''' Repeat-grid column indexes.
    ''' </summary>
    Private akrm, akrn, akro, akrp, akrq, akrr, akrs, akrt, akru As Integer
    ''' <summary>
    ''' Width given to every line TextToRtf writes into a month or week cell.
    ''' </summary>
    Private akqj As Integer
    ''' <summary>
    ''' Kind characters (second character of REE2), aligned with akrk's labels and akrl's RGB triples.
    ''' </summary>
    Private akrj() As String
    Private akrl(,) As Integer
    ''' <summary>
    ''' Set by TextToRtf when a cell needs rich text: akrx is then used, akrv otherwise.
    ''' </summary>
    Private akrz As Boolean
    Private akrx As New FarPoint.Win.Spread.CellType.RichTextCellType
    Private akrv As New FarPoint.Win.Spread.CellType.TextCellType

End Class
