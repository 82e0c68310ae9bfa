Imports System.Data.OleDb

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the grid into edit mode on the active cell.
    ''' </summary>
    Private Sub mssmvmj()
        fp.EditMode = True
    End Sub

    ''' <summary>
    ''' Redraws the grid from the loaded account data.
    ''' </summary>
    Private Sub Fp출력()
        fp화면설정()
    End Sub

    ''' <summary>
    ''' Recounts the totals of the period.
    ''' </summary>
    Private Sub Fp합계출력()
        합계()
    End Sub

    Private Sub fp자료체크()
    End Sub

    Private Sub fp화면설정()
    End Sub

    Private Sub Get기본회사정보()
    End Sub

    ''' <summary>
    ''' Scrolls the grid so the cell just selected is in view.
    ''' </summary>
    Private Sub 셀선택표시()
        fp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Center, FarPoint.Win.Spread.HorizontalPosition.Center)
    End Sub

    Private Sub aa적용취소_거래처명수정(ByVal row As Integer, ByVal chk입금 As Boolean, ByVal chk출금 As Boolean)
    End Sub

    Private Sub a계좌내역전송금액변경()
    End Sub

    Private Sub AC입금(ByVal 금액 As Integer, ByVal 거래처 As String)
    End Sub

    Private Sub 데이터반영(ByVal 행 As String, ByVal NewJunNo As Integer, ByVal mycon As OleDbConnection, ByVal cmd As OleDbCommand)
    End Sub

    Private Sub T매출일괄()
    End Sub

    Private Sub 장부표시(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal 수불장부번호 As String)
    End Sub

    Private Sub SAABgh(ByVal 구분 As Integer, ByVal row As Integer)
    End Sub

    Private Sub 결제완료해지(ByVal row As Integer)
    End Sub

    Private Sub 전체적용(ByVal b As Boolean)
    End Sub

    Private Sub Fp입력(ByVal row As Integer)
    End Sub

    Private Sub aauv(ByVal 수량 As String, ByVal 수불번호 As String)
    End Sub

    Private Sub aave()
    End Sub

    Private Sub Set거래처선택(ByVal 거래처PK As Integer, ByVal row As Integer)
    End Sub

    Private Sub WorkBoard_aaa(ByVal row As Integer)
    End Sub

    Private Sub F_EXCELFILE()
    End Sub

    Private Sub ROW_2배색(ByVal row As Integer)
    End Sub

    Private Sub BANKControl_CodeNameText(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal 코드 As String)
    End Sub

    Private Sub InitRow(ByVal row As Integer)
    End Sub

    Private Sub xml파일생성()
    End Sub

    Private Sub e금융XML()
    End Sub
End Class
