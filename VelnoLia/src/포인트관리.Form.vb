Option Strict Off
Option Explicit On
''' <summary>
''' Load queries with p거래처코드, so it must be set before the form is shown; left at its default of 0,
''' every query and the insert use customer code 0.
''' </summary>
Public Class 포인트관리
    Inherits System.Windows.Forms.Form

    Public p거래처코드 As Integer
    ''' <summary>
    ''' Created in Load and bound to fp; it drives the grid's column setup for the life of the form.
    ''' </summary>
    Dim fpUT As fp유틸

    Private Sub 포인트관리_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fpUT = New fp유틸(fp)
        ' Rows are in the same order as grid column indexes 0 to 3, which F거래내역출력 writes by index.
        fpUT.spFIELD = New String(,) {{"F_거래일", "", ""}, _
                                      {"F_IO스위치", "구분", ""}, _
                                      {"F_포인트", "", ""}, _
                                      {"F_결산금액", "결산금액", ""}}

        fpUT.spEXTEND = New String(,) {{"F_거래일", "DATEFIELD"}}
        ' Called only after both spFIELD and spEXTEND are assigned.
        fpUT.fp정의(False, True)

        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        fpS.Rows.Default.Resizable = False
        ' Clears any rows before the first fill.
        fpS.RowCount = 0
        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        ' Order matters: the history first shows the stored F_합계포인트, and F포인트재계산 then overwrites
        ' the text box with the freshly summed total and saves it. Both calls share this one
        ' connection.
        F거래내역출력(conn)
        F포인트재계산(conn)
        conn.Close()
    End Sub

    ''' <summary>
    ''' Fills the text box from the stored total, then fills the grid from every year's slips. Any
    ''' exception is shown in a message box, and the grid keeps whatever rows it already had.
    ''' </summary>
    Private Sub F거래내역출력(ByVal conn As System.Data.OleDb.OleDbConnection)
        Dim adt As System.Data.OleDb.OleDbDataAdapter
        Dim sql As String
        Dim i As Integer
        Dim nCOUNT As Integer
        Dim drT As System.Data.DataRow
        Dim dtS, dtT As New System.Data.DataTable

        Try
            sql = "SELECT F_합계포인트 FROM TBL_거래처 where F_거래처코드=" & p거래처코드
            adt = New System.Data.OleDb.OleDbDataAdapter(sql, conn)
            adt.Fill(dtS)

            ' Only the first row is read. If the customer has no row, Rows(0) throws and the catch
            ' below reports it.
            nCOUNT = Convert.ToInt32(NullToNum(dtS.Rows(0)(0)))
            tb현재포인트.Text = TRA(nCOUNT, "D", "C", -1, -1)

            sql = "SELECT F_전표번호 FROM TBL_전표헤더 WHERE F_거래처코드=" & p거래처코드 & _
                  " UNION ALL " & _
                  "SELECT F_전표번호 FROM TBL_전표헤더현황 WHERE F_거래처코드=" & p거래처코드
            ' The current-table query, the server year and svSTARTYEAR go to UNION_ALL_전표. The
            ' ORDER BY ordinals refer to the columns of the query it returns.
            sql = UNION_ALL_전표(x서버시계.Year, svSTARTYEAR, sql, -1)
            sql = sql & " ORDER BY 8,7 DESC"
            adt = New System.Data.OleDb.OleDbDataAdapter(sql, conn)
            adt.Fill(dtT)

            ' Resetting to 0 before sizing drops the old rows when the grid is reloaded after an
            ' add.
            fpS.RowCount = 0
            fpS.RowCount = dtT.Rows.Count
            For i = 0 To dtT.Rows.Count - 1
                drT = dtT.Rows(i)
                fpS.Cells(i, 0).Text = drT("F_거래일")
                fpS.Cells(i, 1).Text = drT("F_IO스위치구분")
                fpS.Cells(i, 2).Text = KSTR2(drT("F_포인트"), 0)
                fpS.Cells(i, 3).Text = TRA(NullToNum(drT("F_결산금액")), "D", "C", -1, -1)
            Next

        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums F_포인트 over every year's slips for this customer and overwrites F_합계포인트. For example,
    ''' slips of 100 and 250 store and show 350.
    ''' </summary>
    Public Sub F포인트재계산(ByVal conn As System.Data.OleDb.OleDbConnection)
        Dim adt As System.Data.OleDb.OleDbDataAdapter
        Dim sql As String
        Dim dt As New System.Data.DataTable
        Dim i As Integer, nPoint As Integer
        Dim drT As System.Data.DataRow
        Dim ocm As System.Data.OleDb.OleDbCommand

        sql = "SELECT F_IO스위치,F_포인트 FROM TBL_전표헤더 WHERE F_거래처코드=" & p거래처코드 & _
              " UNION ALL " & _
              "SELECT F_IO스위치,F_포인트 FROM TBL_전표헤더현황 WHERE F_거래처코드=" & p거래처코드
        sql = UNION_ALL_전표(x서버시계.Year, svSTARTYEAR, sql, -1)
        adt = New System.Data.OleDb.OleDbDataAdapter(sql, conn)
        adt.Fill(dt)
        ' With no rows, nPoint stays 0, so the stored total is reset to 0.
        For i = 0 To dt.Rows.Count - 1
            drT = dt.Rows(i)
            nPoint += NullToNum(drT("F_포인트"))
        Next

        ' Sets rather than adds, so running it twice leaves the same total.
        ocm = conn.CreateCommand()
        ocm.CommandText = "UPDATE TBL_거래처" & _
                          " SET F_합계포인트=" & nPoint & _
                          " WHERE F_거래처코드=" & p거래처코드
        ocm.ExecuteNonQuery()

        tb현재포인트.Text = TRA(nPoint, "D", "C", -1, -1)
    End Sub

    Private Sub bt재계산_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt재계산.Click
        ' Load closed its connection, so this handler opens its own.
        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        conn.Open()
        F포인트재계산(conn)
        conn.Close()
    End Sub

    Private Sub bt추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt추가.Click
        ' Anything drVAL reads as zero or below is rejected before the database is touched.
        If drVAL(tb포인트추가.Text, True) <= 0 Then MsgBox("추가포인트를 입력하십시요") : Exit Sub
        If MsgBox(drVAL(tb포인트추가.Text, True) & "포인트를 추가하겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim ut As New TIOSHEET
        conn.Open()
        ' The slip number is taken for today's server date before the insert. The TIOSHEET helper
        ' is disposed right after.
        Dim nBUNHO As Integer = ut.F신규번호(conn, DTOC(config.x서버시계, False, 0), "", "", True)
        ut.Dispose()

        Dim ocm As System.Data.OleDb.OleDbCommand = conn.CreateCommand()
        ' OLE DB binds ? placeholders by position, so the order of these Add calls decides which
        ' value fills which column; the names are ignored.
        ocm.Parameters.Add("@F_전표번호", OleDb.OleDbType.Integer).Value = nBUNHO
        ocm.Parameters.Add("@F_IO스위치", OleDb.OleDbType.Integer).Value = 0
        ocm.Parameters.Add("@F_거래일", OleDb.OleDbType.VarChar, 8).Value = DTOC(config.x서버시계, False, 0)
        ocm.Parameters.Add("@F_처리구분", OleDb.OleDbType.Integer).Value = 91
        ocm.Parameters.Add("@F_거래처코드", OleDb.OleDbType.Integer).Value = p거래처코드
        ocm.Parameters.Add("@F_결산일구분", OleDb.OleDbType.Integer).Value = 3
        ocm.Parameters.Add("@F_영업부코드", OleDb.OleDbType.Integer).Value = config.cfg영업고정코드
        ocm.Parameters.Add("@F_담당자코드", OleDb.OleDbType.Integer).Value = 0
        ocm.Parameters.Add("@F_비고14", OleDb.OleDbType.VarChar, 255).Value = "통합포인트관리"
        ocm.Parameters.Add("@F_단가", OleDb.OleDbType.Decimal).Value = 0
        ocm.Parameters.Add("@F_수량", OleDb.OleDbType.Decimal).Value = 1
        ocm.Parameters.Add("@F_중량", OleDb.OleDbType.Decimal).Value = 0
        ocm.Parameters.Add("@F_부피", OleDb.OleDbType.Decimal).Value = 0
        ocm.Parameters.Add("@F_박스수량", OleDb.OleDbType.Decimal).Value = 0
        ocm.Parameters.Add("@F_입력일시", OleDb.OleDbType.VarChar, 255).Value = TimeStamp()
        ocm.Parameters.Add("@F_회계처리", OleDb.OleDbType.VarChar, 255).Value = TimeStamp()
        ocm.Parameters.Add("@F_부가세여부", OleDb.OleDbType.Integer).Value = 0
        ocm.Parameters.Add("@F_포인트", OleDb.OleDbType.Integer).Value = drVAL(tb포인트추가.Text, True)
        ' The table name is built by appending cYY of the server year.
        ocm.CommandText = "INSERT INTO TBL_전표헤더" & cYY(x서버시계.Year) & _
                          " (F_전표번호,F_IO스위치,F_거래일,F_처리구분,F_거래처코드,F_결산일구분," & _
                          " F_영업부코드,F_담당자코드,F_비고14,F_단가,F_수량,F_중량,F_부피,F_박스수량," & _
                          " F_입력일시,F_회계처리,F_부가세여부,F_포인트)" & _
                          " VALUES (?,?,?,?,?,?," & _
                            REPL("?,", 11) & _
                          "?)"
        ' On success, the history and the total are reloaded on the same connection so the new
        ' slip is counted. If the insert throws, neither refresh runs. Finally closes the
        ' connection in both cases.
        Try
            ocm.ExecuteNonQuery()
            F거래내역출력(conn)
            F포인트재계산(conn)
            MsgBox("포인트 추가 완료")
        Catch ex As Exception
            MsgBox(ex.Message & "포인트추가실패")
        Finally
            conn.Close()
        End Try
    End Sub
End Class
