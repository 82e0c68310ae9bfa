Imports System.Data.sqlclient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VelnoLia.config
Imports VelnoLia.util_Farpoint


Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에 필요합니다. "
#End Region

    ''' <summary>
    ''' Clones the 대용라벨_수주서 template sheet once per page into frm인쇄.Fp and fills its header. It writes
    ''' grid rows 6 through 44, which is 39 lines per page, then adds a totals row after the last
    ''' line.
    ''' </summary>
    Private Sub F민주서식()
        With New 대용라벨_수주서

            frm인쇄.Text = "거 래 명 세 서"
            frm인쇄.Title = frm인쇄.Text
            frm인쇄.is읽기전용모드 = True
            frm인쇄.is계산서 = True
            frm인쇄.is외곽선 = False
            frm인쇄.is그리드 = False
            frm인쇄.is공급자인쇄 = False
            ' The range {6, 44} matches the item rows the loop below fills, so changing the page
            ' layout means changing both.
            frm인쇄.arr자동줄연동 = New Integer() {6, 44}
            frm인쇄.is헤더 = False
            frm인쇄.is스킨 = False
            frm인쇄.c환경폭디폴트 = "IL_거래명세서"
            frm인쇄.c환경줄디폴트 = "Fps전표"
            frm인쇄.c환경폰트디폴트 = "Fps"
            frm인쇄.c도장디폴트 = "IL_거래명세서"

            .Fp대용S.DefaultStyle.CellType = TxtCell
            .Fp대용S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
            .Fp대용S.Cells(2, 4, 4, 9).CellType = TxtCell

            Select Case InWorkKind
                Case 13
                    .Fp대용S.Cells(1, 0).Text = "수 주 서"
                    .Fp대용S.Cells(2, 7).Text = "수주 일자"
                Case 14
                    .Fp대용S.Cells(1, 0).Text = "발 주 서"
                    .Fp대용S.Cells(2, 7).Text = "발주 일자"
                Case Else
                    .Fp대용S.Cells(1, 0).Text = "거 래 명 세 서"
                    .Fp대용S.Cells(2, 7).Text = "작성〔일자〕"
            End Select
            .Fp대용S.Cells(2, 0, 4, 9).CellType = TxtCell

            ' The due date appears only when checked. The delivery place on row 3 is printed
            ' whatever ck납품장소 says.
            If ck납품예정일.Checked = True Then
                .Fp대용S.Cells(2, 1).Text = DTOC4(dt납기.Value, False)
                .Fp대용S.Cells(2, 1).HorizontalAlignment = 1
            Else
                .Fp대용S.Cells(2, 1).Text = ""
            End If

            .Fp대용S.Cells(2, 4).Text = DBUtil.GuraeRead("거래처명", mCust, False, False)
            .Fp대용S.Cells(2, 4).HorizontalAlignment = 1

            .Fp대용S.Cells(2, 9).Text = YEAR4(mDate) & "" & YOIL(CTOD(mDate), False) & "요일"
            .Fp대용S.Cells(2, 9).HorizontalAlignment = 1
            .Fp대용S.Cells(3, 1).Text = tb납품장소.Text
            .Fp대용S.Cells(3, 1).HorizontalAlignment = 1
            .Fp대용S.Cells(3, 4).Text = DBUtil.GuraeRead("대표자", mCust, False, False)
            .Fp대용S.Cells(3, 4).HorizontalAlignment = 1
            .Fp대용S.Cells(4, 0).Text = mCustName & "  貴下"
            .Fp대용S.Cells(4, 0).HorizontalAlignment = 1

            ' The default sheet is removed so that only the cloned pages remain and vx indexes
            ' them from 0.
            frm인쇄.Fp.Sheets.Remove(frm인쇄.Fps)

            Dim jx As Integer, yx As Integer, vx As Integer
            ' jx = 5 means "start a new page before the next line", and vx = -1 means no page yet.
            jx = 5 : vx = -1
            RSUMEX = 0
            For ix = 0 To Fps전표.RowCount - 1
                yx = Fps전표.Cells(ix, f전표.pos("전표NO", True, True)).Value
                ' Rows whose 전표NO is zero or less are neither printed nor added to RSUMEX.
                If yx > 0 Then
                    If jx = 5 Then
                        frm인쇄.Fp.Sheets.Add(fpUTIL.fpClone(.Fp대용S))
                        vx += 1
                        ' Page label is mJunNo through STRZERO(…, 4), then the 1-based sheet
                        ' number vx + 1 through STRZERO(…, 2).
                        frm인쇄.Fp.Sheets(vx).Cells(3, 9).Text = STRZERO(mJunNo, 4) & "〔" & STRZERO(vx + 1, 2)
                        frm인쇄.Fp.Sheets(vx).Cells(3, 9).HorizontalAlignment = 1
                    End If
                    jx += 1
                    With frm인쇄.Fp.Sheets(vx)
                        .Cells(jx, 0, jx, 11).CellType = TxtCell
                        .Cells(jx, 0, jx, 11).VerticalAlignment = CellVerticalAlignment.Center
                        .Cells(jx, 0, jx, 7).HorizontalAlignment = 1
                        .Cells(jx, 8, jx, 11).HorizontalAlignment = 3
                        .Cells(jx, 0).Text = Fps전표.Cells(ix, f전표.pos("코드", True, True)).Text
                        .Cells(jx, 1).Text = Fps전표.Cells(ix, f전표.pos("품명", True, True)).Text
                        ' 규격 is shortened with SUBS(…, 1, 8), and 내용 below is passed to SUBS from
                        ' position 10.
                        .Cells(jx, 2).Text = SUBS(Fps전표.Cells(ix, f전표.pos("규격", True, True)).Text, 1, 8)
                        ' The spans on columns 3, 5 and 8 cover columns 4, 6 and 9, which is why
                        ' those columns are never written.
                        .Cells(jx, 3).Text = Fps전표.Cells(ix, f전표.pos("단위", True, True)).Text : .Cells(jx, 3).ColumnSpan = 2
                        .Cells(jx, 5).Text = SUBS(Fps전표.Cells(ix, f전표.pos("내용", True, True)).Text, 10, 10000000) : .Cells(jx, 5).ColumnSpan = 2
                        .Cells(jx, 7).Text = Fps전표.Cells(ix, f전표.pos("수량", True, True)).Text
                        .Cells(jx, 8).Text = Fps전표.Cells(ix, f전표.pos("단가", True, True)).Text : .Cells(jx, 8).ColumnSpan = 2
                        .Cells(jx, 10).Text = Fps전표.Cells(ix, f전표.pos("순금액", True, True)).Text
                        .Cells(jx, 11).Text = Fps전표.Cells(ix, f전표.pos("세금", True, True)).Text
                        ' The total uses the 금액 column, while the line shows 순금액 and 세금
                        ' separately.
                        RSUMEX += drVAL(Fps전표.Cells(ix, f전표.pos("금액", True, True)).Text, True)
                    End With
                    ' Once row 44 is filled, jx goes back to 5 so the next printable row opens a
                    ' fresh sheet.
                    If jx = 44 Then
                        jx = 5
                    End If
                End If
            Next
            If vx = -1 Then SIGN("인쇄할 자료가 없습니다!", 2, "", True, False, True) : Exit Sub
            With frm인쇄.Fp.Sheets(vx)
                If jx = 5 Then
                    jx = 44
                End If
                jx = jx + 1
                .Cells(jx, 0, jx, 11).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, True)
                ' The totals row borrows the font of row 44 on the same sheet.
                .Cells(jx, 5, jx, 11).Font = .Cells(44, 0).Font
                .Cells(jx, 0, jx, 11).CellType = TxtCell
                .Cells(jx, 0, jx, 11).VerticalAlignment = CellVerticalAlignment.Center
                .Cells(jx, 5).HorizontalAlignment = 2
                .Cells(jx, 0, jx, 7).HorizontalAlignment = 1
                .Cells(jx, 8, jx, 11).HorizontalAlignment = 3
                .Cells(jx, 5).HorizontalAlignment = 2
                .Cells(jx, 5).Text = "이  하  공  백"
                .Cells(jx, 8).Text = TRA(RSUMEXEA, xxPICEA, , -1, -1)
                .Cells(jx, 8).ColumnSpan = 2
                .Cells(jx, 11).Text = TRG(RSUMEX, xxPICGUM)

                ' Borders on the unused item rows below the totals are cleared. This is skipped
                ' when the totals landed on row 44 or 45.
                If jx + 1 <= 44 Then
                    .Cells(jx + 1, 0, 44, 11).Border = Nothing
                End If
            End With


            If is즉시인쇄 = True Then
                frm인쇄.F즉시인쇄()
            Else
                frm인쇄.ShowDialog()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the remarks text. It starts from tb건명 and adds each checked option in a fixed order:
    ''' "※" segments for the form fields, then customer items, staff items, account number and staff
    ''' note, the last four kinds separated by four spaces.
    ''' </summary>
    Private Function S_비고() As String
        S_비고 = tb건명.Text
        If ck납품예정일.Checked = True Then
            S_비고 &= "※ 납기(" & DTOC4(dt납기.Value, False)
        End If
        If ck유효일.Checked = True Then
            S_비고 &= "※ 유효 (" & DTOC4(dt유효.Value, False)
        End If
        If ck납품장소.Checked = True Then
            S_비고 &= "※ 납품장소 : " & tb납품장소.Text
        End If
        If ck계약금.Checked = True Then
            S_비고 &= "※ 계약금 : " & TRG(drVAL(tb계약금.Text.Trim, True), xxPICGUM).Trim
        End If
        If ck중도금.Checked = True Then
            S_비고 &= "※ 중도금 : " & TRG(drVAL(tb중도금.Text.Trim, True), xxPICGUM).Trim
        End If
        If ck기타.Checked = True Then
            S_비고 &= "※ " & tb기타1.Text & " " & tb기타2.Text
        End If


        If ctm거래처전화.Checked = True Then
            S_비고 += "    " + "TEL : " + DBUtil.GuraeRead("거래처전화", mCust, False, False)
        End If
        If ctm거래처전화2.Checked = True Then
            S_비고 += "    " + "TEL : " + DBUtil.GuraeRead("거래처전화2", mCust, False, False)
        End If


        If ctm거래처팩스.Checked = True Then
            S_비고 += "    " + "FAX : " + DBUtil.GuraeRead("FAX", mCust, False, False)
        End If

        If ctm거래처주소.Checked = True Then
            S_비고 += "    " + "거래처주소 : " + DBUtil.GuraeRead("거래처주소", mCust, False, False)
        End If
        If ctm거래처이메일.Checked = True Then
            S_비고 += "    " + "E-Mail : " + DBUtil.GuraeRead("담당MAIL", mCust, False, False)
        End If
        If ctm거래처휴대폰.Checked = True Then
            S_비고 += "    " + "휴대폰 : " + DBUtil.GuraeRead("담당폰", mCust, False, False)
        End If
        ' This uses the same "담당자 :" label as the staff-name item, so checking both prints the
        ' label twice.
        If ctm거래처담당.Checked = True Then
            S_비고 += "    " + "담당자 : " + DBUtil.GuraeRead("담당자", mCust, False, False)
        End If
        If ctm거래처관리코드.Checked = True Then
            S_비고 += "    " + "관리코드 : " + DBUtil.GuraeRead("관리코드", mCust, False, False)
        End If

        If ctm사원명.Checked And 0 < mSa Then
            S_비고 += "    " + "담당자 : " + DBUtil.SaRead("사원명", mSa, False)
        End If
        If ctm사원전화.Checked And 0 < mSa Then
            S_비고 += "    " + "TEL : " + DBUtil.SaRead("전화", mSa, False)
        End If
        If ctm사원휴대폰.Checked And 0 < mSa Then
            S_비고 += "    " + "핸드폰 : " + DBUtil.SaRead("핸드폰", mSa, False)
        End If
        If ctm사원주소.Checked And 0 < mSa Then
            S_비고 += "    " + "주소 : " + DBUtil.SaRead("주소", mSa, False)
        End If
        ' sv공급자대체 is called once to test for an empty account number and again to append it.
        ' Nothing is added when it comes back empty.
        If ctm계좌번호.Checked And (Not sv공급자대체("계좌번호", "", "", False, 0) = "") Then
            S_비고 = S_비고 & "  계좌번호:" & sv공급자대체("계좌번호", "", "", False, 0)
        End If
        If ctm사원비고.Checked And 0 < mSa Then
            S_비고 += "    " + "비고 : " + DBUtil.SaRead("비고", mSa, False)
        End If

        ' Trimming drops the leading separator when tb건명 is empty. For example, with only ctm거래처전화
        ' checked, the result starts with "TEL :".
        S_비고 = S_비고.Trim
    End Function
End Class
