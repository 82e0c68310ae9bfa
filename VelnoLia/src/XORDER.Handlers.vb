Imports System.Data.OleDb

Partial Public Class XORDER
    Inherits System.Windows.Forms.Form

    Private Sub bt삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt삭제.Click

        Dim ar As New System.Collections.ArrayList
        Dim iROW, 대출금, 잔액미수금 As Integer
        Dim ocmd As OleDb.OleDbCommand
        Dim oconn As New OleDb.OleDbConnection(ConnStr)
        oconn.Open()
        ocmd = oconn.CreateCommand
        Dim i As Integer
        Dim odr As OleDb.OleDbDataReader
        Dim 출고처 As String

        For i = 0 To fpS.RowCount - 1
            ' Stops at the first checked row whose linked invoice already has a positive amount in
            ' 진행. In that case nothing is updated, even for rows already collected in ar.
            If fpS.Cells(i, fpu주문.pos("확", True, True)).Value = True Then
                출고처 = fpS.Cells(i, fpu주문.pos("출고처", True, True)).Text
                iROW = CInt(fpS.Cells(i, fpu주문.pos("주번", True, True)).Text)
                대출금 = drVAL(fpS.Cells(i, fpu주문.pos("송장출고금", True, True)).Text, True)
                If 대출금 > 0 Then
                    ocmd.CommandText = "select 진행 from 파일주문 where 상호=? and 주번=?"
                    ocmd.Parameters.Clear()
                    ocmd.Parameters.AddWithValue("?", drLEFT(출고처, 2))
                    ocmd.Parameters.AddWithValue("?", 대출금)
                    odr = ocmd.ExecuteReader()
                    If odr.Read Then
                        잔액미수금 = drVAL(SUBS(odr(0), 41, 10), True)
                        If 잔액미수금 > 0 Then
                            ' The dialog title shows the one-based grid row, so grid index 4
                            ' appears as 5.
                            MsgBox("진행된 송장은 삭제할 수 없습니다", MsgBoxStyle.Critical, "진행된 송장=" & i + 1)
                            oconn.Close()
                            Exit Sub
                        End If
                    End If
                    odr.Close()
                    ocmd.Parameters.Clear()
                End If
                ar.Add(iROW)
            End If

        Next

        ' Reached when no row was checked; the connection opened above is closed before leaving.
        If ar.Count = 0 Then
            oconn.Close()
            MsgBox("삭제할 주문서가 없습니다!", MsgBoxStyle.Information, "주문서")
            Exit Sub
        End If

        If ar.Count > 0 Then
            If MsgBox("자료가 수정되었을수 있습니다" & vbCrLf & "정말로 삭제하시겠습니까? ", MsgBoxStyle.YesNo, "삭제 " & autm & " " & ar.Count & "건") = MsgBoxResult.No Then
                oconn.Close()
                Exit Sub
            End If
        End If

        ' Rows are only flagged through 삭제=1 one 주번 at a time, so a delete can be reversed in the
        ' table.
        For i = 0 To ar.Count - 1
            ocmd.CommandText = "update " & s주문테이블 & " set 삭제=1 where 주번=" & ar(i)   '삭제하지 않는다
            ocmd.ExecuteNonQuery()
        Next
        ' A single log entry is written after all updates and carries the total count, not one
        ' entry per row.
        F작업로그기록(oconn, "주문수정(AR) 삭제 " & autm & " " & ar.Count & "건", "우편주문삭제", False, "", 0, "")
        F주문목록읽기()
        F주문내역읽기("")
        oconn.Close()
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click

        ' An open BALJU form is reused when F폼존재 finds it under the title for WORK (1 gives
        ' ON_LINE주문, any other value gives 주문수정); otherwise a new one is built with WORK.
        Dim oa20 As Form = F폼존재("BALJU", StrIF(WORK = 1, "ON_LINE주문", "주문수정"))
        If oa20 Is Nothing Then
            oa20 = New BALJU(WORK)
        End If
        If is모달폼 Then
            oa20.MinimizeBox = False
            ' ShowDialog blocks here until the print form closes, so the focus code below runs
            ' only afterwards.
            oa20.ShowDialog()
        Else
            ' A nonzero ORDER_HIDE setting keeps the form out of the n메인폼 MDI container.
            If cfg숫자("ORDER_HIDE", "주문일괄화면안보임", "") = 0 Then
                oa20.MdiParent = n메인폼
            End If
            oa20.WindowState = FormWindowState.Normal
            oa20.Show()
        End If

        '숨김폼으로 지정하면 포커스로 활성화 안된다
        If cfg숫자("ORDER_HIDE", "주문일괄화면안보임", "") = 0 Then
            ' With 건별조회 ticked, focus goes to FpGTIT instead of fp.
            If ck건별조회.Checked Then FpGTIT.Focus() : Exit Sub
            fp.Focus()
        End If

    End Sub

    Private Sub F행색칠(ByVal row As Integer)

        ' Both 대출금 and 미수금 must be nonzero; for example 5 and 0 leaves the row uncoloured.
        If drVAL(fpS.Cells(row, fpu주문.pos("대출금", True, True)).Text, True) <> 0 And drVAL(fpS.Cells(row, fpu주문.pos("미수금", True, True)).Text, True) <> 0 Then
            ' Colours the range from the 로켓배송 column through the last column of that row.
            fpS.Cells(row, fpu주문.pos("로켓배송", True, True), row, fpS.ColumnCount - 1).BackColor = Color.MistyRose
        End If

    End Sub

    Private Sub XORDER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes the form (KeyPreview lets the form see the key first).
                Me.Close()
                Exit Sub
        End Select

    End Sub

    Private Sub bt읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt읽기.Click
        F주문목록읽기() : F주문내역읽기("")
    End Sub

    Private Sub bt공란삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt공란삭제.Click

        If MsgBox("원장에서 표시없는 주문번호(송장)를 삭제 처리합니다", MsgBoxStyle.YesNo, autm & "번호삭제") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oconn As New OleDb.OleDbConnection(ConnStr)
        oconn.Open()
        Dim ocmd As OleDb.OleDbCommand = oconn.CreateCommand

        ' Only blank 주문번호 values become 0; rows with any other number are untouched.
        ocmd.CommandText = "update " & s주문테이블 & " set 주문번호=0 where 주문번호='' "
        ocmd.ExecuteNonQuery()
        oconn.Close()

        F주문목록읽기() : F주문내역읽기("")

    End Sub

    '강제완료 2011-10-01
    Private Sub ctm강제완료번호일괄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm강제완료번호일괄.Click

        Dim ocmd As OleDb.OleDbCommand
        Dim oconn As OleDb.OleDbConnection
        Dim 패킹번호 As String
        Dim r As Integer

        r = fpS.ActiveRowIndex
        ' With an empty grid this returns before any cell read or database change.
        If fpS.RowCount = 0 Then Exit Sub

        패킹번호 = fpS.Cells(r, fpu주문.pos("패킹번호", True, True)).Text

        If MsgBox("정말로 이 주문번호와 같은 모든 주문건을 강제 완료처리합니까 ?", MsgBoxStyle.YesNo, 패킹번호) = MsgBoxResult.No Then
            Exit Sub
        End If

        oconn = New OleDb.OleDbConnection(ConnStr)
        oconn.Open()
        ocmd = oconn.CreateCommand
        ' Every row whose 주문번호 equals the active row's 패킹번호 text is marked, and 강제완료일 comes from
        ' DTOC on x가상시계.
        ocmd.CommandText = "update " & s주문테이블 & " set 강제완료=1, 강제완료일=" & DTOC(x가상시계, False, 0) & " where 주문번호=?"
        ocmd.Parameters.AddWithValue("?", 패킹번호)
        ocmd.ExecuteNonQuery()
        oconn.Close()
        F주문목록읽기()
        F주문내역읽기("")

    End Sub

    Private Sub ctm강제완료라인별_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm강제완료라인별.Click

        Dim iROW As System.Collections.ArrayList
        Dim 강제완료수 As Integer
        Dim 주문번호 As Integer
        Dim ocmd As OleDb.OleDbCommand
        Dim oconn As OleDb.OleDbConnection
        Dim i As Integer

        Dim j As Integer = fpS.ActiveRowIndex
        강제완료수 = 0
        ' The active row is stored in i재선택행 before the empty-grid check, so i재선택행 changes even when
        ' nothing follows.
        i재선택행 = j

        If fpS.RowCount = 0 Then Exit Sub

        iROW = New System.Collections.ArrayList

        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, fpu주문.pos("선택", True, True)).Value = True Then
                주문번호 = drVAL(fpS.Cells(i, fpu주문.pos("주문번호", True, True)).Text, True)
                If 주문번호 > 0 Then
                    iROW.Add(주문번호)
                    강제완료수 = 강제완료수 + 1
                End If
            End If
        Next

        If 강제완료수 = 0 Then
            MsgBox("먼저 강제 완료시킬 주문번호에 대해 먼저 ""체크 표시""해 주세요", MsgBoxStyle.Information, "강제완료처리 대상 주문 선택안함")
            Exit Sub
        Else
            If MsgBox(강제완료수 & "건 강제완료처리 하시겠습니까?", MsgBoxStyle.YesNo, "강제완료 처리") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        oconn = New OleDb.OleDbConnection(ConnStr)
        oconn.Open()
        ocmd = oconn.CreateCommand

        For i = 0 To iROW.Count - 1
            ' One update per checked order, with the number joined into the SQL as an integer.
            ocmd.CommandText = "update " & s주문테이블 & " set 강제완료=1, 강제완료일=" & DTOC(x가상시계, False, 0) & " where 주문번호=" & iROW(i)
            ocmd.ExecuteNonQuery()
        Next
        oconn.Close()
        F주문목록읽기()
        F주문내역읽기("")
        Me.Cursor = Cursors.Arrow

    End Sub


    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        Dim i As Integer

        '헤더 클릭하면 전체선택 토글
        If fpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            ' The new state is the opposite of the first row's box, so a mixed column becomes all
            ' set or all cleared according to row 0.
            Dim Check As Boolean = Not fpS.Cells(0, fpu주문.pos("선택", True, True)).Value
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, fpu주문.pos("선택", True, True)).Value = Check
            Next

        End If

        If fpS.RowCount > 0 Then
            Dim iROW As Integer = e.Row
            Dim 주문번호 As Integer
            Dim oconn As OleDb.OleDbConnection
            Dim odt As DataTable
            Dim 주문SQL As String
            Dim oda As OleDb.OleDbDataAdapter
            Dim ex As Exception

            i재선택행 = iROW

            If e.Button = MouseButtons.Right Then
                ' A right click also moves the active cell to the clicked row, which the context
                ' menu actions read through ActiveRowIndex.
                fpS.SetActiveCell(iROW, 0)
                fpS.AddSelection(iROW, 0, 1, 1)

            End If

            '데이터 읽어 보기(주문수정)
            주문번호 = drVAL(fpS.Cells(iROW, fpu주문.pos("주문번호", True, True)).Text, True)

            oconn = New OleDb.OleDbConnection(ConnStr)
            주문SQL = "select * from " & s주문테이블 & " where 주문번호=" & 주문번호
            oda = New OleDb.OleDbDataAdapter(주문SQL, oconn)
            odt = New DataTable

            Me.Cursor = Cursors.WaitCursor
            Try
                ' The adapter opens and closes the connection itself. If no record matches,
                ' DefaultView(0) throws, and the empty Catch ignores it.
                oda.Fill(odt)
                '주어진 행번호 보여주기
                F행쓰기(odt.DefaultView(0), iROW)
            Catch ex
            End Try
            Me.Cursor = Cursors.Arrow

        End If

    End Sub

    '전표숨기기
    Private Sub ctm완료된내역숨기기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm완료된내역숨기기.Click
        ' The menu check state is the switch that the reload reads to hide completed entries.
        ctm완료된내역숨기기.Checked = Not ctm완료된내역숨기기.Checked
        F주문목록읽기() : F주문내역읽기("")
    End Sub

    '송장이 달린거
    Private Sub ctm전표에서다시불러오기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전표에서다시불러오기.Click
        Dim i, r As Integer
        Dim 출고처 As String
        Dim oconn As OleDbConnection

        Dim j As Integer = fpS.ActiveRowIndex
        i = 0
        i재선택행 = j

        If fpS.RowCount = 0 Then Exit Sub

        Dim 송장번호들 As New ArrayList
        Dim 출고처들 As New ArrayList

        For r = 0 To fpS.RowCount - 1
            If fpS.Cells(r, fpu주문.pos("선택", True, True)).Value = True Then
                출고처 = fpS.Cells(r, fpu주문.pos("출고처", True, True)).Text
                Dim 송장 As Integer = drVAL(fpS.Cells(r, fpu주문.pos("대출금", True, True)).Text, True)
                ' Keeps one entry per non-blank 출고처, paired with the 대출금 of the first checked row
                ' that has it.
                If 출고처.Trim <> "" And 출고처들.IndexOf(출고처) = -1 Then
                    출고처들.Add(출고처)
                    송장번호들.Add(송장)
                End If
                ' Counts every checked row, blank or repeated 출고처 included. With three checked
                ' rows where two share a 출고처, i is 3 but F전표에서다시읽기 runs twice.
                i = i + 1
            End If
        Next

        If i = 0 Then
            MsgBox("먼저 복원할 건은 ""체크 표시""해 주세요", MsgBoxStyle.Information, "복원할 주문 선택안함")
            Exit Sub
        Else
            If MsgBox(i & "건 복원 하시겠습니까?", MsgBoxStyle.YesNo, "전표화면에서 복원") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        oconn = New OleDbConnection(ConnStr)
        oconn.Open()

        For r = 0 To 출고처들.Count - 1
            출고처 = 출고처들(r).ToString
            Dim 송장번호 As Integer = CInt(송장번호들(r))
            ' All F전표에서다시읽기 calls share the one open connection, which is closed only after the loop.
            F전표에서다시읽기(oconn, 출고처, 송장번호)
        Next
        oconn.Close()

        F주문목록읽기()
        F주문내역읽기("")
        Me.Cursor = Cursors.Arrow

    End Sub


End Class
