Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole load: it asks for a date range, reads grouped count rows, keeps those for the
    ''' head office (DBL_CHASU 999) or for the branch code in lb거래처코드, and asks for confirmation. It
    ''' then makes two passes over the kept rows, writes a work log, closes the connection, reports
    ''' the count and calls F실사목록읽기. Cancelling, a failed read, an empty result or a refusal all return
    ''' before the connection is opened.
    ''' </summary>
    Private Sub 실사자료불러오기()
        Dim dtA As New DataTable
        Dim f As New askDates
        If f.ShowDialog <> DialogResult.OK Then Exit Sub
        ' Both dates pass through util.DTOC and are placed unquoted in the BETWEEN clause, which
        ' includes both end dates.
        Dim b1 As String = util.DTOC(f.dt1.Value, False, 0)
        Dim b2 As String = util.DTOC(f.dt2.Value, False, 0)

        Dim bdb As New OleDb.OleDbConnection(config.ConnStr)
        Dim bda As OleDb.OleDbDataAdapter
        Dim cmd As OleDb.OleDbCommand
        Dim sel, sqlstr As String
        With f
            ' The GROUP BY gives one row per distinct combination of the grouped columns, so
            ' several SILSB detail rows under one header become one row, with the smallest
            ' ZZZ_SILGO and ZZZ_TAEKJY.
            sel = "SELECT SILGUBN, DBL_HONBU, DBL_CHASU,AA.ZZZ_IDSEQ,AA.ZZ_CHKBUN, AA.ZZ_ZJCODE, CBODESCRIPT AS ZZZ_GUBUN, " &
            "AA.ZZ_CHKYMD, min(ZZZ_SILGO)  AS ZZZ_SILGO , min(ZZZ_TAEKJY) AS ZZZ_TAEKJY FROM SILHD AA " &
            "INNER JOIN SILSB BB ON AA.ZZ_CHKYMD = BB.SILJONYMD AND AA.ZZ_SILGUBN = BB.SILGUBN AND AA.ZZZ_IDSEQ =BB.SIL_IDSEQ " &
            "INNER JOIN CODE CC ON AA.ZZZ_GUBUN = CC.CODECODE AND CC.codegubn = 'A021' " &
            "WHERE CC.codegubn = 'A021' AND AA.ZZ_CHKYMD BETWEEN " & b1 & " AND " & b2 &
            " GROUP BY SILGUBN, DBL_HONBU, DBL_CHASU, AA.ZZZ_IDSEQ, AA.ZZ_CHKBUN, AA.ZZ_ZJCODE, CBODESCRIPT, AA.ZZ_CHKYMD"
        End With

        Try
            ' Fill opens the closed connection and closes it again afterwards, so no explicit Open
            ' is needed here.
            bda = New OleDb.OleDbDataAdapter(sel, bdb)
            dtA = New DataTable
            bda.Fill(dtA)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Sorting by ZZZ_IDSEQ makes both passes below visit the rows in the same order.
        dtA.DefaultView.Sort = "ZZZ_IDSEQ"
        Dim vnCS, vnCust, vnRow As Integer
        If rd본사.Checked Then
            vnCS = 0
            dtA.DefaultView.RowFilter = "DBL_CHASU= 999"
            If dtA.DefaultView.Count = 0 Then
                MsgBox("선택된 자료가 없습니다(999-본사)")
                Exit Sub
            End If
            If Not util.MSGYESNO("선택된 실사건수는 " & dtA.DefaultView.Count & "건입니다." & Chr(13) & "본 함수는 지점 본사에서 불러오는것이고, 본사의 지점재고 삭제후 본사 재고로 자동작성 됩니다.", "확인") Then
                Exit Sub
            End If
        Else
            ' For a branch the filter uses the code from the label; for example, a label of "12"
            ' gives the filter "DBL_CHASU=12".
            vnCS = CInt(util.drVAL(lb거래처코드.Text, True))
            dtA.DefaultView.RowFilter = "DBL_CHASU=" & vnCS
            If dtA.DefaultView.Count = 0 Then
                MsgBox("선택된 실사(" & cb지점.Text & ") 자료가 없습니다")
                Exit Sub
            End If
            If Not util.MSGYESNO("[" & cb지점.Text & "] 선택된 실사건수는 " & dtA.DefaultView.Count & "건입니다." & Chr(13) &
                "본 함수는 지점에서 선택한 지점의 자료를 불러오는것이고, 지점의 지점재고 삭제후 지점재고로 자동작성 됩니다.",
                "확인") Then Exit Sub
        End If
        ' The connection is opened only after confirmation, so every early return above leaves it
        ' closed.
        bdb.Open()
        Try

        vnCust = CInt(util.drVAL(lb거래처코드.Text, True))
        Dim bda2 As OleDb.OleDbDataAdapter
        Dim zz_CB As String = Nothing
        Dim dtx As DataTable
        Dim dvx As DataView = Nothing

        Dim row As Integer
        If rd본사.Checked Then
        Else
            ' The table name is "ZB" followed by util.cYY(alta). dvx holds that table's rows for
            ' this customer with ZZZ_IDSEQ above 0, sorted by ZZZ_IDSEQ so that Find can look them
            ' up by sequence. In head-office mode dvx stays Nothing, and every use of it is behind
            ' the rd본사 check.
            zz_CB = "ZB" & util.cYY(alta)
            sqlstr = "SELECT ZZZ_IDSEQ , ZZ_ZJCODE, ZZ_CHKYMD FROM " & zz_CB &
                " where ZZZ_IDSEQ >0 and DBL_CUSTOMER=" & vnCust
            bda2 = New OleDb.OleDbDataAdapter(sqlstr, bdb)
            dtx = New DataTable
            bda2.Fill(dtx)
            dvx = New DataView(dtx)
            ' Only current rows are visible, so rows marked deleted are left out of lookups.
            dvx.RowStateFilter = DataViewRowState.CurrentRows
            dvx.Sort = "ZZZ_IDSEQ"
        End If
        cmd = bdb.CreateCommand
        Dim 실행문 As String = ""
        ' The first pass deletes or updates existing entries before the second pass inserts. If a
        ' statement fails, its message and SQL text are shown and the loop moves on to the next
        ' row.
        For row = 0 To dtA.DefaultView.Count - 1
            Dim dr = dtA.DefaultView.Item(row)
            Dim mz2_idseq = CInt(dr("ZZZ_IDSEQ"))
            If rd본사.Checked Then
                cmd.CommandText = "delete    where ZZZ_IDSEQ=" & mz2_idseq
            Else
                ' Find returns the row index in the sorted view, or -1. On -1 the command text is
                ' left empty, so nothing is executed for that row.
                vnRow = dvx.Find(mz2_idseq)
                If vnRow > -1 Then
                    Dim mz2_chk As Integer = CInt(dvx(vnRow).Item("ZZ_CHKYMD"))
                    cmd.CommandText = "update " & zz_CB & " set DBL_SILYMD =" & mz2_chk & " where ZZZ_IDSEQ=" & mz2_idseq & " and DBL_CUSTOMER=" & vnCust
                Else
                    cmd.CommandText = ""
                End If
            End If
            If cmd.CommandText <> "" Then
                Try
                    실행문 = cmd.CommandText
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message & Chr(13) & 실행문 & Chr(13))
                End Try
            End If
        Next
        ' Second pass: a sequence found in dvx takes its date from that row; an unmatched sequence
        ' is inserted with the customer, code and sequence. Unlike the first pass, every row's
        ' command is executed here.
        For row = 0 To dtA.DefaultView.Count - 1
            Dim dr = dtA.DefaultView.Item(row)
            Dim mzz_zjcode As Decimal = CDec(dr("ZZ_ZJCODE"))
            Dim mz2_idseq = CInt(dr("ZZZ_IDSEQ"))
            If rd본사.Checked Then
                cmd.CommandText = "insert into  ( ZZ_ZJCODE, ZZZ_IDSEQ ) values (" & mzz_zjcode & "," & mz2_idseq
            Else
                vnRow = dvx.Find(mz2_idseq)
                If vnRow > -1 Then
                    Dim mz2_chk As Integer = CInt(dvx(vnRow).Item("ZZ_CHKYMD"))
                    cmd.CommandText = "insert into " & zz_CB & " ( ZZ_ZJCODE,DBL_SILYMD ) values (" & mzz_zjcode & "," & mz2_chk & ")"
                Else
                    cmd.CommandText = "insert into " & zz_CB & " ( DBL_CUSTOMER,ZZ_ZJCODE,ZZZ_IDSEQ ) values (" & vnCust & "," & mzz_zjcode & "," & mz2_idseq & ")"
                End If
            End If
            Try
                실행문 = cmd.CommandText
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message & Chr(13) & 실행문 & Chr(13))
            End Try
        Next

        ' The log is written on the still-open connection, before Close.
        MainUt.F작업로그기록(bdb, "교차로그", "SILSA", False, "", 0, "실사자료 불러오기")
        Finally
            bdb.Close()
        End Try
        MsgBox("실사자료 " & dtA.DefaultView.Count & "건 불러오기 작업완료되었습니다.")

        F실사목록읽기()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The button is disabled first, so any index outside 0–3, including -1, leaves it off. Index 1
    ''' enables it only when config.cfgFWORK is one of the listed values, and index 2 takes its
    ''' state from MainUt.F특수업종(44).
    ''' </summary>
    Private Sub cb장비선택_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb장비선택.SelectedIndexChanged
        bt불러오기.Enabled = False
        If cb장비선택.SelectedIndex = 0 Then
            bt불러오기.Enabled = True
        ElseIf cb장비선택.SelectedIndex = 1 Then
            If util.ASCAN({44, 55, 56, 57, 58}, config.cfgFWORK) > -1 Then
                bt불러오기.Enabled = True
            End If
        ElseIf cb장비선택.SelectedIndex = 2 Then
            bt불러오기.Enabled = MainUt.F특수업종(44)
        ElseIf cb장비선택.SelectedIndex = 3 Then
            bt불러오기.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same index as the enabling rule above. Index 0 runs the date-range load defined
    ''' above.
    ''' </summary>
    Private Sub bt불러오기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
        If cb장비선택.SelectedIndex = 0 Then
            실사자료불러오기()
        ElseIf cb장비선택.SelectedIndex = 1 Then
            cmPDA표시()
        ElseIf cb장비선택.SelectedIndex = 2 Then
            cm핸디터미널표시()
        ElseIf cb장비선택.SelectedIndex = 3 Then
            F엑셀실사불러오기()
        End If
    End Sub

End Class
