Partial Public Class BARCODE

    ''' <summary>
    ''' The text the empty label cells of the whole-sheet grid show before a number (F라벨그리드초기화 fills the
    ''' same cells with the same prefix).
    ''' </summary>
    Private Const sp As String = "빈라벨"

    ''' <summary>
    ''' Whether the screen is in its formula view. Nothing switches that view on, so it is off.
    ''' </summary>
    Private Function 수식보기() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Sizes the whole-sheet grid to n행 label rows and n열 label columns; row 0 and column 0 are
    ''' the margins, so the labels are rows 1..n행 and columns 1..n열.
    ''' </summary>
    Private Sub F라벨사이즈설정(ByVal n행 As Integer, ByVal n열 As Integer)
        Fp전체여백S.RowCount = n행 + 1
        Fp전체여백S.ColumnCount = n열 + 1
    End Sub

    ''' <summary>
    ''' Takes the start position from the active cell of the start grid, counted row by row; with
    ''' no active cell it starts at row n행, column n열 (1-based).
    ''' </summary>
    Private Sub F시작위치설정(ByVal n행 As Integer, ByVal n열 As Integer)
        Dim row As Integer = Fp시작위치S.ActiveRowIndex
        Dim col As Integer = Fp시작위치S.ActiveColumnIndex
        If row < 0 Or col < 0 Then row = n행 - 1 : col = n열 - 1
        n시작위치 = row * Fp시작위치S.ColumnCount + col
    End Sub

    ''' <summary>
    ''' Splits an amount text at its decimal point: the whole part when b정수부 is True, the
    ''' fraction digits otherwise.
    ''' </summary>
    Private Function 금액분리(ByVal s금액 As Object, ByVal b정수부 As Boolean) As String
        Dim s As String = util.NullToStr(s금액).Trim
        Dim n As Integer = s.IndexOf(".")
        If b정수부 Then Return IIf(n < 0, s, s.Substring(0, Math.Max(n, 0)))
        Return IIf(n < 0, "", s.Substring(n + 1))
    End Function

    ''' <summary>
    ''' Runs after a row of outside-made output is filled. Nothing more is written per business
    ''' place.
    ''' </summary>
    Private Sub 사업장출력()
    End Sub

    ''' <summary>
    ''' Output rights of this screen. The screen itself opens under the stock menu's right 8
    ''' (menuGO: ChkPass(Initial.MAIN재고, 8) before BARCODE), held in the signed-in user's stored
    ''' permission text; the output rights are read from that same stored right. Nothing is granted
    ''' without it.
    ''' </summary>
    Private NotInheritable Class enFormSec
        Public Shared Function FormSecRead(ByVal s폼 As String, ByVal s컨트롤 As String, ByVal s항목 As String) As String
            If config.ChkPass(Initial.MAIN재고, 8) Then Return "True"
            Return "False"
        End Function
    End Class

End Class
