Imports System.Data.OleDb

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

#Region " 권한 "

    ''' <summary>
    ''' Rights the screen asks for through SecAUTH.
    ''' </summary>
    Private Enum RS
        Paper
    End Enum

    ''' <summary>
    ''' No rights table is mapped for this screen, so every right is refused.
    ''' </summary>
    Private Function SecAUTH(ByVal 권한 As RS) As Boolean
        Return False
    End Function

#End Region

    ''' <summary>
    ''' Account text of fpAIS, cleared when the detail is reset.
    ''' </summary>
    Private m_계좌텍스트 As String
    ''' <summary>
    ''' Font of a 분류1 cell whose customer text holds "±"; Nothing keeps the sheet's font.
    ''' </summary>
    Private m_분류1글꼴 As System.Drawing.Font

    Private Sub waitCursor(ByVal b As Boolean)
        If b Then Me.Cursor = Cursors.WaitCursor Else Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bcy(ByVal b As Boolean)
    End Sub

    Private Function 열림폼번호() As Integer
        Return 0
    End Function

    Private Sub s_fc2(ByVal b As Boolean)
        If b Then fp.Focus() Else tb답변.Focus()
    End Sub

    Private Sub Expr_Set(ByVal cn As OleDbConnection)
    End Sub

    ''' <summary>
    ''' Puts the list back as it was: reloads it the way bt새로고침 does.
    ''' </summary>
    Private Sub tuS(ByVal cn As OleDbConnection)
        F목록새로고침(cn, -1)
    End Sub

    ''' <summary>
    ''' Leaves edit mode without saving.
    ''' </summary>
    Private Sub qtau(ByVal cn As OleDbConnection)
        CompayBtt(True)
    End Sub

    Private Sub F테이블순위번호쿼리(ByVal cn As OleDbConnection, ByVal n As Integer)
    End Sub

    Private Sub icp(ByVal cn As OleDbConnection)
    End Sub

    ''' <summary>
    ''' Selects the matched row of Fp계좌조회.
    ''' </summary>
    Private Sub F계좌조회행선택(ByVal row As Integer)
        With Fp계좌조회.ActiveSheet
            .ClearSelection()
            .SetActiveCell(row, 0)
            .AddSelection(row, 0, 1, .ColumnCount)
        End With
    End Sub

    Private Sub icc(ByVal row As Integer)
    End Sub

    Private Sub ics(ByVal cn As OleDbConnection, ByVal b As Boolean)
    End Sub

    Private Sub icf(ByVal b As Boolean)
    End Sub

    Private Sub ico()
    End Sub

    ''' <summary>
    ''' Automatic refresh of the list, as bt새로고침 does it.
    ''' </summary>
    Private Sub F자동새로고침()
        Dim cn As New OleDbConnection(HostConnStr)
        cn.Open()
        F목록새로고침(cn, -1)
        cn.Close()
    End Sub

    Private Function iel() As String
        Return ""
    End Function

    ''' <summary>
    ''' Matches the selected order's deposit (F입금자동매칭); when it stops, the reason left in m_입금매칭결과 is shown.
    ''' </summary>
    Private Sub F입금매칭실행(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cn As New OleDbConnection(HostConnStr)
        cn.Open()
        If Not F입금자동매칭(cn) AndAlso m_입금매칭결과 <> "" Then MsgBox(m_입금매칭결과)
        If cn.State = ConnectionState.Open Then cn.Close()
    End Sub

    Private Sub prtLog(ByVal cn As OleDbConnection, ByVal 업무 As String, ByVal 값 As String, ByVal b As Boolean)
    End Sub

    Private Function 상품권출력(ByVal cn As OleDbConnection) As Boolean
        Return False
    End Function

    Private Function 전자세금계산서(ByVal cn As OleDbConnection, ByVal logCn As OleDbConnection) As Boolean
        Return False
    End Function

    Private Sub 출력정지(ByVal cn As OleDbConnection)
    End Sub

    Private Sub COrderMsn손익금액변경(ByVal cn As OleDbConnection, ByVal b As Boolean)
    End Sub

#Region " 하나로택배 "

    ' Read by 하나로택배Insert: the reason it stopped or what it stored, the amounts of the label, the
    ' order lines and the PIC unit written to the work log.
    Private 처리결과 As String
    Private 결제금액 As Integer
    Private 수수료금액 As Integer
    Private 주문목록 As New List(Of String)
    Private PIC단위 As String = ""

    Private Sub pz합포장Detail(ByVal cn As OleDbConnection, ByVal 구분 As Integer, ByVal seq As Integer, ByVal b As Boolean)
    End Sub

#End Region

End Class
