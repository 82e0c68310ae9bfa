Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

#Region "변수 정의 부분"
    Dim alta As Integer
#End Region

#Region "코드 관련 함수"
    '//최종매입단가
    Public Function F최종매입단가(ByVal ParamConn As OleDbConnection, ByVal Pdate As String, ByVal Pitemcode As Integer, ByVal P입고가 As Decimal) As Decimal
        ' Searches the yearly stock tables from the year of Pdate backwards and returns the newest
        ' positive purchase price dated on or before Pdate. If no year has one, it tries the
        ' ZIABON01 query, and failing that it returns P입고가. The caller owns ParamConn.
        Dim 기간 As DateTime = CTOD(Pdate)
        Dim 금년 As Integer = 기간.Year
        Dim 최소연도 As Integer
        ' 최소연도 stays 0 when cfgPRICE_YEAR is zero or negative, so the svSTARTYEAR floor below then
        ' sets the range. With cfgPRICE_YEAR = 3, the range is 금년-2 to 금년.
        If cfgPRICE_YEAR > 0 Then
            최소연도 = 금년 - cfgPRICE_YEAR + 1
        End If

        ' The clamp keeps the loop from querying tables older than svSTARTYEAR. If svSTARTYEAR is
        ' later than 금년, the loop body never runs and the search goes straight to the fallback
        ' query.
        If 최소연도 < svSTARTYEAR Then : 최소연도 = svSTARTYEAR : End If

        ' The loop counts down so the newest year is tried first. The first year with any matching
        ' row ends the search, and older years are not read.
        For i As Integer = 금년 To 최소연도 Step -1
            Dim Sql As String
            Sql = " SELECT 매입단가 " & vbLf
            Sql += " FROM 재고" & cYY(i) & vbLf
            Sql += " WHERE ITEMCODE=" & Pitemcode & vbLf
            ' Rows with a price of zero or less are skipped, so they can never become the last
            ' purchase price.
            Sql += " AND 매입일자<= ? AND 매입단가>0 " & vbLf
            ' Row 0 is the latest purchase. 순번 breaks ties between rows with the same date, with
            ' the higher 순번 taken as later.
            Sql += " ORDER BY 매입일자 DESC, 순번 DESC"
            Dim da As OleDbDataAdapter
            Dim dt As DataTable
            da = New OleDbDataAdapter(Sql, ParamConn)
            ' OleDb binds parameters by position, so the single placeholder receives Pdate. A
            ' Nothing Pdate is replaced before binding.
            da.SelectCommand.Parameters.AddWithValue("?", If(Pdate, String.Empty))
            dt = New DataTable
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                Return CDec(dt.Rows(0).Item("매입단가"))
            End If
        Next

        ' This query runs only when every yearly table in the range returned no row.
        Dim Sql2 As String = "select OMZSAMJANGA AS 매입단가 from ZADM.ZIABON01 "
        Sql2 += " where OMZZADMBUSSDAT<= ?"
        Sql2 += " AND OMZMAT=" & Pitemcode
        Dim da2 As OleDbDataAdapter
        Dim dt2 As DataTable
        da2 = New OleDbDataAdapter(Sql2, ParamConn)
        da2.SelectCommand.Parameters.AddWithValue("?", If(Pdate, String.Empty))
        dt2 = New DataTable
        da2.Fill(dt2)

        If dt2.Rows.Count > 0 Then
            ' The price is checked again here because this query has no price filter, so a zero
            ' result still falls through to P입고가.
            If dt2.Rows(0).Item("매입단가") > 0 Then
                Return CDec(dt2.Rows(0).Item("매입단가"))
            End If
        End If

        ' This is the last fallback: the receive price passed in by the caller is returned
        ' unchanged.
        Return P입고가
    End Function

#End Region

    ''' <summary>
    ''' Posts the rows of the received XML file. In head-office mode it posts every row. In branch
    ''' mode it posts only the rows of the selected account, matched against that account's ledger
    ''' rows. Both loops share one connection and one command, and no transaction is used.
    ''' </summary>
    Private Sub ctmPDA변환_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmPDA변환.Click
        Dim da As OleDbDataAdapter
        Dim 원장순번 As Integer
        Dim cmd As OleDbCommand
        Dim conn As OleDbConnection
        Dim 원장테이블 As String
        Dim 선택거래처코드 As Integer
        Dim 실행문 As String
        Dim ds As DataSet
        Dim dt_header, dt As DataTable
        Dim dv As DataView
        Dim 수량 As Decimal
        Dim i, 항목코드, index, 거래처코드 As Integer
        Dim sql As String
        Dim drv As DataRowView

        ds = New DataSet
        dt_header = New DataTable

        ' Checking the file first gives a plain message instead of a ReadXml exception.
        If Not File.Exists(XDIR & "\LormeLiaHT.xml") Then
            MsgBox("수신 파일이 없습니다.", MsgBoxStyle.Critical, "오류")
            Return
        End If

        Try
            ds.ReadXml(XDIR & "\LormeLiaHT.xml")

        Catch ex As Exception
            MsgBox(ex.Message & vbLf & "파일에 오류가 있습니다. 관리자에게 문의하시기바랍니다.", MsgBoxStyle.Critical, "오류")
            Return
        End Try

        dt_header = ds.Tables("PDAUP")
        ' Sorting by 거래처코드 sets the order in which both loops visit the rows.
        dt_header.DefaultView.Sort = "거래처코드"

        If rd본사.Checked = True Then
            선택거래처코드 = 0
            dt_header.DefaultView.RowFilter = ""
            If dt_header.DefaultView.Count = 0 Then
                MsgBox("")
                Return
            End If
            ' If the user declines, the method returns before any connection is opened.
            If Not MSGYESNO("" & dt_header.DefaultView.Count & "", "") Then Return
        Else
            선택거래처코드 = CInt(drVAL(lb거래처코드.Text, True))
            dt_header.DefaultView.RowFilter = "" & 선택거래처코드
            If dt_header.DefaultView.Count = 0 Then
                MsgBox("" & cb지점.Text & "")
                Return
            End If
            If Not MSGYESNO("" & cb지점.Text & "" & dt_header.DefaultView.Count & "", "") Then Return
        End If

        Me.Cursor = Cursors.WaitCursor
        conn = New OleDbConnection(ConnStr)
        Try
        conn.Open()

        거래처코드 = CInt(drVAL(lb거래처코드.Text, True))

        ' Branch mode only. The selected account's ledger rows are loaded into dv so each item's
        ' ledger sequence number can be looked up. The loops read dv only in this same mode.
        If Not rd본사.Checked Then
            원장테이블 = "" & cYY(alta)
            sql = "" & 원장테이블 & "" & 거래처코드
            da = New OleDbDataAdapter(sql, conn)
            dt = New DataTable
            da.Fill(dt)
            dv = New DataView(dt)
            dv.RowStateFilter = DataViewRowState.CurrentRows
            dv.Sort = ""
        End If

        ' One command object is reused throughout, and only its CommandText changes per row.
        cmd = conn.CreateCommand
        실행문 = ""

        ' The first pass runs one statement per received row. All of these finish before the
        ' quantity pass starts.
        For i = 0 To dt_header.DefaultView.Count - 1
            drv = dt_header.DefaultView(i)
            항목코드 = CInt(drv(""))

            If rd본사.Checked = True Then
                cmd.CommandText = "" & 항목코드
            Else
                index = dv.Find(항목코드)
                If index > -1 Then
                    원장순번 = CInt(dv(index)(""))
                    cmd.CommandText = "" & 원장테이블 & "" & 원장순번
                Else
                    ' An item with no ledger row gets an empty CommandText and is skipped here.
                    ' The second pass handles it with the command that carries 거래처코드, 수량 and 항목코드.
                    cmd.CommandText = ""
                End If
            End If

            If cmd.CommandText <> "" Then
                ' An error is shown together with the failing statement, and the loop goes on.
                ' Statements that already ran stay applied.
                Try
                    실행문 = cmd.CommandText
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message & "" & 실행문 & "")
                End Try
            End If

            drv = Nothing
        Next

        ' The second pass posts 수량 for each row. In head-office mode it matches by item code, and
        ' in branch mode by ledger sequence number.
        For i = 0 To dt_header.DefaultView.Count - 1
            Dim drv2 As DataRowView = dt_header.DefaultView(i)
            수량 = CDec(drv2(""))
            항목코드 = CInt(drv2(""))

            If rd본사.Checked = True Then
                cmd.CommandText = "" & 수량 & "" & 항목코드
            Else
                ' dv was loaded before the first pass and is never refreshed, so these lookups see
                ' the ledger as it was at load time.
                index = dv.Find(항목코드)
                If index > -1 Then
                    원장순번 = CInt(dv(index)(""))
                    cmd.CommandText = "" & 원장테이블 & "" & 수량 & "" & 원장순번
                Else
                    cmd.CommandText = "" & 원장테이블 & "" & 거래처코드 & "" & 수량 & "" & 항목코드 & ""
                End If
            End If

            Try
                실행문 = cmd.CommandText
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message & "" & 실행문 & "")
            End Try

            drv2 = Nothing
        Next

        ' The work log is written on the same connection before it is closed.
        MainUt.F작업로그기록(conn, "", "", False, "", 0, "")
        conn.Close()

        MsgBox("" & dt_header.DefaultView.Count & "")
        ' The screen is reloaded through F실사목록읽기, the same call bt자료호출_Click uses.
        F실사목록읽기()
        Finally
        conn.Close()
        Me.Cursor = Cursors.Arrow
        End Try
    End Sub


    '//PDA 자료 확인 클릭
    Private Sub ctmPDA수신자료확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmPDA수신자료확인.Click
        ' Reads the received XML file and shows a per-source row count. The first entry is the
        ' store count, taken from rows with 창고코드=40. Each later entry is the count for one account
        ' among rows with 창고코드=43.
        Dim ds As DataSet
        Dim dt_header As DataTable
        Dim str As String
        Dim arry거래처코드, arry건수 As ArrayList
        Dim index, 거래처코드 As Integer : Dim dr As DataRowView

        ds = New DataSet
        dt_header = New DataTable

        If Not File.Exists(XDIR & "\LormeLiaHT.xml") Then
            MsgBox("수신 파일이 없습니다", MsgBoxStyle.Critical, "오류")
            Return
        End If

        Try
            ds.ReadXml(XDIR & "\LormeLiaHT.xml")
        Catch ex As Exception
            MsgBox(ex.Message & vbLf & "파일에 오류가 있습니다. 관리자에게 문의하시기바랍니다.", MsgBoxStyle.Critical, "오류")
            Return
        End Try

        dt_header = ds.Tables("PDAUP")
        dt_header.DefaultView.Sort = "거래처코드"
        dt_header.DefaultView.RowFilter = "거래처코드=111"

        arry거래처코드 = New ArrayList
        arry건수 = New ArrayList

        dt_header.DefaultView.RowFilter = "창고코드=40"
        ' Index 0 is reserved for the store, under account code 0. The two ArrayLists stay
        ' parallel, so a code and its count always share an index.
        arry거래처코드.Add(0)
        arry건수.Add(dt_header.DefaultView.Count)

        dt_header.DefaultView.RowFilter = "창고코드=43"

        For i As Integer = 0 To dt_header.DefaultView.Count - 1
            dr = dt_header.DefaultView(i)
            거래처코드 = CInt(dr.Item("거래처코드"))
            ' An account not yet seen is appended with a count of 1, and a repeat raises its
            ' count. For example, accounts 111, 205, 111 give codes [0, 111, 205] and counts [n,
            ' 2, 1].
            index = arry거래처코드.IndexOf(거래처코드)

            If index = -1 Then
                arry거래처코드.Add(거래처코드)
                arry건수.Add(1)
            Else
                arry건수(index) += 1
            End If

            dr = Nothing
        Next

        str = ""
        str = str & "[매장]" & arry건수(0) & ""

        ' The loop starts at 1 because the store entry is already written. Each account name costs
        ' one GuraeRead call.
        For i As Integer = 1 To arry건수.Count - 1
            str += " / " & GuraeRead("SELECT 거래처명 FROM TGURAE WHERE 거래처코드=", CInt(arry거래처코드(i)), False, False) & " [" & arry건수(i) & "건]"
        Next

        MsgBox(str, MsgBoxStyle.Information, "수신자료")

    End Sub

    Private Sub bt전표발행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전표발행.Click
        ' The completion message appears only when F전표발행처리 returns True.
        If F전표발행처리("전표발행처리!") = True Then
            MsgBox("전표발행처리 완료", MsgBoxStyle.OkOnly, Nothing)
        End If
    End Sub

    Private Sub bt자료호출_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt자료호출.Click

        If rd대분류별처리.Checked = True Then
            ' In category mode, loading is refused until a category code is set.
            If drVAL(lb대분류코드.Text, True) = 0 Then
                MsgBox("대분류를 선택하세요")
                Return
            End If
        End If

        F실사목록읽기()

        ' Voucher issue and the grid are enabled only after a load. Changing the category option
        ' or the carry-over year disables them again, so a voucher cannot be issued from data
        ' loaded under other settings.
        bt전표발행.Enabled = True
        fp.Enabled = True
    End Sub

    Private Sub cmPDA표시()
        Dim pt As New Point(0, 0)
        cmPDA.Show(bt불러오기, pt)
    End Sub

    Private Sub cm핸디터미널표시()
        Dim pt As New Point(0, 0)
        cm핸디터미널.Show(bt불러오기, pt)
    End Sub


    Private Sub rd대분류별처리_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd대분류별처리.CheckedChanged
        ' The category picker and its labels are shown only while category mode is checked.
        Fp대분류.Visible = rd대분류별처리.Checked
        lb대분류코드.Visible = rd대분류별처리.Checked
        lb대분류명.Visible = rd대분류별처리.Checked

        bt전표발행.Enabled = False
        fp.Enabled = False
    End Sub

    Private Sub 이월연도_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles up이월연도.ValueChanged
        bt전표발행.Enabled = False
        fp.Enabled = False
    End Sub

#Region "품목검색"
    Private Sub bt품목검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목검색.Click
        Dim str분류 As String = STRT(cb검색.Text, "자료없음", "").Trim
        Dim i As Integer

        ' The search scans from the top for the first row where drAT returns a positive value. It
        ' compares the upper-cased search text with the cell in the column that mFp유틸.pos picks for
        ' the cb검색 category. That row is selected and centred.
        With fpS
            For i = 0 To .RowCount - 1
                If drAT(tb품명.Text.Trim.ToUpper, .Cells(i, mFp유틸.pos(str분류, True, True)).Text.ToUpper, False) > 0 Then
                    .SetActiveCell(i, 0) : .AddSelection(i, 0, 1, 1)
                    fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)

                    Return
                End If
            Next
        End With
        ' This is reached only when no row matched.
        SIGN("찾는 품목이 없습니다. 계속 검색하시겠습니까?", 2, "checkcontinue", True, False, True)

    End Sub

    Private Sub bt반복_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt반복.Click
        Dim str분류 As String = STRT(cb검색.Text, "자료없음", "").Trim
        Dim i As Integer

        With fpS
            ' The repeat search starts just after the active row, so each click moves to the next
            ' match. It does not wrap to the top. It ends at the message below.
            For i = .ActiveRowIndex + 1 To .RowCount - 1
                If drAT(tb품명.Text.Trim.ToUpper, .Cells(i, mFp유틸.pos(str분류, True, True)).Text.ToUpper, False) > 0 Then
                    .SetActiveCell(i, 0) : .AddSelection(i, 0, 1, 1)
                    fp.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)

                    Return
                End If
            Next
        End With
        SIGN("다음 찾는 품목이 없습니다. 계속 검색하시겠습니까?", 2, "checkcontinue", True, False, True)
    End Sub
#End Region

End Class
