Partial Public Class Desk교육관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NO of the registration shown in the input fields (0 while a new one is being entered).
    ''' </summary>
    Private 현재교육번호 As Integer
    ''' <summary>
    ''' True from bt추가 until the next save or cancel: the save inserts instead of updating.
    ''' </summary>
    Private 신규입력 As Boolean
    ''' <summary>
    ''' Passed to G_EDIT: False for a search started by Enter, True once a search has run.
    ''' </summary>
    Private 거래처재검색 As Boolean
End Class
