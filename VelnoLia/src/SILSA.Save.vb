Option Strict Off
Imports System.data.oledb
Imports farpoint.win.spread

Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

    ''' <summary>
    ''' When True, F자료저장 calls SAVE; otherwise saving does nothing.
    ''' </summary>
    Private is저장허용 As Boolean
    ''' <summary>
    ''' A value of 1 selects the head office path (C본사재고, table 본사재고); any other value selects the
    ''' branch path.
    ''' </summary>
    Private m본사지점구분 As Integer
    ''' <summary>
    ''' mFp유틸.pos turns a column name into a spread column index, so columns can move in the designer
    ''' without changing this code.
    ''' </summary>
    Private mFp유틸 As fp유틸 'spread에서 컬럼명을 읽기 위해서 필요함
    '=================================================================================================================
    Public Sub F버튼(ByVal isGood As Boolean)
        ' The process button and both grids are enabled or disabled together, so a branch without
        ' an OUTARR entry cannot be edited at all.
        bt실사처리.Enabled = isGood
        Fp대분류.Enabled = isGood
        fp.Enabled = isGood
    End Sub

    ''' <summary>
    ''' F실사목록읽기 rebuilds the grid: it saves pending edits, loads grouped stock into DT2, loads
    ''' per-branch detail into t on the branch path, then fills one spread row per DT2 row and
    ''' unlocks the editable columns.
    ''' </summary>
    Private Sub F실사목록읽기()
        ' This runs before RowCount is reset, so edits reach altv while the grid still holds them.
        F자료저장() '변경된 내역이 있으면 자동저장
        Dim 년 As Integer = dt1.Value.Year
        '-------------------------------------------------------------------------------------
        Dim adapter As OleDbDataAdapter
        Dim t As DataTable
        Dim DT2 As DataTable
        Dim Connection As OleDbConnection = New OleDbConnection(config.ConnStr)
        Me.Cursor = Cursors.WaitCursor
        Connection.Open()
        Try
        Dim sql As String = ""
        ' The exclusion clause is spliced in after the category condition in category mode, or
        ' straight after the ON clause otherwise.
        If CK제외품목보기.Checked = False Then sql = ck제외용SQL
        If rd대분류별처리.Checked Then
            ' The first two characters of mCode are compared with the category code, e.g. code 12
            ' gives left(mcode,2)=12.
            sql = "SELECT bChk,bQty,iCust,vCrNo,mCode,c.vnam1,c.ano1,sum(iAmt) as 현재고 " & _
                "FROM viCrNo as v left join Cname as c " & _
                "ON (v.iCust = c.autono) " & _
                "where left(mcode,2)=" & util.drVAL(lb대분류코드.Text) & sql & _
                " group by iCust,vCrNo,mCode,c.vnam1,c.ano1,bQty,bCHK " & _
                " order by iCust,vCrNo,mCode"

        Else
            sql = "SELECT bCHK,bQty,iCust,vCrNo,mCode,c.vnam1,c.ano1,sum(iAmt) as 현재고 " &
                "FROM viCrNo as v left join Cname as c " &
                "ON (v.iCust = c.autono) " & sql &
                " group by iCust,vCrNo,mCode,c.vnam1,c.ano1,bQty,bCHK " &
                " order by iCust,vCrNo,mCode"
        End If
        adapter = New OleDbDataAdapter(sql, Connection)
        DT2 = New DataTable
        adapter.Fill(DT2)
        '--------------------------------------------------------------------------------------
        Dim 본사재고 As C본사재고
        Dim 지점재고 As C매장재고
        Dim 지점 As Integer
        Dim 점검 As Boolean
        Dim row As DataRowView
        Dim idx As Integer

        ' On the head office path the buttons are always enabled and t stays an empty table.
        If m본사지점구분 = 1 Then
            t = New DataTable
            본사재고 = New C본사재고(t)
            본사재고.ddate조건 = util.DTOC(dt1.Value)
            본사재고.F본사현재고산출(Connection)
            F버튼(True)
        Else
            지점 = cb지점.SelectedIndex + 1
            ' A branch with no OUTARR entry disables the screen and leaves early, so the previous
            ' grid rows stay visible but locked.
            If config.OUTARR(지점) > 0 Then
                F버튼(True)
            Else
                F버튼(False)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            Dim 거래처번호 As Integer = util.drVAL(lb거래처코드.Text)
            ' Detail rows for this customer come from the year-prefixed table, e.g. a date in a
            ' given year reads util.cYY(that year) & "viCrNo".
            sql = "SELECT bChk,bQty,iCust,iTrsU as 밴사,vCrNo,mCode,iAmt " &
                  "from " & util.cYY(년) & "viCrNo " &
                  "where iTrsU=" & 거래처번호
            adapter = New OleDbDataAdapter(sql, Connection)
            t = New DataTable
            adapter.Fill(t)
            지점재고 = New C매장재고(t)
            지점재고.ddate조건 = util.DTOC(dt1.Value)
            지점재고.F지점현재고산출(Connection, 거래처번호)
            ' DataView.Find searches on the Sort key, so the lookups below compare against bQty.
            t.DefaultView.RowFilter = "밴사=" & 거래처번호
            t.DefaultView.Sort = "bQty" '수량순으로 찾기 때문
        End If
        '-------------------------------------------------------------------------------
        'dt로 fp,fpS 증가시키기
        With fpS
            ' Setting RowCount to 0 first discards old cells before the grid is resized to DT2.
            .RowCount = 0
            .RowCount = DT2.Rows.Count
            점검 = True
            ' Mode 1 runs one F최종매입단가 query per row; for more than 200 rows the user may decline,
            ' which leaves 기존단가 unfilled for every row.
            If util.cfg숫자("존재확인체크") = 1 Then '단가를 찾아올지 확인
                If DT2.Rows.Count > 200 AndAlso _
                   MsgBox("52초이상소요됩니다. 적용하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then 점검 = False
            End If

            '소팅이 되야 idx가 연속된다.
            DT2.DefaultView.Sort = "iCust,vCrNo,mCode"
            For x = 0 To .RowCount - 1
                ' Rows are taken through the sorted DefaultView, so grid order is iCust, vCrNo,
                ' mCode and not storage order.
                row = DT2.DefaultView.Item(x)

                .Cells(x, mFp유틸.pos("iCust")).Text = row("iCust")
                .Cells(x, mFp유틸.pos("vCrNo")).Text = row("vCrNo")
                .Cells(x, mFp유틸.pos("vnam1")).Text = row("vnam1")
                .Cells(x, mFp유틸.pos("ano1")).Text = row("ano1")
                ' Counted stock starts equal to system stock, so 차액 is zero until the user edits
                ' 실재고.
                .Cells(x, mFp유틸.pos("실재고")).Text = row("현재고")
                .Cells(x, mFp유틸.pos("시스템재고")).Text = row("현재고")
                If m본사지점구분 = 1 Then
                    .Cells(x, mFp유틸.pos("mp단가")).Text = util.TRA(util.NullToNum(row("mp단가")), config.xxPICEA)
                    .Cells(x, mFp유틸.pos("MI단가")).Text = util.TRA(util.NullToNum(row("MI단가")), config.xxPICEA)
                End If
                ' Find returns -1 when there is no match; the price, quantity and balance columns
                ' are then left unset for that row.
                idx = t.DefaultView.Find(row("vCrNo"))
                If row("bQty") <> 99 AndAlso idx > -1 Then
                    Dim row2 As DataRowView = t.DefaultView.Item(idx)
                    .Cells(x, mFp유틸.pos("mp단가")).Text = util.TRA(util.NullToNum(row2("ep단가")), config.xxPICEA)
                    .Cells(x, mFp유틸.pos("MI단가")).Text = util.TRA(util.NullToNum(row2("ip단가")), config.xxPICEA)
                    If m본사지점구분 = 1 Then
                        .Cells(x, mFp유틸.pos("대당수량")).Text = util.NullToNum(row2("bQty"))
                    Else
                        .Cells(x, mFp유틸.pos("대당수량")).Text = util.NullToNum(row2("bQty"))
                        .Cells(x, mFp유틸.pos("전잔량")).Text = util.TRA(util.NullToNum(row2("txAmt")), config.xxPICEA)
                        .Cells(x, mFp유틸.pos("현잔량")).Text = util.TRA(util.NullToNum(row2("tiAmt")), config.xxPICEA)
                    End If
                    row2 = Nothing
                End If
                ' 차액 is counted minus system stock, e.g. counted 8 and system 10 give -2,
                ' formatted with xxPICEA.
                .Cells(x, mFp유틸.pos("차액")).Text = util.TRA(util.drVAL(.Cells(x, mFp유틸.pos("실재고")).Text) - util.drVAL(.Cells(x, mFp유틸.pos("시스템재고")).Text), config.xxPICEA)
                If 점검 Then
                    ' 1 looks up the last purchase price as of the chosen date, 2 writes 0, and
                    ' any other value takes wonfamt from the row.
                    Select Case util.cfg숫자("존재확인체크")
                        Case 1
                            .Cells(x, mFp유틸.pos("기존단가")).Text = F최종매입단가(Connection, util.DTOC(dt1.Value), row("iCust"), util.NullToNum(row("vCrNo")))
                        Case 2
                            .Cells(x, mFp유틸.pos("기존단가")).Text = 0
                        Case Else
                            .Cells(x, mFp유틸.pos("기존단가")).Text = util.TRA(util.NullToNum(row("wonfamt")), config.xxPICPR)
                    End Select
                End If
                ' 매입가 is always cleared so the user enters it fresh.
                .Cells(x, mFp유틸.pos("매입가")).Text = ""
                row = Nothing
            Next
            End With
        Finally
            Connection.Close()
        End Try
        ' Both ranges run between named columns, so every column from 기존단가 to 매입가 and from 실재고 to
        ' 비고 becomes editable.
        fpS.Columns(mFp유틸.pos("기존단가"), mFp유틸.pos("매입가")).Locked = False
        fpS.Columns(mFp유틸.pos("실재고"), mFp유틸.pos("비고")).Locked = False
        fp.EditMode = True

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Saving (SAVE) only happens when is저장허용 is set, and the result is always True.
    ''' </summary>
    Public Function F자료저장(Optional is단가모드 As Boolean = False) As Boolean
        If is저장허용 Then SAVE() '지점실사에서만
        Return True
    End Function
    ''' <summary>
    ''' F재고수량변경 writes counted stock back in the mode named by a; it returns False when no category is
    ''' chosen or the user declines, and True after the write loop.
    ''' </summary>
    Private Function F재고수량변경(ByVal a As String) As Boolean
        F자료저장() '변경된 내역이 있으면 자동저장
        If rd대분류별처리.Checked AndAlso util.drVAL(lb대분류코드.Text) = 0 Then
            MsgBox("대분류를 선택하세요")
            Return False
        Else
            If MsgBox("실재고와 시스템재고가 다를경우 입력된 실재고로 변경처리 됩니다." & vbCrLf & _
                "이경우는 빈칸은 제외 되며 0을 입력한 경우에는 0으로 변경됩니다." & vbCrLf & _
                "실재고를 변경처리 하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Function
        End If

        F실사목록읽기()

        '-----------------
        Dim 번호 As Integer
        Dim idx As Integer
        Dim qty As Decimal
        Dim 목표량 As Decimal
        Dim 년 As Integer = dt1.Value.Year
        Dim conn As OleDbConnection
        Dim comm As OleDbCommand
        conn = New OleDbConnection(config.ConnStr)
        conn.Open()
        comm = conn.CreateCommand
        Dim Reader As OleDbDataReader
        Try
        With fpS
            For i = 0 To .RowCount - 1
                번호 = util.drVAL(.Cells(i, mFp유틸.pos("경과일")).Text)
                ' The idx column holds the key used for 본사재고.VCRNO and for viCrNo.iCust; 경과일 holds
                ' the existing viCrNo record number, 0 when none.
                idx = CInt(.Cells(i, mFp유틸.pos("idx")).Value)
                qty = util.drVAL(.Cells(i, mFp유틸.pos("실재고")).Text)
                ' 전부수량변경 uses the count as is, 양수만수량변경 turns a negative count into 0 (-3 becomes
                ' 0, 5 stays 5), and 마이너스 sets 0.
                Select Case a
                    Case "전부수량변경"
                        목표량 = qty
                    Case "양수만수량변경"
                        목표량 = IIf(qty < 0, 0, qty)
                    Case "마이너스"
                        목표량 = 0
                End Select
                ' Head office rows update 본사재고.wonFamt directly, with no check for an existing
                ' record.
                If m본사지점구분 = 1 Then
                    comm.CommandText = "update 본사재고 set wonFamt=" & 목표량 & _
                            " where VCRNO=" & idx
                    comm.ExecuteNonQuery()
                Else
                    ' A known record number is updated even when the target is 0; rows without one
                    ' are only written when the target is nonzero.
                    If 번호 > 0 Then  '목표량이 0인경우 해당매장재고와 상관없이 무조건 0
                        comm.CommandText = "update " & util.cYY(년) & "viCrNo set iQty=" & 목표량 & _
                                " where VCRNO=" & 번호
                        comm.ExecuteNonQuery()
                    ElseIf 목표량 <> 0 Then
                        '1. 기존에 입력되어있는 데이타가 있는지 찾는다.
                        comm.CommandText = "select vCRNO from " & util.cYY(년) & "viCrNo where iCust=" & idx & _
                             " and iTrsU=" & util.drVAL(lb거래처코드.Text)
                        ' The existing record for this item and customer is looked up by iCust and
                        ' iTrsU.
                        Reader = comm.ExecuteReader
                        If Reader.Read Then
                            번호 = Reader.Item("vCRNO")
                        End If
                        ' The reader must be closed before the same connection runs another
                        ' command.
                        Reader.Close()
                        If 번호 > 0 Then
                            comm.CommandText = "update " & util.cYY(년) & "viCrNo set iQty=" & 목표량 & _
                                " where VCRNO=" & 번호
                            comm.ExecuteNonQuery()
                        Else
                            comm.CommandText = "insert INTO " & util.cYY(년) & "viCrNo " & _
                            "(iCust,iTrsU,iQty) " & _
                            "VALUES (" & idx & _
                            "," & util.drVAL(lb거래처코드.Text) & _
                           "," & 목표량 & ")"
                        End If
                        comm.ExecuteNonQuery()
                    End If
                End If
            Next
            ' One log entry is written after all rows, carrying the mode and category name.
            Call F작업로그기록(conn, "실사처리 " & a & " " & lb대분류명.Text, "실사처리", False)
            conn.Close()
            ' Reloading shows the written quantities, and slip issuing is enabled only after a
            ' processing run.
            F실사목록읽기()
            bt전표발행.Enabled = True
            fp.Enabled = True
        End With
        Finally
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
            conn.Close()
        End Try
        Return True
    End Function
    Private Sub ctm현재고복사_Click(sender As Object, e As EventArgs) Handles ctm현재고복사.Click
        ' Each menu item passes a fixed mode string, and its message appears only when F재고수량변경
        ' returns True.
        If F재고수량변경("전부수량변경") Then MsgBox("본사 및 지점재고가 변경 처리 되었습니다.", MsgBoxStyle.OkOnly, Nothing)
    End Sub
    Private Sub ctm현재고복사0_Click(sender As Object, e As EventArgs) Handles ctm현재고복사0.Click
        If F재고수량변경("마이너스") Then MsgBox("마이너스의 재고량이 0으로 변경 되었습니다.", MsgBoxStyle.OkOnly, Nothing)
    End Sub
    Private Sub ctm제로_Click(sender As Object, e As EventArgs) Handles ctm제로.Click
        If F재고수량변경("양수만수량변경") Then MsgBox("양수의 재고량만 변경 되었습니다.", MsgBoxStyle.OkOnly, Nothing)
    End Sub
End Class
