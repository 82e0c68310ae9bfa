Imports VelnoLia.config
Imports VelnoLia.util
Partial Public Class XVATedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' is수정1입력완료 gates the second tab: TabControl1_SelectedIndexChanged forces tab 0 while it is False,
    ''' and only bt입력완료_수정1_Click sets it True.
    ''' </summary>
    Dim is수정1입력완료 As Boolean
    ''' <summary>
    ''' is탭변경중 is a re-entry guard. Setting SelectedIndex inside the tab handler raises the same event
    ''' again, and the flag makes that inner call return at once.
    ''' </summary>
    Dim is탭변경중 As Boolean

    Private Sub Fp수정2_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp수정2.EditModeOn
        ' The editor is recognised by its type, so date and other cells keep their default look
        ' and only general editors get the colour and cursor setting.
        If TypeOf Fp수정2.EditingControl Is FarPoint.Win.Spread.CellType.GeneralEditor Then
            With CType(Fp수정2.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                .BackColor = Color.GreenYellow : .EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
            End With
        End If
    End Sub
    Private Sub Fp수정1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp수정1.KeyUp
        Dim AR As Integer = Fp수정1S.ActiveRowIndex, AC As Integer = Fp수정1S.ActiveColumnIndex
        ' Enter or Tab hands the cell just left to FarPointPOS, which recomputes amounts and picks
        ' the next cell. EditMode is set back to 1 after any key so typing continues without a
        ' click.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then FarPointPOS(Fp수정1, Fp수정1S, AR, AC)
        Fp수정1.EditMode = 1
    End Sub
    Private Sub Fp수정2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp수정2.KeyUp
        Dim AR As Integer = Fp수정2S.ActiveRowIndex, AC As Integer = Fp수정2S.ActiveColumnIndex
        ' Same handling as Fp수정1_KeyUp, for the second grid.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then FarPointPOS(Fp수정2, Fp수정2S, AR, AC)
        Fp수정2.EditMode = 1
    End Sub
    ''' <summary>
    ''' Rows 13 to 16 are item rows: the cell just left is reformatted, the amounts that depend on
    ''' it are recomputed, and focus moves one column right. Every other row follows a fixed list of
    ''' (row, column) hops.
    ''' </summary>
    Private Sub FarPointPOS(ByVal oFp As FarPoint.Win.Spread.FpSpread, ByVal oFps As FarPoint.Win.Spread.SheetView, ByVal AR As Integer, ByVal AC As Integer)
        If AR >= 13 And AR <= 16 Then
            ' All four values are read before the Select, so each case sees the row's current
            ' text, including the cell just edited.
            d수량 = drVAL(oFps.Cells(AR, i수량열).Text)
            d단가 = drVAL(oFps.Cells(AR, i단가열).Text)
            d공급가 = drVAL(oFps.Cells(AR, i공급가열).Text)
            d세액 = drVAL(oFps.Cells(AR, i세액열).Text)

            Select Case AC
                Case i품목열 : oFps.SetActiveCell(AR, i규격열)
                Case i규격열 : oFps.SetActiveCell(AR, i수량열)
                ' Leaving i수량열 with d수량 3 and d단가 1500 rewrites the i공급가열 cell as 4500.
                Case i수량열
                    oFps.Cells(AR, i수량열).Text = TRA(d수량, xxPICEA)
                    oFps.Cells(AR, i공급가열).Text = TRA(d수량 * d단가, xxPICGUM)

                    oFps.SetActiveCell(AR, i단가열)
                Case i단가열
                    oFps.Cells(AR, i단가열).Text = TRA(d단가, xxPICPR)
                    oFps.Cells(AR, i공급가열).Text = TRA(d수량 * d단가, xxPICGUM)
                    oFps.SetActiveCell(AR, i공급가열)
                Case i공급가열
                    oFps.Cells(AR, i공급가열).Text = TRA(d공급가, xxPICGUM)
                    Dim v2, v3 As Decimal

                    ' Splitting example: d공급가 11000 gives v2 = ROUND(11000 / 1.1, 0) = 10000 and
                    ' v3 = 1000, so i공급가열 shows 10000 and i세액열 shows 1000.
                    If rd비과세.Checked And ck비과세나누기.Checked Then
                        v2 = ROUND(d공급가 / 1.1, 0)
                        v3 = d공급가 - v2
                        oFps.Cells(AR, i공급가열).Text = TRA(v2, xxPICGUM)
                        oFps.Cells(AR, i세액열).Text = TRA(v3, xxPICGUM)
                    ElseIf d세액 = 0 And (rd면세.Checked = False And rd영세.Checked = False) And svFBUGA > 0 Then
                        oFps.Cells(AR, i세액열).Text = TRA(d공급가 * svFBUGA, xxPICGUM)
                    End If
                    oFps.SetActiveCell(AR, i세액열)
                Case i세액열
                    ' A value outside -1 to 1 counts as an amount and is only reformatted. A value
                    ' inside that range counts as a rate of d공급가: 0.1 on 20000 gives 2000, and
                    ' exactly 1 copies d공급가.
                    If d세액 > 1 Or d세액 < -1 Then
                        oFps.Cells(AR, i세액열).Text = TRA(d세액, xxPICGUM)
                    Else
                        oFps.Cells(AR, i세액열).Text = TRA(d공급가 * d세액, xxPICGUM)
                    End If
                    oFps.SetActiveCell(AR, i비고열)
                Case i비고열
                    ' From the last column, rows 13 to 15 go to the next row's first column,
                    ' while row 16 jumps to cell (20, 5).
                    If AR >= 13 And AR <= 15 Then
                        oFps.SetActiveCell(AR + 1, i품목열)
                    Else
                        oFps.SetActiveCell(20, 5)
                    End If
            End Select
            ' aVAT합계 runs after every move within the item rows.
            aVAT합계(oFps)
            oFp.EditMode = 1
        Else
            ' Non-empty text in cell (2, 20) goes to AUTOIDCHECK and the active cell is left where
            ' it is; empty text moves on to (3, 20).
            If AR = 2 And AC = 20 Then
                Dim fsd As String = oFps.Cells(2, 20).Text
                If fsd <> "" Then
                    AUTOIDCHECK(fsd)
                Else
                    oFps.SetActiveCell(3, 20)
                    oFp.EditMode = 1
                End If
            Else
                ' Cells not in this list keep their position, but EditMode is still set to 1.
                If AR = 0 And AC = 26 Then
                    oFps.SetActiveCell(0, 29)
                ElseIf AR = 0 And AC = 29 Then
                    oFps.SetActiveCell(1, 26)
                ElseIf AR = 1 And AC = 26 Then
                    oFps.SetActiveCell(2, 20)
                ElseIf AR = 3 And AC = 20 Then
                    oFps.SetActiveCell(3, 27)
                ElseIf AR = 3 And AC = 27 Then
                    oFps.SetActiveCell(4, 20)
                ElseIf AR = 4 And AC = 20 Then
                    oFps.SetActiveCell(5, 20)
                ElseIf AR = 5 And AC = 20 Then
                    oFps.SetActiveCell(5, 27)
                ElseIf AR = 5 And AC = 27 Then
                    oFps.SetActiveCell(6, 20)
                ElseIf AR = 6 And AC = 20 Then
                    oFps.SetActiveCell(6, 27)
                ElseIf AR = 6 And AC = 27 Then
                    oFps.SetActiveCell(7, 20)
                ElseIf AR = 7 And AC = 20 Then
                    oFps.SetActiveCell(8, 20)
                ElseIf AR = 8 And AC = 20 Then
                    oFps.SetActiveCell(11, 4)
                ElseIf AR = 11 And AC = 4 Then
                    ' The header chain ends by entering the first item row at column i품목열.
                    oFps.SetActiveCell(13, i품목열)
                ElseIf AR = 18 And AC = 5 Then
                    oFps.SetActiveCell(18, 10)
                ElseIf AR = 18 And AC = 10 Then
                    oFps.SetActiveCell(18, 15)
                ElseIf AR = 18 And AC = 15 Then
                    oFps.SetActiveCell(18, 20)
                End If
                oFp.EditMode = 1
            End If
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If is탭변경중 Then Exit Sub
        is탭변경중 = True

        ' The zero comparisons rely on VB converting False to 0. The check runs after the switch,
        ' so a refused selection snaps back to the first tab.
        If TabPage2.Enabled = 0 Or is수정1입력완료 = 0 Then TabControl1.SelectedIndex = 0
        If TabControl1.SelectedIndex = 1 Then tb거래처.Focus()
        is탭변경중 = False
    End Sub
    Private Sub TabControl1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.TabIndexChanged

    End Sub
    Private Sub XVATedit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            ' Escape closes the form; F5 has no action.
            Case Keys.Escape : e.Handled = True : Me.Close()
            Case Keys.F5
        End Select
    End Sub
    ''' <summary>
    ''' Checks item line i (1 to 4, sheet row 12 + i) against the invoice date in cell (10, 0). It
    ''' returns {formatted date, status}, where the status is NO_DAY, ERR_월일, ERR_월, ERR_일 or OK,
    ''' and shows a message box for each error.
    ''' </summary>
    Function F날짜변환(ByVal oFps As FarPoint.Win.Spread.SheetView, ByVal i As Integer) As String()
        Dim 자제목 As String
        Dim 거래일자 As String = oFps.Cells(10, 0).Text
        Dim d거래일자 As Date = CTOD(거래일자)
        Dim db거래일자 As Date

        자제목 = oFps.Cells(13 + i - 1, 0).Text & "월" & oFps.Cells(13 + i - 1, 1).Text & "일"
        ' A line with both month and day blank is reported as NO_DAY without a message.
        If (oFps.Cells(13 + i - 1, 0).Text.Trim() & oFps.Cells(13 + i - 1, 1).Text.Trim()) = "" Then
            Return New String() {"", "NO_DAY"}
        End If
        Try
            ' The year always comes from the invoice date. A month or day that is impossible (such
            ' as 2 and 30) or not a number makes the constructor throw, which is caught below.
            db거래일자 = New Date(d거래일자.Year, oFps.Cells(13 + i - 1, 0).Text, oFps.Cells(13 + i - 1, 1).Text)
        Catch ex As Exception
            MsgBox(i & "번째 거래내용에 년월 입력을 잘못하셨습니다.", MsgBoxStyle.Critical, 자제목)
            Return New String() {"", "ERR_월일"}
        End Try
        ' With an invoice date in month 3, day 15: item 3/10 is OK, 3/20 gives ERR_일 because the
        ' day is later, and 4/1 gives ERR_월.
        If d거래일자.Month <> drVAL(oFps.Cells(13 + i - 1, 0).Text) Then
            MsgBox(i & "번째 거래내용에 월을 잘못 입력했습니다.", MsgBoxStyle.Critical, 자제목)
            Return New String() {"", "ERR_월"}
        ElseIf d거래일자.Day < drVAL(oFps.Cells(13 + i - 1, 1).Text) Then
            MsgBox(i & "번째 거래내용에 일을 잘못 입력했습니다.", MsgBoxStyle.Critical, 자제목)
            Return New String() {"", "ERR_일"}
        Else
            Return New String() {DTOC4(db거래일자), "OK"}
        End If
    End Function
    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim qna As New QNAhelp
        qna.url = UtilWebService.url_Help(130)
        qna.Show()
    End Sub
    Private Sub cb부서담당호출_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb부서담당호출.SelectedIndexChanged
        ' Index 0 is skipped. The text is split on backticks, and ReDim Preserve pads or cuts the
        ' result to six fields, so short text leaves the missing ones empty. Field 2 is never
        ' used.
        If avsp = 0 Or cb부서담당호출.SelectedIndex = 0 Then Exit Sub
        Dim sa() As String
        sa = Split(cb부서담당호출.Text, "`")
        ReDim Preserve sa(5)
        Fp수정2S.Cells(2, 27).Text = sa(5)
        Fp수정2S.Cells(6, 20).Text = sa(0)
        Fp수정2S.Cells(6, 27).Text = sa(1)
        Fp수정2S.Cells(7, 20).Text = sa(3)
        Fp수정2S.Cells(8, 20).Text = sa(4)
    End Sub
    Private Sub bt수정사유등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정사유등록.Click
        ' Each click puts the picked date and " 수정사유" in front of the existing text, so repeated
        ' clicks stack prefixes.
        Fp수정2S.Cells(11, 4).Text = DTOC4(dt수정사유.Value) & " 수정사유" & Fp수정2S.Cells(11, 4).Text
    End Sub
    Private Function F승인번호변경(ByVal s승인번호 As String) As String
        If s승인번호.Trim.Length = 0 Then Return ""
        ' A 14-character value "12345678901234" becomes "1234년56월78일90:12:34"; a blank value
        ' returns "".
        Return SUBS(s승인번호, 1, 4) & "년" & SUBS(s승인번호, 5, 2) & "월" & SUBS(s승인번호, 7, 2) & "일" _
                & SUBS(s승인번호, 9, 2) & ":" & SUBS(s승인번호, 11, 2) & ":" & SUBS(s승인번호, 13, 2)
    End Function
    Private Sub bt취소_수정1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소_수정1.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub bt입력완료_수정1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입력완료_수정1.Click
        ' is수정1입력완료 must be set before the tab switch, or the tab handler would force tab 0 back.
        is수정1입력완료 = True
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub bt저장후전자발행_수정1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장후전자발행_수정1.Click
        Dim 영세율단계 As Decimal = drVAL(Fp수정1S.Cells(18, 0).Value)  '영세율단계
        Dim 환급비율단계 As Decimal = drVAL(Fp수정1S.Cells(18, 5).Value)
        Dim 부수단계 As Decimal = drVAL(Fp수정1S.Cells(18, 10).Value)
        Dim 일수단계 As Decimal = drVAL(Fp수정1S.Cells(18, 15).Value)
        ' The sum rule applies only when one of the three is nonzero. 영세율단계 10 with 3, 3, 4
        ' passes, and 3, 3, 3 is refused.
        If 환급비율단계 <> 0 Or 부수단계 <> 0 Or 일수단계 <> 0 Then
            If (환급비율단계 + 부수단계 + 일수단계) <> 영세율단계 Then
                MsgBox("환급비율,부수,일수의 합이 영세율단계와 틀립니다.")
                Exit Sub
            End If
        End If
        Dim 구분 As String = drLEFT(Fp수정1S.Cells(10, 25).Text, 1)
        구분 = StrIF(구분 = "", "세", 구분)
        Dim 거래일자 As String = Fp수정1S.Cells(10, 0).Text
        If 구분 <> "수" AndAlso tb당초승인번호1.Text.Trim.Length > 0 AndAlso tb당초승인번호1.Text.Trim.Length <> 24 Then
            MsgBox("올바른 승인번호가 아닙니다", MsgBoxStyle.Information, tb당초승인번호1.Text) : Exit Sub
        End If
        If VatUtil.F전자계산서작성일자체크(거래일자, 구분, "") = False Then Exit Sub
        If F입력체크(Fp수정1S, "입력완료_수정1") = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' avud saves the sheet and returns its record number; zero or less closes the dialog with
        ' Cancel.
        Dim OBno As Integer = avud(Fp수정1S, "수정1")
        If OBno > 0 Then
            oXVAT.F읽기("b.XV_REC=" & OBno)
            ' Issuance runs only when the filter finds exactly one row; otherwise the list is
            ' reloaded unfiltered.
            If oXVAT.fpS.RowCount = 1 Then
                oXVAT.fpS.Cells(0, oXVAT.f.pos("선택")).Value = True
                oXVAT.bt전자계산서_Click(sender, e)
                ' A record missing from al전자발송성공레코드 is marked by F발송실패처리, and the list is reloaded
                ' so it shows that mark.
                If oXVAT.al전자발송성공레코드.IndexOf(OBno) = -1 Then F발송실패처리(OBno) : oXVAT.F읽기("")
            Else
                oXVAT.F읽기("")
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub
    ''' <summary>
    ''' A line counts as filled if its month/day text or any of its four amounts is nonzero. Its
    ''' date is checked always for "입력완료_수정2", and for other callers only while ck작성일자생략 is
    ''' unchecked.
    ''' </summary>
    Private Function F입력체크(ByVal oFps As FarPoint.Win.Spread.SheetView, ByVal svMsg As String) As Boolean
        Dim i As Integer
        For i = 1 To 4
            Dim 거래내용구분 As String = oFps.Cells(13 + i - 1, 0).Text & oFps.Cells(13 + i - 1, 1).Text
            d수량 = drVAL(oFps.Cells(13 + i - 1, i수량열).Text)
            d단가 = drVAL(oFps.Cells(13 + i - 1, i단가열).Text)
            d공급가 = drVAL(oFps.Cells(13 + i - 1, i공급가열).Text)
            d세액 = drVAL(oFps.Cells(13 + i - 1, i세액열).Text)

            If 거래내용구분.Trim <> "" Or d수량 <> 0 Or d단가 <> 0 Or d공급가 <> 0 Or d세액 <> 0 Then
                If svMsg = "입력완료_수정2" OrElse ck작성일자생략.Checked = 0 Then
                    Dim rvC As String() = F날짜변환(oFps, i)
                    If rvC(1).StartsWith("ERR_") Then
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function
    Private Sub bt저장후전자발행_수정2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장후전자발행_수정2.Click
        Dim 구분1 As String = drLEFT(Fp수정1S.Cells(10, 25).Text, 1)
        Dim 거래일자1 As String = Fp수정1S.Cells(10, 0).Text
        구분1 = StrIF(구분1 = "", "세", 구분1)

        If 구분1 <> "수" AndAlso tb당초승인번호1.Text.Trim.Length > 0 AndAlso tb당초승인번호1.Text.Trim.Length <> 24 Then
            MsgBox("올바른 승인번호가 아닙니다", MsgBoxStyle.Information, tb당초승인번호1.Text) : Exit Sub
        End If
        If VatUtil.F전자계산서작성일자체크(거래일자1, 구분1, "") = False Then Exit Sub
        If F입력체크(Fp수정1S, "입력완료_수정1") = False Then Exit Sub
        Dim 구분2 As String = drLEFT(Fp수정2S.Cells(10, 25).Text, 1)
        Dim 거래일자2 As String = Fp수정2S.Cells(10, 0).Text
        구분2 = StrIF(구분2 = "", "세", 구분2)

        If 구분2 <> "수" AndAlso tb당초승인번호2.Text.Trim.Length > 0 AndAlso tb당초승인번호2.Text.Trim.Length <> 24 Then
            MsgBox("올바른 승인번호가 아닙니다", MsgBoxStyle.Information, tb당초승인번호2.Text) : Exit Sub
        End If
        If VatUtil.F전자계산서작성일자체크(거래일자2, 구분2, "") = False Then Me.Cursor = Cursors.Arrow : Exit Sub
        If F입력체크(Fp수정2S, "입력완료_수정2") = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The original is saved first. If that returns 0 or less, the dialog stays open with
        ' nothing else done.
        Dim ob원천 As Integer = avud(Fp수정1S, "수정1")
        If ob원천 <= 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        Dim ob수정 As Integer = avud(Fp수정2S, "수정2")
        ' If saving the correction fails, the original already saved is marked as failed and the
        ' dialog closes with Cancel.
        If ob수정 > 0 Then
            Dim bReadFirst As Boolean
            ' Both records must come back as two rows before either is selected and issued
            ' together.
            oXVAT.F읽기("(a.XV_REC=" & ob원천 & " or a.XV_REC=" & ob수정 & ")")
            If oXVAT.fpS.RowCount = 2 Then
                oXVAT.fpS.Cells(0, oXVAT.f.pos("선택")).Value = True
                oXVAT.fpS.Cells(1, oXVAT.f.pos("선택")).Value = True
                oXVAT.bt전자계산서_Click(sender, e)
                If oXVAT.al전자발송성공레코드.IndexOf(ob원천) = -1 Then
                    F발송실패처리(ob원천)
                    bReadFirst = True
                End If
                If oXVAT.al전자발송성공레코드.IndexOf(ob수정) = -1 Then
                    F발송실패처리(ob수정)
                    bReadFirst = True
                End If
                ' Each record that failed to send is marked separately, and the list is reloaded
                ' once if either failed.
                If bReadFirst Then oXVAT.F읽기("")
            Else
                oXVAT.F읽기("")
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            F발송실패처리(ob원천)
            oXVAT.F읽기("")
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets SA_O_NO to '0' on every SAX row with this XV_REC, using its own OleDb connection opened
    ''' from ConnStr.
    ''' </summary>
    Private Sub F발송실패처리(ByVal rec As Integer)
        Dim cn As New OleDb.OleDbConnection(ConnStr)
        cn.Open()
        Dim cmdUpdate As OleDb.OleDbCommand = cn.CreateCommand
        cmdUpdate.CommandText = "UPDATE SAX SET SA_O_NO='0' WHERE XV_REC=" & rec
        cmdUpdate.ExecuteNonQuery()
        cn.Close()
    End Sub
    Private Sub Fp수정2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp수정2.ComboCloseUp
    End Sub
    Private Sub F정리()
    End Sub
    Private Sub bt품목내역초기화1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목내역초기화1.Click
        If MsgBox("입력된 내역을 초기화 하시겠습니까 ?", MsgBoxStyle.YesNo, "내역초기화 확인") = MsgBoxResult.No Then Exit Sub
        ' Once confirmed, clears the item rows 13 to 16, columns 0 to 31, in the first grid only.
        Fp수정1S.Cells(13, 0, 16, 31).Text = ""
    End Sub
End Class
