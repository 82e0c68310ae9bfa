Partial Public Class TIOSHEET

    ''' <summary>
    ''' A new slip of the first input kind.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        initWork = 1
    End Sub

    ''' <summary>
    ''' A new slip of input kind pWork (1-based index of cb입력구분, read by FormLoad).
    ''' </summary>
    Public Sub New(ByVal pWork As Integer)
        InitializeComponent()
        initWork = pWork
    End Sub

    ''' <summary>
    ''' A new slip of input kind pWork for customer pCust (taken over by F상호칸으로).
    ''' </summary>
    Public Sub New(ByVal pWork As Integer, ByVal pCust As Integer)
        InitializeComponent()
        initWork = pWork
        initmCust = pCust
    End Sub

    ''' <summary>
    ''' Opens the existing slip pNo of date pDate (read by FormLoad through init_mDate/init_dNo).
    ''' </summary>
    Public Sub New(ByVal pDate As String, ByVal pNo As Integer)
        InitializeComponent()
        init_mDate = pDate
        init_dNo = pNo
    End Sub

    ''' <summary>
    ''' Quote around the date pattern of the slip-number queries.
    ''' </summary>
    Private Const Qid1 As String = "'"

    ''' <summary>
    ''' Column index of a sheet field, looked up through the form's fp유틸 f.
    ''' </summary>
    Private Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True, Optional ByVal is확장필드검사 As Boolean = True) As Integer
        Return f.pos(nStr, is오류창표시, is확장필드검사)
    End Function

End Class
