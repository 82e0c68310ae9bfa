Partial Public Class XMEMO_editNew

    ''' <summary>
    ''' The attached photo as stored (사진) and its 77×60 JPEG thumbnail (사진작은것), with the
    ''' decoded images they come from.
    ''' </summary>
    Private mem사진, mem사진작은것 As Byte()
    Private img사진, img사진작은것 As System.Drawing.Image
    ''' <summary>
    ''' Window title, author and public flag taken when the memo is saved.
    ''' </summary>
    Private m창제목, m게시자ID As String
    Private m공개여부 As Boolean

End Class
