Imports dz
Imports dz.global
Imports dznet
Imports FarPoint.Win.Spread

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 정렬전코드 carries the active row's code from AutoSortingColumn to AutoSortedColumn. is로드완료 keeps
    ''' width saving and combo handling off until it is set.
    ''' </summary>
    Dim n기한관리, 정렬전코드, 검색항목번호 As Integer, is로드완료 As Boolean, is검색이동막기 As Boolean
    ''' <summary>
    ''' Page counter that a new search resets to 1, together with tbCurrentPageNum.
    ''' </summary>
    Dim 현재페이지 As Integer

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        ' A search always clears blank display and shows the paging panel before loading.
        is공란표시 = False
        pnPaging.Visible = True

        ' Only non-empty search text is recorded, with code 0 because no item is chosen yet.
        If tb검색.Text.Trim.Length > 0 Then
            최근검색추가(0, tb검색.Text.Trim)
        End If

        ' Paging restarts at the first page so the new result set is not opened at a stale page.
        tbCurrentPageNum.Text = "1"
        현재페이지 = 1

        ' The search string is set first, then the layout, the data and the display, in that
        ' order.
        F검색문자열(tb검색.Text)
        ItemForm()
        DataLoad(True)
        Display()

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        FpItem.Focus()
    End Sub

    Private Sub FpItem_AutoSortingColumn(ByVal sender As Object, ByVal e As AutoSortingColumnEventArgs) _
                                         Handles FpItem.AutoSortingColumn
        If lstitem.RowCount > 0 Then
            Dim r As Integer
            ' The active row's code is saved before the sort reorders rows, because the row index
            ' will no longer point at the same item afterwards.
            r = lstitem.ActiveRowIndex
            정렬전코드 = lstitem.Cells(r, posCODE).Value
        End If
    End Sub

    Private Sub FpItem_AutoSortedColumn(ByVal sender As Object, ByVal e As AutoSortedColumnEventArgs) _
                                        Handles FpItem.AutoSortedColumn
        ' The restore runs only when the first setting is on. It is skipped when the second
        ' setting equals 1.
        If util.cfg체크("11자동_소트후_재403") = True Then
            If util.cfg숫자("11자동_소트후_재404", "", "") = 1 Then Exit Sub
            ' Linear scan for the saved code. The first matching row is made active, selected and
            ' scrolled to the middle; if no row matches, the selection is left as the sort put it.
            For i As Integer = 0 To lstitem.RowCount - 1
                If 정렬전코드 = lstitem.Cells(i, posCODE).Value Then
                    lstitem.SetActiveCell(i, 0)
                    lstitem.AddSelection(i, 0, 1, 1)
                    FpItem.ShowRow(0, i, VerticalPosition.Center)
                    Exit For
                End If
            Next
        End If
    End Sub
    Private Sub FpItem_ColumnWidthChanged(ByVal sender As Object, ByVal e As ColumnWidthChangedEventArgs) _
                                          Handles FpItem.ColumnWidthChanged
        ' Width changes made before loading finishes are ignored, so only user resizing is
        ' persisted.
        If is로드완료 = False Then Exit Sub
        F시트조정()
    End Sub

    Private Sub FpItem_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpItem.EnterCell
        FpItem.EditMode = True
    End Sub

    Private Sub FpItem_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles FpItem.CellClick
        ' Click handling and the context-menu actions exit when this setting is on. Selection and
        ' the dealer screens exit when it is off, so only one group works for a given setting.
        If util.cfg체크("111클릭으로_활성화_재460") = True Then Exit Sub
        If lstitem.RowCount = 0 Then Exit Sub
        Dim i As Integer = e.Row
        Now항목코드 = lstitem.Cells(i, posCODE).Value
        ' Read from the cell before the block below may rewrite that same cell, so the rewritten
        ' text does not affect n기한관리 on this click.
        n기한관리 = 기한관리값(lstitem.Cells(i, f.pos("기한관리", True, True)).Text)

        ' The first f.pos call only tests whether the column exists (-1 when absent), so the cell
        ' is read only when it does.
        If f.pos("사장님연락처", False, True) > -1 AndAlso lstitem.Cells(i, f.pos("사장님연락처", True, True)).Text = "한장발행" Then
            Dim cc As New OleDb.OleDbConnection(config.ConnStr)
            ' Opens its own connection just to recompute the 기한관리 cell for this customer and
            ' closes it right after.
            Try
                cc.Open() : lstitem.Cells(i, f.pos("기한관리", True, True)).Text = util.TRG(CUSTJAN_DATE(cc, DTOC(config.x가상시계, False, 0), -1, Now항목코드, 0, 0, False), config.xxPICGUM, "")
            Finally
                cc.Close()
            End Try
        ElseIf is매출계산서발행유무체크 = True Then

            Me.Cursor = Cursors.WaitCursor
            Dim cnt As Integer
            Dim cn0 As New OleDb.OleDbConnection(config.ConnStr)
            ' Counts rows in both settlement tables for this customer and sums them. Because UNION
            ' drops duplicate rows, two equal counts collapse into one: 3 and 3 sum to 3, not 6.
            Dim sql = "select SUM(cnt) AS cnt from ( " +
                      "SELECT COUNT(*) as cnt FROM [tblIbgoJungsan] WHERE 거래처내부코드 = " & Now항목코드 +
                      " UNION " +
                      "SELECT count(*) as cnt FROM [tblchulgoJungsan] WHERE 거래처내부코드 = " & Now항목코드 & ") A"

            ' The query is passed together with the server year and the start year before it runs.
            sql = util.UNION_ALL_전표(Year(config.x서버시계), config.svSTARTYEAR, sql, -1)

            Try
                cn0.Open()
                Dim cmd As OleDb.OleDbCommand = cn0.CreateCommand
                cmd.CommandText = sql
                ' Any positive count paints the cell red on white. A zero count, or any exception
                ' (swallowed below), leaves the cell colors unchanged.
                cnt = Convert.ToInt32(util.NullToNum(cmd.ExecuteScalar()))
                If cnt > 0 Then
                    lstitem.Cells(i, f.pos("매출계산서발행유무", True, True)).BackColor = System.Drawing.Color.Red
                    lstitem.Cells(i, f.pos("매출계산서발행유무", True, True)).ForeColor = Drawing.Color.White
                End If
            Catch ex As Exception
            Finally
                cn0.Close()
            End Try
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End If

        ' Independent of the branch above; runs on every click where the column exists and reads
        ' "판매가능".
        If f.pos("매출계산서발행유무", False, True) > -1 Then
            If lstitem.Cells(i, f.pos("매출계산서발행유무", True, True)).Text = "판매가능" Then
                Dim cn0 As New OleDb.OleDbConnection(config.ConnStr)
                cn0.Open()
                Dim nowY, startY, maxY As Integer
                nowY = Year(config.x서버시계)
                startY = config.svSTARTYEAR
                ' Optional limit on how many recent years to scan. With a value of 3 and server
                ' year N, years N, N-1 and N-2 are searched, but never earlier than svSTARTYEAR. A
                ' value of 0 or less keeps the full range.
                maxY = util.cfg숫자("1100_로드년_최근_년숫자_재626", "", "")
                If maxY > 0 Then
                    startY = Year(config.x서버시계) - maxY + 1
                    If startY < config.svSTARTYEAR Then
                        startY = config.svSTARTYEAR
                    End If
                End If
                Dim slip_dt As New DataTable, ls As String
                ' Walks from the newest year down, so the first year whose sales date wins gives
                ' the most recent slip date and stops the loop.
                For y As Integer = nowY To startY Step -1
                    ' Each branch pads its missing date as '0' and prefixes the real date with
                    ' '0'. The CASE therefore picks the real date in either branch, and the string
                    ' ordering returns the latest of them.
                    ls = "select top 1 (case when 판매일 > 구매일 then 판매일 else 구매일 end), (case when 판매일 > 구매일 then 1 else 0 end)
                           from (select '0'+convert(varchar(8),판매일) as 판매일, '0' as 구매일 from ksaleh" + cYY(y) + " where 거래처내부코드=" & Now항목코드 &
                        " union select '0' as 판매일, '0'+convert(varchar(8),구매일) as 구매일 from kbuyh where 거래처코드=" & Now항목코드 & ") a
                           order by  (case when 판매일 > 구매일 then 판매일 else 구매일 end) desc"
                    Try
                        Dim adpt As New OleDb.OleDbDataAdapter(ls, cn0)
                        slip_dt = New DataTable : adpt.Fill(slip_dt)
                        If slip_dt.Rows.Count > 0 Then
                            lstitem.Cells(i, f.pos("비고", True, True)).Text = util.YEAR4(slip_dt.Rows(0).Item(0))
                            If CInt(slip_dt.Rows(0).Item(1)) = 1 Then Exit For
                        End If
                    Catch ex As Exception
                        ' A query failure closes the connection and leaves the whole handler, so
                        ' the right-button selection at the end is skipped too.
                        cn0.Close()
                        Exit Sub
                    End Try
                Next
                cn0.Close()
            End If
        End If

        ' A right click also makes the clicked row active and selected, so context-menu actions
        ' act on that row.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            lstitem.SetActiveCell(i, 0) : lstitem.AddSelection(i, 0, 1, 1)
        End If
    End Sub

    Private Sub FpItem_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles FpItem.CellDoubleClick
        항목선택처리(False)
    End Sub

    Private Sub FpItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            ' The And is bitwise: when is검색이동막기 is True the case value becomes 0 and never matches
            ' a key, so Space stops jumping to the search box.
            Case Keys.Space And Not is검색이동막기
                tb검색.Focus()
        End Select
    End Sub

    Private Sub 항목선택처리(Optional ByVal is강제선택 As Boolean = False)
        If util.cfg체크("111클릭으로_활성화_재460") = False Then Exit Sub

        ' In main-menu mode only a forced call selects anything. Both shown callers pass False.
        If is메인메뉴 And is강제선택 = False Then Exit Sub
        Dim i As Integer = lstitem.ActiveRowIndex
        If lstitem.RowCount > 0 Then
            n기한관리 = 기한관리값(lstitem.Cells(i, f.pos("기한관리", True, True)).Text)
        Else
            n기한관리 = 0
        End If

        ' No rows, no active row, or a positive 기한관리 leads to the cancel path instead of returning
        ' a row.
        If lstitem.RowCount = 0 OrElse i < 0 OrElse n기한관리 > 0 Then
            ' In a popup, a positive 기한관리 shows a reminder and keeps the window open with no
            ' result set.
            If is메인메뉴 = False AndAlso n기한관리 > 0 Then
                Call SIGN("매수 선택 팝업창을 지금 닫기 전에,   ====>  혹시 거래처에 필요한 서식을 발행하셨나요?   ", 2, "목록 닫기취소", True, False, True)
                Exit Sub
            End If
            retArr = New String(,) {{0, "", ""}} ' 주의요함 !!!! 
            DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            retArr = New String(,) {}
            ' The returned row is built from the code, name and second code columns of the active
            ' row, then stored as a recent search.
            arrObjADD(retArr, {lstitem.Cells(i, posCODE).Value, lstitem.Cells(i, posNAME).Value, lstitem.Cells(i, posCODE2).Value})
            최근검색추가(lstitem.Cells(i, posCODE).Value, lstitem.Cells(i, posNAME).Value)
            DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub cb검색_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb검색.SelectedIndexChanged
        If is로드완료 = False Then Exit Sub
        Dim v As Integer
        ' Only "ISBN속성세팅" persists the choice; the other modes accept the change without acting on
        ' it.
        v = cb검색.SelectedIndex + 1 : 검색항목번호 = v
        Select Case WORK
            Case "거래처:재고조사"

            Case "시각인쇄메뉴"

            Case "ISBN속성세팅"
                util.cfg("11선택한쨰메뉴자동오픈_재469", CStr(v)) : config.cfgFMEMCODE = v
        End Select
    End Sub
    ''' <summary>
    ''' Opens the employee form for the active row's code. A code of 0 or less shows a prompt to
    ''' pick a code first.
    ''' </summary>
    Private Sub New항목추가거래처()
        If util.cfg체크("111클릭으로_활성화_재460") = False Then Exit Sub
        Dim i As Integer = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then Exit Sub
        Now항목코드 = lstitem.Cells(i, posCODE).Value
        If Now항목코드 > 0 Then
            Dim mf As New SAWON()
            mf.mSa = Now항목코드
            If is메인메뉴 = True Then
                If util.cfg숫자("339사원폼_창이_자식창이면_삭제_재814", "", "") = 0 Then mf.MdiParent = config.n메인폼
                mf.Show()
            Else
                mf.MinimizeBox = False : mf.ShowDialog()
            End If
        Else
            SIGN(SaName("사원") & "코드를 먼저 선택하십시요.", 2)
        End If
    End Sub

    Private Sub ctm거래처원장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                Handles ctm거래처원장.Click
        If util.cfg체크("111클릭으로_활성화_재460") = True Then Exit Sub

        ' In employee mode the ledger menu opens the employee form instead of the customer ledger.
        If WORK = "사원:사원조회" Then
            Call New항목추가거래처() : Exit Sub
        End If

        Dim i As Integer
        i = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then Exit Sub
        Now항목코드 = lstitem.Cells(i, posCODE).Value
        n기한관리 = 기한관리값(lstitem.Cells(i, f.pos("기한관리", True, True)).Text)
        ' A positive 기한관리 blocks the ledger with a notice; no window opens.
        If n기한관리 > 0 Then Call SIGN("인터넷 수금 거래처는  건건이 판매폼에서 수금처리 하여야 합니다", 2, "거래처원장 ", True, False, True) : Exit Sub
        If Now항목코드 > 0 Then

            Dim mf As New GURMAN()
            mf.mCust = Now항목코드
            If is메인메뉴 = True Then
                If util.cfg숫자("342거래처장부에서_광고잔금속보일때_속보이면_비어있게_재821", "", "") = 0 Then mf.MdiParent = config.n메인폼
                mf.Show()
            Else
                mf.MinimizeBox = False : mf.ShowDialog()
            End If
        Else
            SIGN("코드를 먼저 선택하십시요.", 2)
        End If
    End Sub

    Private Sub ctm거래처최근거래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                Handles ctm거래처최근거래.Click, bt최근거래.Click
        If util.cfg체크("111클릭으로_활성화_재460") = True Then Exit Sub

        Dim i As Integer
        If lstitem.RowCount = 0 Then Exit Sub
        i = lstitem.ActiveRowIndex
        Now항목코드 = lstitem.Cells(i, posCODE).Value  'eWinShow라면  파라메타로 항목코드를 주어야 한다. 
        n기한관리 = 기한관리값(lstitem.Cells(i, f.pos("기한관리", True, True)).Text)
        ' Code 0 means no real item is selected. The prompt names the employee label or "거래처"
        ' depending on the mode.
        If Now항목코드 = 0 Then SIGN(util.StrIF(WORK = "사원:사원조회", SaName("사원"), "거래처") & "코드를 먼저 선택하십시요.", 2) : Exit Sub
        ' The 기한관리 block applies only in customer mode; every other mode falls through to the
        ' employee history window.
        If WORK = "거래처:거래처조회" AndAlso n기한관리 > 0 Then
            SIGN("인터넷을 통해 수금되는 거래처는 건건이 판매폼에서 수금처리 바랍니다", 2, "거래처최근거래 ", True, False, True)
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        If WORK = "거래처:거래처조회" Then
            Dim fo As New GUR_HIS(Now항목코드, 0)
            If is메인메뉴 = True Then
                If util.cfg숫자("343거래처폼에서_최근거래창_자식창이면_삭제_재823", "", "") = 0 Then _
                    fo.MdiParent = config.n메인폼
                fo.Show()
            Else
                fo.MinimizeBox = False : fo.ShowDialog()
            End If
        Else
            Dim fo As New SA_HIS(Now항목코드)
            If is메인메뉴 = True Then
                If util.cfg숫자("344사원폼에서_최근거래창_자식창이면_삭제_재825", "", "") = 0 Then _
                    fo.MdiParent = config.n메인폼
                fo.Show()
            Else
                fo.MinimizeBox = False : fo.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ctm수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                Handles ctm수정.Click
        bt항목수정_Click(sender, e)
    End Sub

    Private Sub ctm추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                        Handles ctm추가.Click
        Call bt항목추가_Click(sender, e)
    End Sub

    Private Sub ctm조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                Handles ctm조회.Click
        Call bt항목조회_Click(sender, e)
    End Sub

    Private Sub ctm삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                            Handles ctm삭제.Click
        Call bt항목삭제_Click(sender, e)
    End Sub

    Private Sub ctm양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                Handles ctm양식변경.Click
        ' Modes not listed leave u at 0.
        Dim u As Integer
        Select Case WORK
            Case "사원:사원조회"
                u = 21
            Case "거래처:재고조사"
                u = 28
            Case "거래처:거래처조회"
                u = 25
        End Select
        Dim f As frm양식변경 = New frm양식변경(u)
        ' The local f shadows the field f here. On OK the layout is rebuilt and the data reloaded
        ' with False, unlike the search, which passes True.
        f.MinimizeBox = False : If f.ShowDialog() = Windows.Forms.DialogResult.OK Then ItemForm() : DataLoad(False) : Display()
        f.Dispose()
    End Sub

    Private Sub ctm확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles ctm확인.Click
        Call bt확인_Click(sender, e)
    End Sub

    Private Sub ctm딜러특수업종승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                        Handles ctm딜러특수업종승인.Click
        If util.cfg체크("111클릭으로_활성화_재460") = False Then Exit Sub
        Dim i As Integer
        i = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Both dealer windows need a network connection. The cursor is reset before the message so
        ' it does not stay busy.
        If util.IsNetworkConnected() = False Then
            Me.Cursor = Cursors.Arrow
            MsgBox("인터넷이 연결되어 있지 않습니다.", MsgBoxStyle.Critical, "딜러시스템 연결") : Exit Sub
        End If
        Dim fr As New DeskDealer
        fr.p거래처코드 = lstitem.Cells(i, posCODE).Value
        If is메인메뉴 = True Then
            If util.cfg숫자("350딜러용지승인폼_창이_자식창이면_삭제_재836", "", "") = 0 Then _
                fr.MdiParent = config.n메인폼
            fr.Show()
        Else
            fr.MinimizeBox = False : fr.ShowDialog()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub ctm딜러용지승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                            Handles ctm딜러용지승인.Click
        If util.cfg체크("111클릭으로_활성화_재460") = False Then Exit Sub
        Dim i As Integer
        i = lstitem.ActiveRowIndex
        If lstitem.RowCount = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If util.IsNetworkConnected() = False Then
            Me.Cursor = Cursors.Arrow
            MsgBox("인터넷이 연결되어 있지 않습니다.", MsgBoxStyle.Critical, "딜러시스템 연결") : Exit Sub
        End If
        Dim fr As New DeskPaperPermit
        fr.p거래처코드 = lstitem.Cells(i, posCODE).Value
        If is메인메뉴 = True Then
            If util.cfg숫자("350딜러용지승인폼_창이_자식창이면_삭제_재836", "", "") = 0 Then _
                fr.MdiParent = config.n메인폼
            fr.Show()
        Else
            fr.MinimizeBox = False : fr.ShowDialog()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub FpItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Marking the key handled keeps the Escape from reaching other handlers after the
                ' form closes.
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub XBROW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If util.cfg체크("111클릭으로_활성화_재460") = True Then Exit Sub

        Select Case e.KeyCode
            ' Each case is bitwise-masked by Not is검색이동막기, so when that flag is True these keys
            ' fall through and do nothing; only the last case is unmasked.
            Case 46 And Not is검색이동막기
                e.Handled = True
                bt항목수정_Click(sender, e)
            Case 45 And Not is검색이동막기
                e.Handled = True
                bt항목추가_Click(sender, e)
            Case 32 And Not is검색이동막기
                e.Handled = True : tb검색.Focus()
            Case 13 And Not is검색이동막기
                e.Handled = True : 항목선택처리(False)
            Case 113   'Keys.F2
                tb검색.Focus()
        End Select
    End Sub

End Class
