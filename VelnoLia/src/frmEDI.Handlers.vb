Imports System.IO

Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Worker thread created by pks to run EDI수주입고처리. pkd aborts it when the close/cancel button is in
    ''' its running state.
    ''' </summary>
    Dim th수주입고 As System.Threading.Thread
    ''' <summary>
    ''' Progress counter. pkn copies it into PBar1 only while it is no larger than the bar's
    ''' Maximum, and pko resets it to 0.
    ''' </summary>
    Dim n진행값 As Integer
    ''' <summary>
    ''' Completion flag. pko(True) clears it, and each timer tick checks it to return the form to
    ''' its idle layout.
    ''' </summary>
    Dim is완료 As Boolean
    ''' <summary>
    ''' Run start time in seconds from util.ToSECOND, set by pko(True). Timer ticks subtract it from
    ''' the current seconds to show the elapsed time.
    ''' </summary>
    Dim n시작초 As Integer
    ''' <summary>
    ''' Indexed by cb양식.SelectedIndex in pkk, so it needs at least as many entries as that combo has
    ''' items.
    ''' </summary>
    Dim a양식번호() As Integer

    ''' <summary>
    ''' Filled in pkg from the outside-slip table, I10품목 and BA직원, in that order. Each view below
    ''' wraps the table of the same position.
    ''' </summary>
    Dim 외부전표Table, 품목Table, 직원Table As DataTable
    Dim 외부전표Cache, 품목Cache, 직원Cache As DataView

    ''' <summary>
    ''' Reused for all three queries in pkg, so after loading it holds only the staff-table adapter.
    ''' </summary>
    Dim da조회 As OleDb.OleDbDataAdapter

    Dim fp외부유틸 As fp유틸

    ''' <summary>
    ''' pki ignores start-row changes until pjl is true. pks clears pjm before starting the worker
    ''' thread.
    ''' </summary>
    Dim pjl, pjm As Boolean

#Region "pkd [종료]"
    ''' <summary>
    ''' The same button either closes the form or cancels a run, depending on its caption, which pko
    ''' switches between a running and an idle value. Any caption other than the one compared here
    ''' is treated as a run in progress: the worker is aborted, the idle layout is restored and
    ''' every grid row is cleared so no partial result is left.
    ''' </summary>
    Private Sub pkd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text.Trim = KeyLock.key.decrypt(859) Then
            Me.Close()
        Else
            th수주입고.Abort()
            pko(False)
            Fp외부.Sheets(0).RowCount = 0
        End If
    End Sub
#End Region

#Region "pke [시트 설정]"
    ''' <summary>
    ''' Extended selection by whole rows lets several slips be picked at once. Track policy Both
    ''' scrolls the sheet live while either scroll thumb is dragged.
    ''' </summary>
    Private Sub pke()
        Fp외부.Sheets(0).OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Fp외부.Sheets(0).SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Fp외부.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
    End Sub
#End Region

#Region "pkf [생성]"
    Private Sub pkf(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전표생성.Click
        ExcelPurchase()
    End Sub
#End Region

#Region "pkg [DB 연결 및 데이타테이블 생성]"
    ''' <summary>
    ''' The caller owns CONN. Only the two staff values compared here get real slip rows. Any other
    ''' user gets the "1=2" query, which returns zero rows but still the column schema, so 외부전표Table stays
    ''' usable. The check boxes are read only here, so changing them takes effect only when pkg runs
    ''' again.
    ''' </summary>
    Private Sub pkg(ByVal CONN As OleDb.OleDbConnection)
        Me.Cursor = Cursors.WaitCursor

        Dim I As Integer

        Dim Query, QueryOrder As String

        If config.xJIGWON = KeyLock.key.decrypt(846) Or config.xJIGWON = KeyLock.key.decrypt(1164) Then
            Query = "select * from cm외부전표 where 전송구분 like '%변환미확인%' order by NO"
        Else
            Query = "select * from CM외부전표 where 1=2 order by NO"
        End If

        da조회 = New OleDb.OleDbDataAdapter(Query, CONN)
        외부전표Table = New DataTable
        da조회.Fill(외부전표Table)

        ' CurrentRows hides deleted rows and shows edited values. The Sort set below decides which
        ' column the view is ordered and searched by.
        외부전표Cache = New DataView(외부전표Table)
        외부전표Cache.RowStateFilter = DataViewRowState.CurrentRows

        If ck거래처사업번호연동.Checked = True Then
            ' Each row's column is rewritten from another column through util.STRT and Trim before
            ' sorting, so the sort key holds the cleaned value. The edits mark the rows Modified,
            ' and the CurrentRows filter still includes them.
            For I = 0 To 외부전표Table.Rows.Count - 1
                Dim r = 외부전표Table.Rows(I)
                r.Item(KeyLock.key.decrypt(861)) = util.STRT(r.Item(KeyLock.key.decrypt(862)).ToString, KeyLock.key.decrypt(863), "").Trim
                r = Nothing
            Next
            외부전표Cache.Sort = KeyLock.key.decrypt(864)
        Else
            외부전표Cache.Sort = KeyLock.key.decrypt(865)
        End If

        QueryOrder = " select * from I10품목"

        da조회 = New OleDb.OleDbDataAdapter(QueryOrder, CONN)
        품목Table = New DataTable
        da조회.Fill(품목Table)

        품목Cache = New DataView(품목Table)
        품목Cache.RowStateFilter = DataViewRowState.CurrentRows
        If ck품목내부코드연동.Checked = True Then
            품목Cache.Sort = KeyLock.key.decrypt(866)
        Else
            품목Cache.Sort = KeyLock.key.decrypt(867)
        End If

        QueryOrder = " select * from BA직원"

        da조회 = New OleDb.OleDbDataAdapter(QueryOrder, CONN)
        직원Table = New DataTable
        da조회.Fill(직원Table)

        직원Cache = New DataView(직원Table)
        직원Cache.RowStateFilter = DataViewRowState.CurrentRows
        If ck사원내부코드연동.Checked = True Then
            직원Cache.Sort = KeyLock.key.decrypt(868)
        Else
            직원Cache.Sort = KeyLock.key.decrypt(869)
        End If

        Me.Cursor = Cursors.Arrow

    End Sub
#End Region

#Region "pkh 전체선택"
    ''' <summary>
    ''' Selects from the start row to the last row across all columns. For example, with
    ''' SelectedIndex 1 and 50 rows, rows 1 to 49 are selected and row 0 is left out. Index 0
    ''' selects everything.
    ''' </summary>
    Private Sub pkh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체.Click
        With Fp외부.Sheets(0)
            .AddSelection(cb시작행.SelectedIndex, 0, .RowCount - cb시작행.SelectedIndex, .ColumnCount)
        End With
    End Sub
#End Region

#Region "pki 시작행 변경"
    ''' <summary>
    ''' When the start row index is 1, row 0 is taken back out of any selection, so the first grid
    ''' row never takes part.
    ''' </summary>
    Private Sub pki(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb시작행.SelectedIndexChanged
        If Not pjl Then Exit Sub
        If cb시작행.SelectedIndex = 1 Then

            With Fp외부.Sheets(0)
                .RemoveSelection(0, 0, 1, .ColumnCount)
            End With

        End If
    End Sub
#End Region

#Region "pkj 특정행 셀먹지않게한다"
    ''' <summary>
    ''' Reapplies the start-row rule after every mouse selection, so dragging over row 0 cannot
    ''' include it.
    ''' </summary>
    Private Sub pkj(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fp외부.MouseUp
        pki(sender, e)

    End Sub
#End Region

#Region "pkk [양식변경]"
    Private Sub pkk(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        ' The dialog gets the a양식번호 entry for the layout currently chosen in cb양식. The three reloads
        ' run only when it returns OK.
        Dim frm = New frm양식변경(a양식번호(cb양식.SelectedIndex))
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            pju()
            pjw()
            pjv()
        End If
        frm.Dispose()

    End Sub
#End Region

#Region "pkl [DT900 DATA 생성 및 실행]"
    ''' <summary>
    ''' Writes two line-based files, a product list with two prices per line and a customer list,
    ''' then optionally opens them and offers to launch a helper program. Both lists are queried
    ''' through a new connection on config.ConnStr.
    ''' </summary>
    Private Sub pkl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DT900.Click
        Dim CONN = New OleDb.OleDbConnection(config.ConnStr)

        Dim Query As String = KeyLock.key.decrypt(870)
        Dim da = New OleDb.OleDbDataAdapter(Query, CONN)

        Dim DT = New DataTable
        da.Fill(DT)


        Dim FRsend = New System.IO.FileStream(KeyLock.key.decrypt(873), FileMode.Create)
        Dim BWsend = New System.IO.BinaryWriter(FRsend)
        Dim MentData() As Byte, MentData2() As Byte
        Dim Str As String : Dim DN As Decimal
        Dim DR As DataRow
        Try


        For i As Integer = 0 To DT.Rows.Count - 1
            DR = DT.Rows(i)
            ' CallByName reads the named property late-bound from the cell value. Rows where it
            ' yields an empty string are skipped.
            If CallByName(DR.Item(KeyLock.key.decrypt(875)), KeyLock.key.decrypt(874), CallType.Get) <> "" Then

                ' SelectedIndex 0 to 6 maps to cases 1 to 7. With no selection the index is -1,
                ' which gives 0 and falls to Case Else, the same as any index above 6.
                Select Case (cb단가등급.SelectedIndex + 1)
                    Case 1
                        DN = CType(DR.Item(KeyLock.key.decrypt(876)), Decimal)
                    Case 2
                        DN = CDec(DR.Item(KeyLock.key.decrypt(877)))
                    Case 3
                        DN = CDec(DR.Item(KeyLock.key.decrypt(878)))
                    Case 4
                        DN = CDec(DR.Item(KeyLock.key.decrypt(879)))
                    Case 5
                        DN = CDec(DR.Item(KeyLock.key.decrypt(880)))
                    Case 6
                        DN = CDec(DR.Item(KeyLock.key.decrypt(881)))
                    Case 7
                        DN = CDec(DR.Item(KeyLock.key.decrypt(882)))
                    Case Else
                        DN = CDec(DR.Item(KeyLock.key.decrypt(883)))

                End Select

                Dim 입고가 As Decimal

                ' When checked, the purchase price is written as zero but still goes through the
                ' same formatting as the sale price.
                If ck입고가생략.Checked = True Then
                    입고가 = 0
                Else
                    입고가 = CDec(DR.Item(KeyLock.key.decrypt(884)))
                End If

                ' Both prices are formatted by util.TRA using the config.xxPICPR setting, then
                ' passed through util.STRT and trimmed before being joined with the other fields
                ' and separators.
                Str = DR.Item(KeyLock.key.decrypt(885)) + KeyLock.key.decrypt(886) + DR.Item(KeyLock.key.decrypt(887)) _
                    + KeyLock.key.decrypt(888) + DR.Item(KeyLock.key.decrypt(889)) + KeyLock.key.decrypt(890) _
                    + util.STRT(util.TRA(입고가, config.xxPICPR, KeyLock.key.decrypt(891), -1, -1), KeyLock.key.decrypt(892), "").Trim + KeyLock.key.decrypt(893) _
                    + util.STRT(util.TRA(DN, config.xxPICPR, KeyLock.key.decrypt(894), -1, -1), KeyLock.key.decrypt(895), "").Trim


                ' Encoding.Default is the machine's ANSI code page, so the bytes written for
                ' non-ASCII text depend on the system locale.
                MentData = System.Text.Encoding.Default.GetBytes(Str)
                BWsend.Write(MentData)

                ' BinaryWriter.Write(Byte()) adds no terminator, so CR LF (13, 10) is written
                ' explicitly to end each line.
                BWsend.Write(New Byte() {13, 10})
            End If
            DR = Nothing
        Next

        Finally
            ' The writer is closed before either file can be opened by another process, so all
            ' buffered bytes reach disk.
            BWsend.Close()
            FRsend.Close()
        End Try



        ' Second pass, same pattern: one line of two fields per customer whose checked property is
        ' non-empty.
        Query = KeyLock.key.decrypt(896)
        da = New OleDb.OleDbDataAdapter(Query, CONN)

        Dim dt2 = New DataTable
        da.Fill(dt2)

        FRsend = New System.IO.FileStream(KeyLock.key.decrypt(897), FileMode.Create)
        BWsend = New System.IO.BinaryWriter(FRsend)
        Try

        For i As Integer = 0 To dt2.Rows.Count - 1
            DR = dt2.Rows(i)

            If CallByName(DR.Item(KeyLock.key.decrypt(899)), KeyLock.key.decrypt(900), CallType.Get) <> "" Then
                Str = DR.Item(KeyLock.key.decrypt(901)) + KeyLock.key.decrypt(902) + DR.Item(KeyLock.key.decrypt(903))
                MentData2 = System.Text.Encoding.Default.GetBytes(Str)
                BWsend.Write(MentData2)
                BWsend.Write(New Byte() {13, 10})
            End If
            DR = Nothing
        Next

        Finally
            BWsend.Close()
            FRsend.Close()
        End Try

        If ckDT900파일열기.Checked = True Then
            System.Diagnostics.Process.Start(KeyLock.key.decrypt(904), KeyLock.key.decrypt(905))
            System.Diagnostics.Process.Start(KeyLock.key.decrypt(906), KeyLock.key.decrypt(907))
        End If

        ' Only if the helper program exists under config.XDIR is the user asked, and only a Yes
        ' answer launches it.
        If System.IO.File.Exists(config.XDIR + KeyLock.key.decrypt(908)) Then
            If MsgBox(KeyLock.key.decrypt(909) & vbNewLine & vbNewLine & KeyLock.key.decrypt(910), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                If System.IO.File.Exists(config.XDIR + KeyLock.key.decrypt(911)) Then System.IO.File.Delete(KeyLock.key.decrypt(912))
                System.Diagnostics.Process.Start(config.XDIR + KeyLock.key.decrypt(913))
            End If
        End If

    End Sub
#End Region

#Region "pkm"
    ''' <summary>
    ''' The timer runs on the UI thread and polls n진행값 and is완료, so all control updates for a run
    ''' happen here rather than in the worker.
    ''' </summary>
    Private Sub pkm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        pkn()

        ' For example, start 36000 s and now 36075 s gives XTIME 75, shown through util.ToTIME. A
        ' zero or negative value leaves the label unchanged.
        Dim XTIME As Integer = CType(util.ToSECOND(Now) - n시작초, Integer)
        If XTIME > 0 Then lbTIME.Text = util.ToTIME(XTIME, False)

        If is완료 = True Then pko(False) : Fp외부.Visible = True
    End Sub
#End Region

#Region "pkn"
    Private Sub pkn()
        ' Maximum ≤ 0 would divide by zero below, and a value above Maximum would make the Value
        ' setter throw. Example: n진행값 37 of Maximum 200 shows 18.5 with the suffix.
        If PBar1.Maximum <= 0 Or n진행값 > PBar1.Maximum Then Exit Sub
        PBar1.Value = n진행값
        lbPer.Text = util.ROUND((PBar1.Value / PBar1.Maximum) * 100, 1) & KeyLock.key.decrypt(914)

    End Sub
#End Region

#Region "pko"
    ''' <summary>
    ''' The single switch between running and idle: inputs are disabled and the grid hidden while
    ''' running. In both directions the counter is reset and the bar redrawn.
    ''' </summary>
    Private Sub pko(ByVal running As Boolean)
        Timer1.Enabled = running : gb기본사항.Enabled = Not running : bt전표생성.Enabled = Not running : gb핸디터미널.Enabled = Not running
        If running = True Then
            n시작초 = util.ToSECOND(Now) : is완료 = False : bt종료.Text = KeyLock.key.decrypt(916) : Fp외부.Visible = False
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = KeyLock.key.decrypt(918)
            Fp외부.Visible = True
        End If
        n진행값 = 0 : pkn()
    End Sub
#End Region

#Region "pkp [PDA연동]"
    ''' <summary>
    ''' Reuses an already open form when F폼존재 finds one, otherwise creates a PDA form. It becomes an
    ''' MDI child of the main form only when the setting read by util.cfg숫자 is 0.
    ''' </summary>
    Private Sub pkp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MainUt.F유틸다운로드(KeyLock.key.decrypt(919), 57344, False, "", False)

        Dim 폼 As Form = menuGO.F폼존재(KeyLock.key.decrypt(920), "")
        If 폼 Is Nothing Then
            폼 = New PDA()
        End If
        If util.cfg숫자(KeyLock.key.decrypt(921), KeyLock.key.decrypt(999), "") = 0 Then

            폼.MdiParent = config.n메인폼

        End If
        폼.MinimizeBox = False
        폼.Show()
        폼.WindowState = FormWindowState.Normal
    End Sub
#End Region

#Region "pkq [도움말]"
    Private Sub pkq(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim new_frm = New QNAhelp()
        ' Opens the help window at the URL returned by UtilWebService.url_Help for 350.
        new_frm.url = UtilWebService.url_Help(350)
        new_frm.Show()
    End Sub
#End Region

#Region "pkr [변환 구분]"
    ''' <summary>
    ''' Fires for both the button being unchecked and the one being checked. Each pass reads the
    ''' current Checked states, so repeated calls end in the same layout. Controls are first all
    ''' enabled, then narrowed: the convertible view allows slip creation, and the error view blocks
    ''' every action but the customer and product context-menu items.
    ''' </summary>
    Private Sub pkr(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdtab변환오류.CheckedChanged, rdtab변환가능.CheckedChanged, rdtab전체.CheckedChanged

        gb핸디터미널.Enabled = True
        bt전표생성.Enabled = True
        cb시작행.Enabled = True
        bt전체.Enabled = True
        bt엑셀불러오기.Enabled = True

        ctm거래처검색.Enabled = False
        ctm거래처추가.Enabled = False
        ctm품목검색.Enabled = False
        ctm품목추가.Enabled = False

        If rdtab변환가능.Checked Then
            gb핸디터미널.Enabled = False
            bt전표생성.Enabled = True
            cb시작행.Enabled = True
            bt전체.Enabled = True
            bt엑셀불러오기.Enabled = False
        ElseIf rdtab변환오류.Checked Then
            gb핸디터미널.Enabled = False
            bt전표생성.Enabled = False
            cb시작행.Enabled = False
            bt전체.Enabled = False
            bt엑셀불러오기.Enabled = False

            ctm거래처검색.Enabled = True
            ctm거래처추가.Enabled = True
            ctm품목검색.Enabled = True
            ctm품목추가.Enabled = True
        End If

        Dim J As Integer
        With Fp외부.Sheets(0)
            For J = 0 To .RowCount - 1
                If rdtab전체.Checked = True Then
                    .Rows(J).Visible = True
                ElseIf rdtab변환가능.Checked Then
                    ' A row is convertible when the first column is blank and at least one of the
                    ' two numeric columns is above zero. Values 0 and 3 show the row; 0 and 0 hide
                    ' it.
                    If .Cells(J, fp외부유틸.pos(KeyLock.key.decrypt(923), True, True)).Text = "" AndAlso _
                        (.Cells(J, fp외부유틸.pos(KeyLock.key.decrypt(924), True, True)).Value > 0 Or .Cells(J, fp외부유틸.pos(KeyLock.key.decrypt(925), True, True)).Value > 0) Then
                        .Rows(J).Visible = True
                    Else
                        .Rows(J).Visible = False
                    End If
                ElseIf rdtab변환오류.Checked Then
                    ' The error view shows exactly the rows whose column text is non-empty.
                    If .Cells(J, fp외부유틸.pos(KeyLock.key.decrypt(926), True, True)).Text = "" Then
                        .Rows(J).Visible = False
                    Else
                        .Rows(J).Visible = True
                    End If
                End If
            Next
        End With

    End Sub
#End Region

#Region "pks [실행]"
    Private Sub pks(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        ' A run is refused with a message when fp외부유틸.pos returns an index above -1 for that column.
        ' Otherwise the form switches to running and EDI수주입고처리 starts on a new thread.
        If fp외부유틸.pos(KeyLock.key.decrypt(927), False, False) > -1 Then MsgBox(KeyLock.key.decrypt(928)) : Exit Sub

        pko(True)
        pjm = False
        th수주입고 = New System.Threading.Thread(AddressOf EDI수주입고처리)
        th수주입고.Start()
    End Sub
#End Region

#Region "pkt [거래처검색]"
    Private Sub pkt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처검색.Click
        ' Does nothing on an empty grid. Otherwise the 거래처 text of the active row is passed to
        ' MAINUT3.G_EDIT.
        If Fp외부.Sheets(0).RowCount = 0 Then Exit Sub

        Dim Max As Integer = Fp외부.Sheets(0).ActiveRowIndex

        Dim xCust As String = Fp외부.Sheets(0).Cells(Max, fp외부유틸.pos("거래처", True, True)).Text
        Dim Ret() As String = MAINUT3.G_EDIT(0, xCust, False, True, False, True)
    End Sub
#End Region
End Class
