Option Strict Off
Option Explicit On

Imports FarPoint.Win
Partial Public Class XVAT
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Copies one row of the list grid fpS into fixed cells of an amendment sheet. bt수정계산서_Click
	''' calls it for each of the two amendment sheets after their preparation calls, so these values
	''' are written over whatever those calls left in the same cells. Every source column is found
	''' through f.pos by name, not by a fixed index.
	''' </summary>
	Private Sub F수정시트채우기(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer)

        ' Only the first five characters of this field are kept, through util.drLEFT.
        sheet.Cells(0, 26).Text = util.drLEFT(fpS.Cells(row, f.pos(StringPool.Decode(3911638), True, True)).Text, 5)
        sheet.Cells(0, 29).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911648), True, True)).Text

        sheet.Cells(1, 26).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911654), True, True)).Text

        sheet.Cells(2, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911666), True, True)).Text
        sheet.Cells(3, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911680), True, True)).Text
        sheet.Cells(3, 27).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911694), True, True)).Text
        sheet.Cells(4, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911704), True, True)).Text

        sheet.Cells(5, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911712), True, True)).Text
        sheet.Cells(5, 27).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911720), True, True)).Text

        ' WORK picks which set of fpS columns feeds the same target cells: (2,11), (2,27), (6,4),
        ' (6,11), (6,20), (6,27), (7,4), (7,20), (8,4) and (8,20). The amendment button returns at
        ' once unless WORK is 1, so that caller always takes the first branch.
        If WORK = 1 Then
            sheet.Cells(2, 11).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911728), True, True)).Text
            sheet.Cells(6, 4).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911748), True, True)).Text
            sheet.Cells(6, 11).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911762), True, True)).Text

            sheet.Cells(7, 4).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911776), True, True)).Text

            sheet.Cells(8, 4).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911792), True, True)).Text
            sheet.Cells(2, 27).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911808), True, True)).Text

            sheet.Cells(6, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911828), True, True)).Text
            sheet.Cells(6, 27).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911842), True, True)).Text

            sheet.Cells(7, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911856), True, True)).Text
            sheet.Cells(8, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911876), True, True)).Text
        Else
            sheet.Cells(2, 27).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911896), True, True)).Text
            sheet.Cells(6, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911916), True, True)).Text
            sheet.Cells(6, 27).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911930), True, True)).Text
            sheet.Cells(7, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911944), True, True)).Text
            sheet.Cells(8, 20).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911960), True, True)).Text
            sheet.Cells(2, 11).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911976), True, True)).Text
            sheet.Cells(6, 4).Text = fpS.Cells(row, f.pos(StringPool.Decode(3911996), True, True)).Text
            sheet.Cells(6, 11).Text = fpS.Cells(row, f.pos(StringPool.Decode(3912010), True, True)).Text
            sheet.Cells(7, 4).Text = fpS.Cells(row, f.pos(StringPool.Decode(3912024), True, True)).Text
            sheet.Cells(8, 4).Text = fpS.Cells(row, f.pos(StringPool.Decode(3912044), True, True)).Text
        End If

        sheet.Cells(10, 25).Text = fpS.Cells(row, f.pos(StringPool.Decode(3912064), True, True)).Text

        ' F수정컨트롤설정 reads cell (10,25) of this form's own FpS매출, not the sheet passed in, so this call
        ' refreshes the enabled state of this form's amendment controls.
        F수정컨트롤설정()

        ' The first 12 characters of this field are passed to avmj together with the target sheet.
        avmj(sheet, util.drLEFT(fpS.Cells(row, f.pos(StringPool.Decode(3912086), True, True)).Text, 12), False)
        sheet.Cells(11, 4).Text = fpS.Cells(row, f.pos(StringPool.Decode(3912100), True, True)).Text

        Dim DATEstr, DBstr As String
        ' Four detail lines are read from columns whose names end in the line number and are
        ' written to sheet rows 12 + i. For example, i = 3 reads the third set of columns and
        ' fills row 15.
        Dim i As Integer : For i = 1 To 4
            DATEstr = fpS.Cells(row, f.pos(StringPool.Decode(3912108) & util.PSTR(i), True, True)).Text
            DBstr = fpS.Cells(row, f.pos(StringPool.Decode(3912116) & util.PSTR(i), True, True)).Text
            ' When the date text is empty, the month and day cells are not written, so they keep
            ' whatever the sheet already held.
            If DATEstr <> "" Then
                Dim Dttmp As Date : Dttmp = util.CTOD(DATEstr)
                sheet.Cells(12 + i, 0).Text = util.STRZERO(Dttmp.Month, 2) ' 월
                sheet.Cells(12 + i, 1).Text = util.STRZERO(Dttmp.Day, 2) ' 일
            End If
            sheet.Cells(12 + i, 2).Text = DBstr
            sheet.Cells(12 + i, 8).Text = fpS.Cells(row, f.pos(StringPool.Decode(3912124) & util.PSTR(i), True, True)).Text
            d수량 = util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912132) & util.PSTR(i), True, True)).Value, True)
            d단가 = util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912140) & util.PSTR(i), True, True)).Value, True)
            avhw = util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912148) & util.PSTR(i), True, True)).Value, True)
            d세액 = util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912156) & util.PSTR(i), True, True)).Value, True)
            sheet.Cells(12 + i, 11).Text = util.TRG(d수량, config.xxPICEA, StringPool.Decode(3912166))
            sheet.Cells(12 + i, 14).Text = util.TRG(d단가, config.xxPICPR, StringPool.Decode(3912172))
            ' Whether this line's DBstr text is empty decides which format argument util.TRG gets
            ' for the two amount cells in columns 19 and 25.
            If DBstr.Length > 0 Then
                sheet.Cells(12 + i, 19).Text = util.TRG(avhw, config.xxPICGUM, StringPool.Decode(3912178))
                sheet.Cells(12 + i, 25).Text = util.TRG(d세액, config.xxPICGUM, StringPool.Decode(3912184))
            Else
                sheet.Cells(12 + i, 19).Text = util.TRG(avhw, config.xxPICGUM, StringPool.Decode(3912190))
                sheet.Cells(12 + i, 25).Text = util.TRG(d세액, config.xxPICGUM, StringPool.Decode(3912196))
            End If

            sheet.Cells(12 + i, 30).Text = fpS.Cells(row, f.pos(StringPool.Decode(3912202) & util.PSTR(i), True, True)).Text

        Next i

        ' The four totals in row 18 are read as values and formatted with config.xxPICGUM.
        sheet.Cells(18, 5).Text = util.TRG(util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912210), True, True)).Value, True), config.xxPICGUM, StringPool.Decode(3912218))
        sheet.Cells(18, 10).Text = util.TRG(util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912224), True, True)).Value, True), config.xxPICGUM, StringPool.Decode(3912232))
        sheet.Cells(18, 15).Text = util.TRG(util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912238), True, True)).Value, True), config.xxPICGUM, StringPool.Decode(3912246))
        sheet.Cells(18, 20).Text = util.TRG(util.drVAL(fpS.Cells(row, f.pos(StringPool.Decode(3912252), True, True)).Value, True), config.xxPICGUM, StringPool.Decode(3912264))

        ' F시트합계 runs last, after every cell of the sheet has been filled.
        F시트합계(sheet)
    End Sub

    ''' <summary>
    ''' Opens the amendment form for exactly one ticked row. The method reloads data through avkq,
    ''' finds the row's key in avjt.DefaultView and takes the date and status from there. It stops
    ''' unless the status passes both checks. It then asks VATedited for the basics, prepares both
    ''' XVATedit sheets, fills them and shows the form.
    ''' </summary>
    Private Sub bt수정계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정계산서.Click
        ' Nothing happens when the list is empty or WORK is not 1.
        If fpS.RowCount = 0 Or Not WORK = 1 Then Exit Sub
        Dim i As Integer
        Dim i선택행 As Integer : i선택행 = -1
        Dim i선택건수 As Integer : i선택건수 = 0
        ' i선택행 keeps the first ticked row, and the count lets the next check reject zero or
        ' several ticks. For example, if rows 2 and 5 are ticked, the count is 2, a message is
        ' shown and the method exits.
        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, 0).Value = True Then
                If i선택행 = -1 Then i선택행 = i
                i선택건수 = i선택건수 + 1
            End If
        Next i
        If i선택건수 <> 1 Then
            MsgBox(StringPool.Decode(3912270), MsgBoxStyle.Information, StringPool.Decode(3912318))
            Exit Sub
        End If


        i = i선택행
        ' i구분 is the key looked up in avjt.DefaultView below. iCUST and the first 12 characters of
        ' c사업자번호 are passed to the amendment form.
        Dim i구분 As Integer : i구분 = util.drVAL(fpS.Cells(i, f.pos(StringPool.Decode(3912344), True, True)).Text, True)
        Dim iCUST As Integer : iCUST = util.drVAL(fpS.Cells(i, f.pos(StringPool.Decode(3912362), True, True)).Text, True)
        Dim c사업자번호 As String : c사업자번호 = util.drLEFT(fpS.Cells(i, f.pos(StringPool.Decode(3912374), True, True)).Text, 12)
        Dim c작성일자 As String, c사용사업자 As String
        Dim c처리상태 As String
        c작성일자 = fpS.Cells(i, f.pos(StringPool.Decode(3912388), True, True)).Text
        c사용사업자 = fpS.Cells(i, f.pos(StringPool.Decode(3912400), True, True)).Text
        c처리상태 = VatUtil.P전자계산서상태(c사용사업자, True)
        Me.Cursor = Cursors.WaitCursor
        Dim DataConnect As New OleDb.OleDbConnection(config.ConnStr)
        avkq(DataConnect, True, True)
        ' DataView.Find searches the view's sort key and returns -1 when no row matches.
        avju = avjt.DefaultView.Find(i구분)
        Me.Cursor = Cursors.Arrow
        If avju = -1 Then
            Me.Cursor = Cursors.Arrow
            ' The message shows the 1-based row number, so row index 4 appears as 5.
            MsgBox(StringPool.Decode(3912412) & CStr(i + 1), MsgBoxStyle.Critical, StringPool.Decode(3912458))
            Exit Sub
        End If
        ' The date and status from the reloaded view replace the values read from the grid and
        ' from VatUtil.P전자계산서상태, so the checks below use the database row.
        With avjt.DefaultView(avju)
            c작성일자 = util.NullToStr(.Item(StringPool.Decode(3912488)))
            c처리상태 = util.NullToStr(.Item(StringPool.Decode(3912502)))
        End With


        ' Only one status value passes. Any other status shows util.SIGN and exits.
        If c처리상태.Trim <> StringPool.Decode(3912524) Then
            util.SIGN(StringPool.Decode(3912534), 2, StringPool.Decode(3912580), True, False, True)
            Exit Sub
        End If

        ' A blank status and each listed value are refused here as well.
        Select Case c처리상태.Trim
            Case "", StringPool.Decode(3912592), StringPool.Decode(3912602), StringPool.Decode(3912612), StringPool.Decode(3912622) _
            , StringPool.Decode(3912632), StringPool.Decode(3912642), StringPool.Decode(3912652), StringPool.Decode(3912662), StringPool.Decode(3912672)
            util.SIGN(StringPool.Decode(3912682), 2, StringPool.Decode(3912718), True, False, True)
            Exit Sub
        End Select
        ' Both forms receive the same business number. If the VATedited dialog is not confirmed,
        ' BB is never shown.
        Dim BB As New XVATedit
        Dim AA As New VATedited
        Try
        BB.c사용사업자 = c사업자번호
        AA.c사용사업자 = c사업자번호
        AA.c작성일자 = c작성일자

        If AA.ShowDialog = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            BB.oXVAT = Me
            BB.mCust = iCUST
            BB.mCustName = Me.tb거래처.Text
            BB.oVATedited = AA
            BB.al입력위치 = 시트셀목록

            ' Both sheets receive the same sequence of preparation calls, which differ only in
            ' avkh's last argument: False for the first sheet, True for the second.
            avkh(BB.Fp수정1, BB.Fp수정1S, False)
            avkh(BB.Fp수정2, BB.Fp수정2S, True)
            F시트지우기(BB.Fp수정1S)
            F시트지우기(BB.Fp수정2S)
            F시트꾸미기(BB.Fp수정1S)
            F시트꾸미기(BB.Fp수정2S)
            F입력란채우기(i)

            ' Locked only stops the user from editing cell (10,25). F수정시트채우기 can still write it below.
            BB.Fp수정1S.Cells(10, 25).Locked = True
            BB.Fp수정2S.Cells(10, 25).Locked = True


            BB.원본전표기간 = fpS.Cells(i, f.pos(StringPool.Decode(3912730), True, True)).Text
            BB.원본전표번호 = fpS.Cells(i, f.pos(StringPool.Decode(3912742), True, True)).Text
            BB.tb당초승인번호1.Text = fpS.Cells(i, f.pos(StringPool.Decode(3912754), True, True)).Text
            ' The same original approval number goes into both approval-number boxes.
            BB.tb당초승인번호2.Text = BB.tb당초승인번호1.Text

            BB.dt작성.Value = AA.dt작성.Value
            BB.dt수정사유.Value = AA.dt수정사유.Value
            ' The radio buttons map to p과세면세 as follows: 과세 gives 1, 면세 gives 2, 영세 gives 4, and
            ' anything else, including 비과세, gives 3.
            If rd과세.Checked = True Then
                BB.p과세면세 = 1
            Else
                If rd면세.Checked = True Then
                    BB.p과세면세 = 2
                Else
                    If rd영세.Checked = True Then
                        BB.p과세면세 = 4
                    Else
                        BB.p과세면세 = 3
                    End If
                End If
            End If
            BB.rd과세.Checked = rd과세.Checked
            BB.rd면세.Checked = rd면세.Checked
            BB.rd영세.Checked = rd영세.Checked
            BB.rd비과세.Checked = rd비과세.Checked
            BB.ck비과세나누기.Enabled = BB.rd비과세.Checked

            BB.rd영수.Checked = rd영수.Checked
            BB.rd청구.Checked = rd청구.Checked
            BB.rd공란.Checked = rd공란.Checked
            BB.ck작성일자생략.Checked = ck작성일자인쇄생략.Checked

            BB.dt거래1.Value = dt거래1.Value
            BB.dt거래2.Value = dt거래2.Value
            BB.dt거래3.Value = dt거래3.Value
            BB.dt거래4.Value = dt거래4.Value

            ' The CheckedChanged handlers are called directly on each sheet after the radio states
            ' are copied, and before F수정시트채우기, so F수정시트채우기's values are written last.
            BB.rd과세CheckedChanged(BB.Fp수정1S, StringPool.Decode(3912772))
            BB.rd과세CheckedChanged(BB.Fp수정2S, StringPool.Decode(3912778))
            BB.rd공란CheckedChanged(BB.Fp수정1S)
            BB.rd공란CheckedChanged(BB.Fp수정2S)
            F수정시트채우기(BB.Fp수정1S, i)
            F수정시트채우기(BB.Fp수정2S, i)

            Me.Cursor = Cursors.Arrow
            ' After filling, cell (2,4) of the second sheet must equal c사업자번호. Otherwise a message
            ' is shown and the amendment form is never opened.
            If BB.Fp수정2S.Cells(2, 4).Text <> c사업자번호 Then
                MsgBox(StringPool.Decode(3912784), MsgBoxStyle.Critical, StringPool.Decode(3912842))
                Exit Sub
            End If

            ' Shown modally, so this handler waits until the amendment form closes.
            BB.ShowDialog()


        End If
        Finally
            BB.Dispose()
            AA.Dispose()
        End Try
    End Sub

    Private Sub Fp매출_ComboDropDown(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp매출.ComboDropDown

    End Sub

    ''' <summary>
    ''' Any exception from F수정컨트롤설정 is swallowed, so closing a combo or changing its choice never
    ''' raises an error.
    ''' </summary>
    Private Sub Fp매출_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp매출.ComboCloseUp, Fp매출.ComboSelChange
        Try
            F수정컨트롤설정()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enables the five amendment controls when the first character of FpS매출 cell (10,25) reads as
    ''' a nonzero number. For example, text starting with "1" enables them, and text that drVAL
    ''' reads as 0 disables them.
    ''' </summary>
    Private Sub F수정컨트롤설정()
        Dim B수정분 As Boolean
        Dim i종류 As Integer
        i종류 = util.drVAL(util.drLEFT(FpS매출.Cells(10, 25).Text, 1), True)
        B수정분 = util.BooIF(i종류 = 0, False, True)
        tb당초승인번호.Enabled = B수정분
        bt당초승인번호.Enabled = B수정분
        bt수정사유등록.Enabled = B수정분
        bt수정사유일.Enabled = B수정분
        dt수정사유.Enabled = B수정분
    End Sub

    Private Sub bt전자세금dummy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자세금dummy.Click
        avml()
    End Sub

    Private Sub tb검색_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged, tb검색2.TextChanged
        ' Both search boxes only set the is검색실패 flag; no search runs here.
        is검색실패 = True
    End Sub

    ''' <summary>
    ''' Relinks the active row's record to a customer picked through MAINUT3.G_EDIT, writes a work
    ''' log entry and reloads the list.
    ''' </summary>
    Private Sub ctm거래처정보수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래처정보수정.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim i구번, i거래처 As Integer
        Dim i선택행번호 As Integer

        Dim La() As String
        Dim Ls관리번호 As String
        ' Uses the active row, not the tick column that the amendment button uses.
        i선택행번호 = fpS.ActiveRowIndex
        i구번 = util.drVAL(fpS.Cells(i선택행번호, f.pos(StringPool.Decode(3912872), True, True)).Text, True)
        i거래처 = util.drVAL(fpS.Cells(i선택행번호, f.pos(StringPool.Decode(3912890), True, True)).Text, True)
        Ls관리번호 = fpS.Cells(i선택행번호, f.pos(StringPool.Decode(3912902), True, True)).Text

        avik = True
        ' avik is set to True before being passed in. A La(0) greater than 0 counts as a
        ' selection, and La(1) is also written to the log.
        La = MAINUT3.G_EDIT(0, "", False, avik, False, False)
        If La(0) > 0 Then
            Dim CB As OleDb.OleDbCommand
            Dim CN As New OleDb.OleDbConnection(config.ConnStr)
            CN.Open()
            Try
            CB = CN.CreateCommand
            ' The update text is built by joining La(0) and i구번 into the command.
            CB.CommandText = StringPool.Decode(3912912) & La(0) & StringPool.Decode(3912956) & CStr(i구번)
            CB.ExecuteNonQuery()
            ' The log is written on the same open connection before it is closed. It records the
            ' old customer, Ls관리번호, the new La(0) and La(1).
            MainUt.F작업로그기록(CN, CStr(i거래처) & StringPool.Decode(3912990) & Ls관리번호 & StringPool.Decode(3912996) & La(0) & StringPool.Decode(3913004) & La(1), StringPool.Decode(3913010) & CStr(i구번), False, "", 0, StringPool.Decode(3913064))
            Finally
                CN.Close()
            End Try
            ' F읽기 reloads the list so the grid shows the new customer.
            F읽기("")
        End If
    End Sub

    Private Sub Fp매출_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp매출.TextChanged
    End Sub

    ''' <summary>
    ''' Entering a cell starts editing at once, as every key release in Fp매출_KeyUp does.
    ''' </summary>
    Private Sub Fp매출_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp매출.EnterCell
        Fp매출.EditMode = True
    End Sub

    Private Sub Fp매출_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp매출.LeaveCell
        ' When cell (2,27) is left, a positive value is rewritten through util.STRZERO with width
        ' 4, and anything else is cleared.
        If e.Row = 2 And e.Column = 27 Then
            Dim Ld As Decimal : Ld = util.drVAL(FpS매출.Cells(2, 27).Text, True)
            If Ld > 0 Then
                FpS매출.Cells(2, 27).Text = util.STRZERO(Ld, 4)
            Else
                FpS매출.Cells(2, 27).Text = ""
            End If
        End If

        Dim row, col As Integer

        row = FpS매출.ActiveRowIndex
        col = FpS매출.ActiveColumnIndex

        ' An ActiveRowIndex below 0 means there is no active cell, so avon is skipped.
        If row < 0 Then Exit Sub

        ' Passes the column being left, taken from e, rather than the active column read above.
        avon(row, e.Column)
    End Sub

    ''' <summary>
    ''' When focus leaves the grid, avon runs for the active cell, so the last cell gets the same
    ''' handling as a cell change.
    ''' </summary>
    Private Sub Fp매출_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp매출.Leave
        Dim row, col As Integer

        row = FpS매출.ActiveRowIndex
        col = FpS매출.ActiveColumnIndex

        If row < 0 Then Exit Sub

        avon(row, col)
    End Sub
End Class
