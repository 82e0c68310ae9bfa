Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Passed to the date-change dialog in ctm날짜거래처사원변경_Click, and its year is shown at the start
    ''' of the title after each search.
    ''' </summary>
    Public mDate$
    Public mSa%
    Private u As fp유틸
    ''' <summary>
    ''' Passed to GURMULTI.F전표찾기 on each conversion, then reset to False so it affects only that one
    ''' run.
    ''' </summary>
    Private FIXPurchase As Boolean

    ''' <summary>
    ''' Checks the date range, then runs Fff소계미사용변환 (which gets ExpChk) and P전표조회 to reload the
    ''' grid. Unless 개별거래처 is checked, it then shows only the rows that match the search column and
    ''' text. Finally it totals the visible rows by slip type into sales and purchase sums and
    ''' writes the count and totals into the form title.
    ''' </summary>
    Private Sub FFF검색(Optional ByVal ExpChk As Boolean = False)
        Dim 계 As String
        Dim EE%, i%
        Dim EEDate$
        Dim sum매상 As Decimal
        Dim sum매출 As Decimal
        Dim sum매상vat As Decimal
        Dim sum매출vat As Decimal
        Dim sum매입 As Decimal
        Dim sum매입VAT As Decimal
        Dim sum출금 As Decimal
        Dim sum출금VAT As Decimal
        Dim sum경비입금 As Decimal
        Dim sum경비출금 As Decimal
        Dim Mt As String
        Dim dt$
        Dim gsa As Decimal, bae As Decimal

        ' The dates are compared as strings from util.dtoc4. If the start is after the end, the
        ' user is told and nothing is reloaded.
        If util.dtoc4(dt1.Value, False) > util.dtoc4(dt2.Value, False) Then
            MsgBox("기간을 다시 설정하시기 바랍니다.", MsgBoxStyle.Information, util.dtoc4(dt1.Value, False) & "~" & util.dtoc4(dt2.Value, False))
            Return
        End If
        ' A False result stops the search before the grid is reloaded.
        If Not Fff소계미사용변환(ExpChk) Then Return
        P전표조회()
        ' With no rows, no column chosen or blank search text, the method stops after the reload,
        ' so the title totals are not updated.
        If fps.RowCount = 0 Or cb정렬.SelectedIndex < 0 Or tb검색.Text.Trim.Length = 0 Then Exit Sub

        ' When 개별거래처 is checked, no filtering is done and the rows are totalled as the reload left
        ' their visibility.
        If Me.ck개별거래처.Checked = False Then
            ' Every row is hidden first, so afterwards only the matching rows are visible.
            For EE = 0 To fps.RowCount - 1
                fps.Rows(EE).Visible = False '행숨기기
            Next

            dt = cb정렬.Text : Mt = tb검색.Text
            Dim crow% = -1

            ' crow is the index of the grid column whose header matches the text chosen in cb정렬.
            crow = u.POS(dt, True, True)
            ' Columns whose name contains "코드" are matched on the number from util.drVAL for both
            ' the cell and the search text, not on text.
            If util.drAT("코드", cb정렬.Text, False) > 0 Then
                For EE = 0 To fps.RowCount - 1
                    If util.drVAL(fps.Cells(EE, crow).Text, True) = util.drVAL(Mt, True) Then
                        fps.Rows(EE).Visible = True
                    End If
                Next
            Else
                For EE = 0 To fps.RowCount - 1
                    ' Other columns match when the cell contains the search text, compared after
                    ' both are upper-cased.
                    If util.drAT(Mt.ToUpper, fps.Cells(EE, crow).Text.ToUpper, False) > 0 Then
                        fps.Rows(EE).Visible = True
                    End If
                Next
            End If
        End If
        ' This same fixed date is passed to every ILUTIL.BUHO call below.
        EEDate = "1970/01/01"
        For EE = 0 To fps.RowCount - 1
            If fps.Rows(EE).Visible = True Then
                ' i counts the visible rows, and this count appears in the title.
                i += 1
                Mt = fps.Cells(EE, u.POS("구분", True, True)).Text
                ' gsa from the "사" column and bae from the "번호" column are added up as the amount
                ' and VAT halves of each sum, which MainUt.PANVAT later combines.
                gsa = CDec(util.drVAL(fps.Cells(EE, u.POS("사", True, True)).Text, True))
                bae = CDec(util.drVAL(fps.Cells(EE, u.POS("번호", True, True)).Text, True))

                Select Case Mt
                    ' Every sales-side slip adds to sum매상. A negative one also adds, with its sign
                    ' flipped, to sum매출. For example, a row with gsa -100 adds BUHO's result to
                    ' sum매상 and that result times -1 to sum매출.
                    Case "매상계산서", "매출", "매입전표", "매입"
                        sum매상 += ILUTIL.BUHO(EEDate, gsa)
                        sum매상vat += ILUTIL.BUHO(EEDate, bae)
                        If gsa < 0 Then
                            sum매출 += ILUTIL.BUHO(EEDate, gsa) * -1
                            sum매출vat += ILUTIL.BUHO(EEDate, bae) * -1
                        End If
                    ' Collection and payment slips fill the purchase-side sums the same way, with
                    ' negative rows also going into sum출금 with the sign flipped.
                    Case "수금전표", "입금", "지급전표"
                        sum매입 += ILUTIL.BUHO(EEDate, gsa)
                        sum매입VAT += ILUTIL.BUHO(EEDate, bae)
                        If gsa < 0 Then
                            sum출금 += ILUTIL.BUHO(EEDate, gsa) * -1
                            sum출금VAT += ILUTIL.BUHO(EEDate, bae) * -1
                        End If
                    Case "경비입금", "경비출금"
                        sum경비입금 += ILUTIL.BUHO(EEDate, gsa)
                        sum경비출금 += ILUTIL.BUHO(EEDate, bae)
                End Select
            End If
        Next
        계 = util.SPACE(5)
        계 = 계 & "매출:" & util.TRG(MainUt.PANVAT(sum매상, sum매상vat) + MainUt.PANVAT(sum매출, sum매출vat), config.xxPICGUM, "").Trim & "    출:" & util.TRG(MainUt.PANVAT(sum매출, sum매출vat), config.xxPICGUM, "").Trim & "  입:" & util.TRG(MainUt.PANVAT(sum매상, sum매상vat), config.xxPICGUM, "").Trim
        계 = 계 & "  매입:" & util.TRG(MainUt.PANVAT(sum매입, sum매입VAT) + MainUt.PANVAT(sum출금, sum출금VAT), config.xxPICGUM, "").Trim & "    출:" & util.TRG(MainUt.PANVAT(sum출금, sum출금VAT), config.xxPICGUM, "").Trim & "  입:" & util.TRG(MainUt.PANVAT(sum매입, sum매입VAT), config.xxPICGUM, "").Trim
        ' Each total in the title is the PANVAT of all rows plus the PANVAT of the negative rows.
        ' "출" shows only the negative-row part and "입" shows the all-row part.
        Me.Text = util.YEAR4(mDate) & "년 " & i & "건 검색 총합계 : " & 계

        Fp.Focus()
    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        ' Runs the search with ExpChk left False.
        FFF검색()
    End Sub

    Private Sub ctm폰트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm폰트.Click
        util.fpSpread폰트(Fp, fps, "전표찾기", "폰트")
    End Sub

    Private Sub bt거래표_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래표.Click
        Dim li As New ArrayList
        If fps.RowCount = 0 Then Exit Sub
        Dim CU$
        Dim EU%, Gb%
        For EU = 0 To fps.RowCount - 1
            ' A row is taken only if its column 0 check box is True and it is visible, so checked
            ' rows hidden by the filter are skipped.
            If fps.Cells(EU, 0).Value = True Then
                If fps.Rows(EU).Visible Then
                    ' The key is the code cell's text from position 3 on, followed by the 번호 value
                    ' formatted by util.drSTR with width 5.
                    CU = util.SUBS(fps.Cells(EU, u.POS("코드", True, True)).Text, 3, 10000000)
                    Gb = util.drVAL(fps.Cells(EU, u.POS("번호", True, True)).Text, True)
                    li.Add(CU & util.drSTR(Gb, 5))
                End If
            End If
        Next
        If li.Count = 0 Then
            MsgBox("선택된 자료가 없습니다.", MsgBoxStyle.Critical, "선택 자료 없음")
            Return
        End If
        If MsgBox("선택된 " & li.Count & "건의 전표전환을 수행하시겠습니까?", MsgBoxStyle.YesNo, "거래표 전환") = MsgBoxResult.Yes Then
            Dim f As New GURMULTI
            ' The date range goes as util.dtoc strings, together with the collected keys.
            f.F전표찾기(util.dtoc(dt1.Value, False, 0), util.dtoc(dt2.Value, False, 0), li, FIXPurchase)
            FIXPurchase = False
            ' Searches again so the grid shows the slips after conversion.
            bt검색_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' The first pass only counts the selected rows for the confirmation. The second pass logs each
    ''' row and recalculates its unit prices one at a time.
    ''' </summary>
    Private Sub ctm단가재계산저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm단가재계산저장.Click
        Dim li As New ArrayList
        If fps.RowCount = 0 Then Exit Sub
        Dim CU$
        Dim EU%, Gb%
        For EU = 0 To fps.RowCount - 1
            If fps.Cells(EU, 0).Value = True Then
                If fps.Rows(EU).Visible Then
                    Gb = util.drVAL(fps.Cells(EU, u.POS("계정", True, True)).Text, True)
                    li.Add(Gb)
                End If
            End If
        Next
        If li.Count = 0 Then
            MsgBox("선택된 자료가 없습니다.", MsgBoxStyle.Critical, "선택 자료 없음")
            Return
        End If
        If MsgBox("선택된 " & li.Count & "건의 적용단가 변경작업을 수행하시겠습니까?", MsgBoxStyle.YesNo, "단가매출반영") = MsgBoxResult.Yes Then
            Dim cn As OleDb.OleDbConnection
            Dim sh As TIOSHEET
            Dim Gb2%
            Dim sDUMMY As ArrayList
            sh = New TIOSHEET
            cn = New OleDb.OleDbConnection(config.ConnStr)
            ' One connection is opened for all the log writes in the loop and closed after it.
            cn.Open()
            Try
            For EU = 0 To fps.RowCount - 1
                If fps.Cells(EU, 0).Value = True Then
                    If fps.Rows(EU).Visible Then
                        CU = util.SUBS(fps.Cells(EU, u.POS("코드", True, True)).Text, 3, 10000000)
                        Gb2 = util.drVAL(fps.Cells(EU, u.POS("사", True, True)).Text, True)
                        ' The log text is the menu text plus the entry of config.a단가처리법 at the
                        ' "거래표필요단가" setting minus one. For example, a setting of 1 picks index 0.
                        MainUt.F작업로그기록(cn, ctm단가재계산저장.Text & ":" & config.a단가처리법(CInt(util.cfg숫자("기본단가설정", "거래표필요단가", "") - 1)), "단가재계산", False, CU, Gb2, "적용")
                        ' A new single-item list is built for each row, so each call to ctm단가재계산저장
                        ' gets only that row's "사" value.
                        sDUMMY = New ArrayList
                        sDUMMY.Add(Gb2)
                        sh.ctm단가재계산저장(CU, sDUMMY)
                    End If
                End If
            Next
            Finally
            cn.Close()
            End Try
            MsgBox("작업을 완료했습니다.", MsgBoxStyle.Information, "완료")
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub ctm계정색상표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm계정색상표시.Click
        ' Flips the option and searches again so the grid reflects it.
        ctm계정색상표시.Checked = Not ctm계정색상표시.Checked : FFF검색()
    End Sub

    Private Sub ctmAS상담표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmAS상담표시.Click
        ctmAS상담표시.Checked = Not ctmAS상담표시.Checked : FFF검색()
    End Sub

    Private Sub ctm양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm양식변경.Click
        Dim f As New frm양식변경(50)
        Dim EY%, WE%
        f.MinimizeBox = False
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The array has one more slot than there are columns, and it keeps the current widths
            ' before F그리드정의 rebuilds the columns.
            Dim lst(fps.ColumnCount) As Integer
            For EY = 0 To fps.ColumnCount - 1
                lst(EY) = fps.Columns(EY).Width
            Next
            F그리드정의()
            ' Widths are restored by column index. A column beyond the saved ones, or one whose
            ' saved width was 0, gets width 50.
            For EY = 0 To fps.Columns.Count - 1
                If EY <= lst.GetUpperBound(0) Then
                    WE = lst(EY)
                Else
                    WE = 0
                End If
                fps.Columns(EY).Width = IIf(WE = 0, 50, WE)
            Next
            ' Searches again to refill the rebuilt layout.
            FFF검색()
        End If
        f.Dispose()
    End Sub

    Private Sub ctm날짜거래처사원변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm날짜거래처사원변경.Click
        '날짜 / 거래처 / 사원 변경
        If fps.RowCount = 0 Then Exit Sub

        Dim f As New TioChangeDate
        ' The dialog gets this form's mDate.
        f.mDate = mDate
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The dialog's WORK code picks the change: date (D or S), employee (C), other (K) or
            ' customer (U). Any other code changes nothing.
            Select Case f.WORK
                Case "D" : F날짜변경(f.dt1.Value)
                Case "S" : F전표시트이동(f.dt1.Value)
                Case "C" : F사원변경(f.mSa, f.tb사원.Text)
                Case "K" : F사원삭제()
                Case "U" : F거래처변경(f.mCust, f.tb거래처.Text)
            End Select
        End If
    End Sub
End Class
