Imports System.Data.OleDb
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class XVAT

    ''' <summary>
    ''' Last query of the tax-invoice list (read by the Hometax export) and the row found in it.
    ''' </summary>
    Private dt조회 As DataTable
    Private i조회위치 As Integer
    ''' <summary>
    ''' Set when the editing sheet holds changes not yet saved.
    ''' </summary>
    Private isDirty As Boolean
    ''' <summary>
    ''' Rows the last save's statement (F계산서저장) stored.
    ''' </summary>
    Private i저장건수 As Integer

    ''' <summary>
    ''' Opens cn (isOpen True) or closes it (False) when it is not already in that state.
    ''' </summary>
    Private Sub DBConn(ByVal cn As OleDbConnection, ByVal isOpen As Boolean, ByVal isMsg As Boolean)
        If isOpen Then
            If cn.State <> ConnectionState.Open Then cn.Open()
        Else
            If cn.State <> ConnectionState.Closed Then cn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Guard of the e-invoice menu; its condition is one of the hidden ones and goes to the hidden runtime.
    ''' </summary>
    Private Function NTI(ByVal s As String) As Boolean
        Return HiddenRuntime.e6EgGHlmH(CInt(util.drVAL(s, True)))
    End Function

    ''' <summary>
    ''' The reject message as stored; no cleaning rule is known.
    ''' </summary>
    Private Function CleanMessage(ByVal s As String) As String
        Return s
    End Function

    ''' <summary>
    ''' Saves the invoice on the entry sheet as bt저장 does (F계산서저장) and answers how many rows that save
    ''' stored: 0 when one of its checks stopped it or its statement failed.
    ''' </summary>
    Private Function mu전자계산서인증관련저장() As Integer
        i저장건수 = 0 : F계산서저장()
        Return i저장건수
    End Function

    ''' <summary>
    ''' The list grid's columns from the invoice layout (F043): built while loading, before F화면배치적용 sets their
    ''' widths and F읽기 fills them (avkg), and again after the layout is changed (F칼럼리셋).
    ''' </summary>
    Private Sub avkg()
        FP_파일불러오기FORM()
    End Sub
    Private Sub F칼럼리셋()
        FP_파일불러오기FORM()
    End Sub

    ''' <summary>
    ''' Steps of the tax-invoice screen whose bodies are not in the sources. They keep the callers'
    ''' contracts (checks answer False) and do nothing else.
    ''' </summary>
    Private Sub F입력설정(ByVal isOn As Boolean)
    End Sub
    Private Sub avkq(ByVal cn As OleDbConnection, ByVal a As Boolean, ByVal b As Boolean)
    End Sub
    Private Function avmm(ByVal nRow As Integer) As Boolean
        Return False
    End Function
    Private Sub sb전자계산서_reader(ByVal cn As OleDbConnection, ByVal a As Boolean, ByVal b As Boolean)
    End Sub
    Private Sub av제목표시()
    End Sub
    Private Sub e폭표시(ByVal isOn As Boolean)
    End Sub
    Private Sub mu복수공급자선택(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub cm조회()
    End Sub
    Private Sub mu전자계산서확인()
    End Sub
    Private Sub avmn(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub av작성일자이전(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub av과세구분(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub av영수청구(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub avmj(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal sKey As String, ByVal isOn As Boolean)
    End Sub
    Private Sub avkh(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal fpS As FarPoint.Win.Spread.SheetView, ByVal isOn As Boolean)
    End Sub
    Private Sub avml()
    End Sub
    Private Sub avon(ByVal nRow As Integer, ByVal nCol As Integer)
    End Sub
    Private Sub sum_fpS(ByVal fpS As FarPoint.Win.Spread.SheetView)
    End Sub
    Private Sub A초기화(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub A엑박번역()
    End Sub
    Private Sub A빠른수정(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub 거래열기(ByVal fpS As FarPoint.Win.Spread.SheetView)
    End Sub
    Private Sub fpS칼럼재설정(ByVal fpS As FarPoint.Win.Spread.SheetView)
    End Sub
    Private Sub fp양식에쓰기(ByVal fpS As FarPoint.Win.Spread.SheetView, ByVal s양식 As String, ByVal isOn As Boolean)
    End Sub
    Private Sub 모두클리어()
    End Sub
    Private Sub x작업지시(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub 탭컨트롤수정(ByVal isOn As Boolean)
    End Sub
    Private Sub x수정()
    End Sub

End Class
