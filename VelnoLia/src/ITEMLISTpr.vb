Partial Public Class ITEMLISTpr
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call, so managed components are
        ' released then and never during finalization, when they may already be collected.
        If disposing Then
            ' The Nothing check stops a form without designer components from raising
            ' NullReferenceException during disposal.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the window handle and child controls are released
        ' even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

#Region " 지역변수 "
    ''' <summary>
    ''' These Integer fields start at zero, and the Boolean and String fields below start as False
    ''' and Nothing, until form code assigns them.
    ''' </summary>
    Private xTAB지점 As Integer
    Private xTAB전체지점수 As Integer

    Private xBTN변경 As String

    ''' <summary>
    ''' Controls may be touched only from the thread that created them, so work run on this thread
    ''' must marshal updates to the progress controls through Invoke or BeginInvoke.
    ''' </summary>
    Private xThreadPr As System.Threading.Thread

    Private xProgress크기 As Integer
    Private xCancleJOB As Boolean

    Private xMAX수량 As Integer
    Private n지점구분 As Integer

    ''' <summary>
    ''' The array is Nothing until it is allocated, so reading its Length or an element before that
    ''' throws NullReferenceException.
    ''' </summary>
    Private a지점목록() As Integer

    Private dt본사재고 As DataTable     'ACT: 재고량
    Private dt매장재고 As DataTable
    Private dt박스재고 As DataTable
    Private x본사현재고 As C본사재고

    Private dt본사현재고 As DataTable
    Private dt발가 As DataTable
    Private yjc As Integer

    ''' <summary>
    ''' Declared as the untyped System.Array, its elements come back as Object and need a cast
    ''' before use as a specific type.
    ''' </summary>
    Private a보고서양식 As Array
    Private xAUTOComma As Boolean

    Private s보고서명 As String

    Private s제목설정키 As String

    Private xMASTERCOUNT As Integer

    Private s폭디폴트 As String

    Private s폰트디폴트 As String

    Private xDRQWRY As String

    Private str거래처 As String
    Private str지점 As String

    Private frm프린트 As frmPRINT

    Private 본지점 As C지점고정

    ''' <summary>
    ''' An OleDbCommand runs only once its Connection is set and open, and it keeps any Parameters
    ''' added to it across repeated executions.
    ''' </summary>
    Private LOT품목명령 As OleDb.OleDbCommand
    Private LOT전표번호 As Integer
    Private LOT행번 As Integer

#End Region

End Class
