Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ' Upload (J_LandefenCard1906.Upload): the business number, its key and the collected period.
    Private mBizNo, mSaupjaId As String
    Private mXid As Integer
    Private mStartDate, mEndDate As String
    Private isUploadError, isKeepXmlFile As Boolean

    ' Card list grid (J_LandefenCard1906.CardList).
    Private colMap As fp유틸
    Private seqNo, lastInputCol As Integer
    Private sumKind As String
    Private lockedColor, doneColor As System.Drawing.Color

    ' Automatic slips (J_LandefenCard1906.PostRow): the default customer and account, the row columns and counters.
    Private 기본거래처코드, 기본계정코드, num제네릭4, num제네릭4_1 As Integer
    Private num제네릭4_2, 카드구분코드 As String
    Private gs_autono, gs_autoname, gs_guraename, gs_sigabunho, gs_gb, gs_gbname As Integer
    Private n전체건수, n처리건수 As Integer
    Private bln스킵, bln최초처리 As Boolean

    ' Saved card-name choice (J_LandefenCard1906.Accounts).
    Private zqs As String

    ' Attachment file name of the card row being filled (J_LandefenCard1906.CardList).
    Private attachName As String

End Class

Partial Public Class J_LandefenCard1906
    ''' <summary>
    ''' Column index of a sheet field, looked up through the fp유틸 that the last refresh bound to fp
    ''' (or the one the Load built, before any refresh).
    ''' </summary>
    Private Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True, Optional ByVal is확장필드검사 As Boolean = True) As Integer
        If fp유틸 Is Nothing Then Return zrt.pos(nStr, is오류창표시, is확장필드검사)
        Return fp유틸.pos(nStr, is오류창표시, is확장필드검사)
    End Function
End Class
