Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class J_CustTeltaDex : Inherits System.Windows.Forms.Form

    ' Methods the class calls that no piece held any more, written from their callers.

    ''' <summary>Busy state of a load: wait cursor and a locked grid while True.</summary>
    Private Sub F작업중표시(ByVal isBusy As Boolean)
        Me.Cursor = If(isBusy, Cursors.WaitCursor, Cursors.Default)
        fp.Enabled = Not isBusy
    End Sub

    ''' <summary>The table the bank load has just written to the sheet, kept for later use.</summary>
    Private aagl_Table As DataTable
    Private Sub aagl(ByVal dt As DataTable)
        aagl_Table = dt
    End Sub

    ''' <summary>Run after the bank load closes its connection: the grid gets its colours back.</summary>
    Private Sub F그리드색상복구()
        fp색상(False)
    End Sub

    ''' <summary>Reloads the grid after a business-number change: the same search as btDB검색.</summary>
    Private Sub F사업자번호_변경시그리드로드합니다()
        자료조회()
    End Sub

    Private Sub F통장내역사업자번호_변경시그리드로드합니다()
        자료조회()
    End Sub

    Private Sub 자료조회()
        btDB검색_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>MenuItem가수금: loads the suspense-receipt grid on a connection of its own.</summary>
    Private Sub F가수금조회(ByVal sender As Object, ByVal e As EventArgs)
        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            fp가수금_S(conn)
        End Using
    End Sub

    ''' <summary>Posts one checked row of a group under the group's number, as the single-row path does.</summary>
    Private Sub F그룹행전표저장(ByVal i As Integer, ByVal 그룹번호 As Integer, ByVal 연결객체 As OleDbConnection, ByVal cmd As OleDbCommand)
        경비전표저장(CStr(i), 그룹번호, 연결객체, cmd)
    End Sub

    ''' <summary>The account lookup before a transaction load: the bank names.</summary>
    Private Sub get조회계좌정보()
        get은행명()
    End Sub

    ''' <summary>Spreads the account transactions' account numbers over the grid.</summary>
    Private Sub call_spread_계좌거래내역()
        fp계좌번호표시()
    End Sub

    ''' <summary>Keeps the record key of row i of sh.</summary>
    Private ssetULL_keys As New Dictionary(Of Integer, String)
    Private Sub ssetULL(ByVal sh As SheetView, ByVal i As Integer, ByVal key As String)
        ssetULL_keys(i) = key
    End Sub

    ''' <summary>Shows the customer name in row i's 거래처 cell note.</summary>
    Private Sub fp명표시(ByVal sh As SheetView, ByVal i As Integer, ByVal name As String)
        sh.Cells(i, z_fpUtil.pos("거래처", True, True)).Note = name
    End Sub

    ''' <summary>Row colour by direction of the money: deposits and withdrawals differ.</summary>
    Private Sub call_fp가수금S색상변화(ByVal sh As SheetView, ByVal i As Integer, ByVal 입출금 As String)
        sh.Rows(i).ForeColor = If(util.drVAL(입출금, True) < 0, Color.Red, SystemColors.ControlText)
    End Sub

    ''' <summary>Alternating background per voucher number: a new number flips the shade.</summary>
    Private 배경_전번호 As String = Nothing
    Private 배경_짝 As Boolean
    Private Sub fpS배경색입히기(ByVal sh As SheetView, ByVal i As Integer, ByVal 번호 As String)
        If 번호 <> 배경_전번호 Then 배경_짝 = Not 배경_짝 : 배경_전번호 = 번호
        sh.Rows(i).BackColor = If(배경_짝, Color.WhiteSmoke, Color.White)
    End Sub

    Private Sub 전표번호처리별칼라처리(ByVal conn As OleDbConnection)
        배경_전번호 = Nothing
    End Sub

    ''' <summary>Saves the export copy (fpCopy) to a file the user picks; nothing is written when cancelled.</summary>
    Private Sub FileSaveSetDialog()
        Using dlg As New SaveFileDialog()
            dlg.Filter = "Excel (*.xls)|*.xls"
            If dlg.ShowDialog(Me) = DialogResult.OK Then fpCopy.SaveExcel(dlg.FileName)
        End Using
    End Sub

    ''' <summary>Runs the saved-account query s0 (search text v) the way the search button does.</summary>
    Private Sub F저장계좌조회(ByVal s0 As String, ByVal v As String)
        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim dt As New DataTable
            Using da As New OleDbDataAdapter(s0, conn)
                da.Fill(dt)
            End Using
            fpS.DataSource = dt
        End Using
    End Sub

    ''' <summary>
    ''' The FTP hand-over of the submission file and of its result file. No part holds the transfer
    ''' any more, so nothing is sent and the run is marked as failed (it never claims a transfer).
    ''' </summary>
    Private Sub sendFtpFile()
        isErrorExist = True
    End Sub

    Private Sub resultFtpFile()
        isErrorExist = True
    End Sub

    ' Smallest bodies (nothing at the call sites says more): see the report.
    Private Sub 매입매출_가수금_갯수(ByVal conn As OleDbConnection)
    End Sub
    Private Sub 메모둥록(ByVal conn As OleDbConnection)
    End Sub
    Private Sub 재계산(ByVal sh As SheetView, ByVal 라인 As Object, ByVal 번호 As String)
    End Sub
    Private Sub InsertDB_PROC2(ByVal conn As OleDbConnection)
    End Sub
    Private Sub cfg거래처일괄포스팅List(ByVal isSave As Boolean)
    End Sub
    Private Sub CFG_select()
    End Sub
    Private Sub 화면초기설정()
    End Sub
End Class
