Imports System.Data.OleDb

Partial Public Class ItemGet

    ''' <summary>
    ''' The item card as its callers open it: s작업구분 is the job ("품목생성", "단가바코드", "선택없이바로실행",
    ''' "W_ITEM"...), n품목코드 the item code to load (0 for a new item), _대분류코드 the category a new item
    ''' starts in, and is포스 marks a call from the POS screens. cn품목DB is the card's own connection.
    ''' </summary>
    Public Sub New(Optional ByVal pWORK As String = "", Optional ByVal p품목코드 As Integer = 0, Optional ByVal p대분류코드 As Integer = 0, Optional ByVal pis포스 As Boolean = False)
        MyBase.New()
        InitializeComponent()
        cn품목DB = New OleDbConnection(config.ConnStr)
        s작업구분 = pWORK
        n품목코드 = p품목코드
        _대분류코드 = p대분류코드
        is포스 = pis포스
    End Sub

    Private _대분류코드 As Integer

End Class
