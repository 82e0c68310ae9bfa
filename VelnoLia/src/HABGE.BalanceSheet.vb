Partial Public Class HABGE
    Inherits System.Windows.Forms.Form

    Private Sub PR_대차대조표인쇄()
        Dim IO1 As Integer

        ' The report is built only when this permission check passes; otherwise the method returns
        ' without showing anything.
        If SParc.Main.ProCode.IsAllow(9528) = False Then Exit Sub
        ' The new print form is kept in the frm인쇄 field, and every later step of this method fills
        ' its sheet, so it must exist before any cell is written.
        frm인쇄 = New frmPRINT

        frm인쇄.Text = Me.Text & SParc.Main.ProCode.FncCode(1786330)
        frm인쇄.Title = Me.Text
        frm인쇄.c환경폭디폴트 = SParc.Main.ProCode.FncCode(1786344)
        frm인쇄.c환경폰트디폴트 = SParc.Main.ProCode.FncCode(1786390)
        ' Six column definitions. Each row has a column key, the number picture config.xxPICGUM or
        ' an empty string, and a third string. The keys later resolved by frm인쇄.pos must appear in
        ' this list.
        frm인쇄.spFIELD = _
            {{SParc.Main.ProCode.FncCode(1786440), "", ""}, _
                                     {SParc.Main.ProCode.FncCode(1786448), config.xxPICGUM, SParc.Main.ProCode.FncCode(1786460)}, _
                                     {SParc.Main.ProCode.FncCode(1786470), config.xxPICGUM, SParc.Main.ProCode.FncCode(1786482)}, _
                                     {SParc.Main.ProCode.FncCode(1786492), "", ""}, _
                                     {SParc.Main.ProCode.FncCode(1786506), config.xxPICGUM, SParc.Main.ProCode.FncCode(1786518)}, _
                                     {SParc.Main.ProCode.FncCode(1786528), config.xxPICGUM, SParc.Main.ProCode.FncCode(1786540)}}
        frm인쇄.spEXTEND = New String(-1, -1) {}
        ' All columns are right-aligned first, so the next two lines only need to center the two
        ' columns found by name.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        frm인쇄.fpS.Columns(frm인쇄.pos(SParc.Main.ProCode.FncCode(1786550), True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        frm인쇄.fpS.Columns(frm인쇄.pos(SParc.Main.ProCode.FncCode(1786558), True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ' Every column becomes a text cell, so the strings formatted by TRG are shown exactly as
        ' built.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
        fpUTIL.fp속성복사(frm인쇄.fpS, myfps3, False)

        '마감여부 체크
        If config.svFACC_JEGO = 1 Then
            ' In closing-balance mode (svFACC_JEGO = 1), a frmMisu dialog flagged is강제총결산 runs
            ' first for the period in vsc. Any result other than OK cancels the report.
            Dim ofrm As New frmMisu
            arrStrADD(ofrm.aMisuStat, vsc)
            ofrm.is강제총결산 = True
            ofrm.ShowDialog()
            If ofrm.DialogResult <> DialogResult.OK Then ofrm.Dispose() : Exit Sub Else ofrm.Dispose()
        End If

        ' A second check for s당기시작월. If it returns False, the report stops before any data is read.
        If MainUt.MISUCHECK(SParc.Main.ProCode.FncCode(1786572), s당기시작월, Nothing) = False Then Exit Sub

        Dim IO0 As Integer = config.GURARR.GetUpperBound(0)
        ' Y0 has one row per group in config.GURARR. Columns 1 and 2 hold the two accumulated
        ' sides, and column 3 holds the balance derived from them.
        Dim Y0(IO0, 3) As Decimal
        Dim a월시작 As String = vsc & SParc.Main.ProCode.FncCode(1786586) & STRZERO(LASTDAY(CTOD(YEAR4(vsc & SParc.Main.ProCode.FncCode(1786592)))), 2)
        frm인쇄.SubTitle = {YEAR4(a월시작) & SParc.Main.ProCode.FncCode(1786602)}

        ' dXX10 is filled only by the first-in-first-out dialog in mode 3, and only its column 2
        ' is read later. Rows 0 to 5 line up with Y0 rows 40 to 45.
        Dim dXX10(5, 2) As Decimal
        Dim dXX13(5, 2) As Decimal

        '결산잔액적용..초기이월량 (제조비용)
        If config.svFACC_JEGO = 1 Then
            For IO1 = 1 To 5
                Y0(IO1 + 40 - 1, 3) = dXX10(IO1, 2)
            Next
        End If

        Dim lay, col, i As Integer
        ' Table layout: column 2 is the printed label, column 3 lists two-character group prefixes
        ' whose column-2 amounts are summed, column 5 is the four-character group code after which
        ' the entry prints, and column 1 receives the running total.
        Dim 전환표(19, 5) As Object
        전환표(1, 2) = SParc.Main.ProCode.FncCode(1786612)
        전환표(1, 3) = {SParc.Main.ProCode.FncCode(1786640), SParc.Main.ProCode.FncCode(1786648)}
        전환표(1, 5) = SParc.Main.ProCode.FncCode(1786656)
        전환표(2, 2) = SParc.Main.ProCode.FncCode(1786668)
        전환표(2, 3) = {SParc.Main.ProCode.FncCode(1786696)}
        전환표(2, 5) = SParc.Main.ProCode.FncCode(1786704)
        전환표(3, 2) = SParc.Main.ProCode.FncCode(1786716)
        전환표(3, 3) = {SParc.Main.ProCode.FncCode(1786744)}
        전환표(3, 5) = SParc.Main.ProCode.FncCode(1786752)
        전환표(4, 2) = SParc.Main.ProCode.FncCode(1786764)
        전환표(4, 3) = {SParc.Main.ProCode.FncCode(1786790), SParc.Main.ProCode.FncCode(1786798), SParc.Main.ProCode.FncCode(1786806), SParc.Main.ProCode.FncCode(1786814)}
        전환표(4, 5) = SParc.Main.ProCode.FncCode(1786822)
        전환표(5, 2) = SParc.Main.ProCode.FncCode(1786834)
        전환표(5, 3) = {SParc.Main.ProCode.FncCode(1786862)}
        전환표(5, 5) = SParc.Main.ProCode.FncCode(1786870)
        전환표(6, 2) = SParc.Main.ProCode.FncCode(1786882)
        전환표(6, 3) = {SParc.Main.ProCode.FncCode(1786910)}
        전환표(6, 5) = SParc.Main.ProCode.FncCode(1786918)
        전환표(7, 2) = SParc.Main.ProCode.FncCode(1786930)
        전환표(7, 3) = {SParc.Main.ProCode.FncCode(1786958)}
        전환표(7, 5) = SParc.Main.ProCode.FncCode(1786966)
        전환표(8, 2) = SParc.Main.ProCode.FncCode(1786978)
        전환표(8, 3) = {SParc.Main.ProCode.FncCode(1787000)}
        전환표(8, 5) = SParc.Main.ProCode.FncCode(1787008)
        전환표(9, 2) = SParc.Main.ProCode.FncCode(1787020)
        전환표(9, 3) = {SParc.Main.ProCode.FncCode(1787048), SParc.Main.ProCode.FncCode(1787056), SParc.Main.ProCode.FncCode(1787064), SParc.Main.ProCode.FncCode(1787072), SParc.Main.ProCode.FncCode(1787080), SParc.Main.ProCode.FncCode(1787088)}
        전환표(9, 5) = SParc.Main.ProCode.FncCode(1787096)
        전환표(10, 2) = SParc.Main.ProCode.FncCode(1787102)
        전환표(10, 3) = {SParc.Main.ProCode.FncCode(1787130)}
        전환표(10, 5) = SParc.Main.ProCode.FncCode(1787138)
        전환표(11, 2) = SParc.Main.ProCode.FncCode(1787150)
        전환표(11, 3) = {SParc.Main.ProCode.FncCode(1787176)}
        전환표(11, 5) = SParc.Main.ProCode.FncCode(1787184)
        전환표(12, 2) = SParc.Main.ProCode.FncCode(1787196)
        전환표(12, 3) = {SParc.Main.ProCode.FncCode(1787224), SParc.Main.ProCode.FncCode(1787232)}
        전환표(12, 5) = SParc.Main.ProCode.FncCode(1787240)
        전환표(13, 2) = SParc.Main.ProCode.FncCode(1787246)
        전환표(13, 3) = {SParc.Main.ProCode.FncCode(1787276)}
        전환표(13, 5) = SParc.Main.ProCode.FncCode(1787284)
        전환표(14, 2) = SParc.Main.ProCode.FncCode(1787296)
        전환표(14, 3) = {SParc.Main.ProCode.FncCode(1787322)}
        전환표(14, 5) = SParc.Main.ProCode.FncCode(1787330)
        전환표(15, 2) = SParc.Main.ProCode.FncCode(1787342)
        전환표(15, 3) = {SParc.Main.ProCode.FncCode(1787370)}
        전환표(15, 5) = SParc.Main.ProCode.FncCode(1787378)
        전환표(16, 2) = SParc.Main.ProCode.FncCode(1787390)
        전환표(16, 3) = {SParc.Main.ProCode.FncCode(1787416)}
        전환표(16, 5) = SParc.Main.ProCode.FncCode(1787424)
        전환표(17, 2) = SParc.Main.ProCode.FncCode(1787436)
        전환표(17, 3) = {SParc.Main.ProCode.FncCode(1787466)}
        전환표(17, 5) = SParc.Main.ProCode.FncCode(1787474)
        전환표(18, 2) = SParc.Main.ProCode.FncCode(1787486)
        전환표(18, 3) = {SParc.Main.ProCode.FncCode(1787514), SParc.Main.ProCode.FncCode(1787522), SParc.Main.ProCode.FncCode(1787530), SParc.Main.ProCode.FncCode(1787538), SParc.Main.ProCode.FncCode(1787546)}
        전환표(18, 5) = SParc.Main.ProCode.FncCode(1787554)
        전환표(19, 2) = SParc.Main.ProCode.FncCode(1787560)
        전환표(19, 3) = {SParc.Main.ProCode.FncCode(1787582), SParc.Main.ProCode.FncCode(1787590), SParc.Main.ProCode.FncCode(1787598), SParc.Main.ProCode.FncCode(1787606), SParc.Main.ProCode.FncCode(1787614), SParc.Main.ProCode.FncCode(1787622), SParc.Main.ProCode.FncCode(1787630)}
        전환표(19, 5) = SParc.Main.ProCode.FncCode(1787638)
        '월수 구하기
        Dim IM As Integer, ar, aaa As String
        ' IM is the month number taken from s당기시작월. The reader loop adds monthly columns 1 through
        ' IM, so for month 3 it adds the columns suffixed 01, 02 and 03.
        IM = MONTH(CTOD(YEAR4(s당기시작월 & SParc.Main.ProCode.FncCode(1787644))))

        Dim cnn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        ' The connection stays open through the optional first-in-first-out dialog and the reader
        ' loop. It is closed on cancel and after reading.
        cnn.Open()
        Try

        '결산잔액적용..초기이월량 (매출단가)  '선입선출시 현재월 이후 잔월의 매출단가 변경을 위해
        If config.svFACC_JEGO = 3 Then
            ' In mode 3, the dialog receives the open connection, the period start, the period's
            ' end day and dXX10. On OK its GIARR replaces dXX10. Cancel closes the connection and
            ' abandons the report.
            Dim ofrm As New frm선입선출(cnn, vsc & SParc.Main.ProCode.FncCode(1787654), ENDDAY(vsc & SParc.Main.ProCode.FncCode(1787664)), dXX10, False)
            If ofrm.ShowDialog = DialogResult.OK Then
                dXX10 = ofrm.GIARR
                ofrm.Dispose()
            Else
                ofrm.Dispose() : Me.Cursor = Cursors.Arrow : Exit Sub
            End If
        End If
        '처리

        cmd회계 = cnn.CreateCommand
        ' The query text embeds the first two characters of s당기시작월.
        cmd회계.CommandText = SParc.Main.ProCode.FncCode(1787674) & drLEFT(s당기시작월, 2) & SParc.Main.ProCode.FncCode(1787712)
        rd회계 = cmd회계.ExecuteReader

        Do While rd회계.Read
            ' The group index comes from the row itself and is used directly as a Y0 row, so it
            ' must lie between 0 and the upper bound of config.GURARR.
            IO1 = rd회계.Item(SParc.Main.ProCode.FncCode(1787746))
            If config.svFACC_JEGO = 1 And (IO1 >= 40 And IO1 <= 44) Then GoTo ato1 '결산잔액제에서는 찍지 않아야 된다, 엄밀히는 찍혀도 제로이나 행이 생겨 지저분하다

            ' The opening amount goes to column 1 or column 2 depending on the group test. The
            ' same test decides the sign of the balance below.
            If SUBS(config.GURARR(IO1), 1, 1) = SParc.Main.ProCode.FncCode(1787758) And GURSTR_Int_Str(IO1, 1, SParc.Main.ProCode.FncCode(1787764)) <> SParc.Main.ProCode.FncCode(1787770) Then
                Y0(IO1, 1) = rd회계.Item(SParc.Main.ProCode.FncCode(1787776))
            Else
                Y0(IO1, 2) = rd회계.Item(SParc.Main.ProCode.FncCode(1787790))
            End If

            ' The monthly columns are named by a fixed prefix plus the two-digit month.
            For i = 1 To IM
                ar = SParc.Main.ProCode.FncCode(1787804) & STRZERO(i, 2)
                aaa = SParc.Main.ProCode.FncCode(1787810) & STRZERO(i, 2)
                Y0(IO1, 1) += rd회계.Item(ar)
                Y0(IO1, 2) += rd회계.Item(aaa)
            Next

            If SUBS(config.GURARR(IO1), 1, 1) = SParc.Main.ProCode.FncCode(1787816) And GURSTR_Int_Str(IO1, 1, SParc.Main.ProCode.FncCode(1787822)) <> SParc.Main.ProCode.FncCode(1787828) Then
                ' For the first kind of group, the balance is column 1 minus column 2. For
                ' example, 1000 and 300 give 700, while the other branch would give -700.
                Y0(IO1, 3) = Y0(IO1, 1) - Y0(IO1, 2)
            Else
                Y0(IO1, 3) = Y0(IO1, 2) - Y0(IO1, 1)
            End If
' Rows skipped in mode 1 jump here, bypassing accumulation.
ato1:
            '결산잔액적용..월반영 (재공, 반제)
            If config.svFACC_JEGO = 3 And (IO1 >= 40 And IO1 <= 45) Then
                ' Row 40 clears its own computed balance, and rows 40 to 45 then each add
                ' dXX10(row − 40, 2) into it. With values 0, 100, 200, 0, 0, 50, and row 40 read
                ' first, Y0(40, 3) ends at 350.
                If IO1 = 40 Then Y0(40, 3) = 0
                Y0(40, 3) += dXX10(IO1 - 40, 2)
            End If
        Loop
        Finally
            If rd회계 IsNot Nothing Then rd회계.Close()
            cnn.Close()
        End Try

        Dim a_str As String
        For IO1 = 10 To IO0
            a_str = drLEFT(config.GURARR(IO1), 1)
            ' Groups whose first character is one of these three codes are restated with column 1
            ' at zero and the balance moved into column 2.
            If Array.IndexOf({SParc.Main.ProCode.FncCode(1787834), SParc.Main.ProCode.FncCode(1787840), SParc.Main.ProCode.FncCode(1787846)}, a_str) > -1 Then
                Y0(IO1, 1) = 0
                Y0(IO1, 2) = Y0(IO1, 3)
                '원재료, 부재료
                If GURSTR_Int_Str(IO1, 1, SParc.Main.ProCode.FncCode(1787852)) = SParc.Main.ProCode.FncCode(1787858) And Y0(IO1, 3) <> 0 Then
                    ' When the group matches this code and has a balance, it and the group just
                    ' before it are restated. Say the previous group has 500 in column 2 and this
                    ' balance is 120. The previous row becomes (500, 0), and this row becomes
                    ' (120, 380): the balance, then the previous amount minus the balance.
                    Y0(IO1 - 1, 1) = Y0(IO1 - 1, 2)
                    Y0(IO1 - 1, 2) = 0
                    Y0(IO1, 1) = Y0(IO1, 2)
                    Y0(IO1, 2) = Y0(IO1 - 1, 1) - Y0(IO1, 1)
                End If
            End If
        Next

        Dim 마이너스총액1 As Decimal
        Dim 마이너스총액2 As Decimal

        '마이너스 총액
        For IO1 = 10 To IO0
            a_str = drLEFT(config.GURARR(IO1), 1)
            ' Column 2 of the same three group kinds is split into two totals by first character.
            ' The difference between them, for example 800 − 300 = 500, is printed as a total and
            ' added into entry 19's grand total.
            If Array.IndexOf({SParc.Main.ProCode.FncCode(1787864), SParc.Main.ProCode.FncCode(1787870), SParc.Main.ProCode.FncCode(1787876)}, a_str) > -1 Then
                If a_str = SParc.Main.ProCode.FncCode(1787882) Then
                    마이너스총액1 += Y0(IO1, 2)
                Else
                    마이너스총액2 += Y0(IO1, 2)
                End If
            End If
        Next
        Dim 마이너스총액3 As Decimal = 마이너스총액1 - 마이너스총액2

        '전환대상 합계
        Dim GURARR_IDX As Integer
        For IO1 = 10 To IO0
            ' GURARR인덱스정렬 gives the print order. The sums here do not depend on order, but a group
            ' whose prefix appears in several entry lists is added to each of them.
            GURARR_IDX = config.GURARR인덱스정렬(IO1)
            a_str = drLEFT(config.GURARR(GURARR_IDX), 2)
            For i = 1 To 전환표.GetUpperBound(0)
                If Array.IndexOf(전환표(i, 3), a_str) > -1 Then
                    전환표(i, 1) += Y0(GURARR_IDX, 2)
                End If
            Next
        Next

        '기말재고
        For IO1 = 10 To IO0
            ' Left block: lay counts rows from 0. For each matching group, any table entry tied to
            ' its four-character code prints first, then the group itself if any of its three
            ' values is nonzero.
            GURARR_IDX = config.GURARR인덱스정렬(IO1)
            a_str = drLEFT(config.GURARR(GURARR_IDX), 4)
            If drLEFT(a_str, 1) = SParc.Main.ProCode.FncCode(1787888) Then
                For i = 1 To 전환표.GetUpperBound(0)
                    If a_str = 전환표(i, 5) Then
                        frm인쇄.fpS.Cells(lay, frm인쇄.pos(SParc.Main.ProCode.FncCode(1787894), True)).Text = 전환표(i, 2)
                        frm인쇄.fpS.Cells(lay, frm인쇄.pos(SParc.Main.ProCode.FncCode(1787902), True)).Text = TRG(전환표(i, 1), config.xxPICGUM, SParc.Main.ProCode.FncCode(1787914))
                        lay += 1
                    End If
                Next
                If Y0(GURARR_IDX, 1) <> 0 Or Y0(GURARR_IDX, 2) <> 0 Or Y0(GURARR_IDX, 3) <> 0 Then
                    frm인쇄.fpS.Cells(lay, frm인쇄.pos(SParc.Main.ProCode.FncCode(1787920), True)).Text = GURSTR_Full(GURARR_IDX)
                    frm인쇄.fpS.Cells(lay, frm인쇄.pos(SParc.Main.ProCode.FncCode(1787928), True)).Text = TRG(Y0(GURARR_IDX, 1), config.xxPICGUM, SParc.Main.ProCode.FncCode(1787940))
                    frm인쇄.fpS.Cells(lay, frm인쇄.pos(SParc.Main.ProCode.FncCode(1787946), True)).Text = TRG(Y0(GURARR_IDX, 2), config.xxPICGUM, SParc.Main.ProCode.FncCode(1787958))
                    lay += 1
                End If
            End If
        Next

        ' Right block: col is a separate row counter, also starting at 0, so the two blocks fill
        ' side by side in the same rows.
        For IO1 = 10 To IO0
            GURARR_IDX = config.GURARR인덱스정렬(IO1)
            a_str = drLEFT(config.GURARR(GURARR_IDX), 4)
            If drLEFT(a_str, 1) = SParc.Main.ProCode.FncCode(1787964) OrElse drLEFT(a_str, 1) = SParc.Main.ProCode.FncCode(1787970) Then
                For i = 1 To 전환표.GetUpperBound(0)
                    If a_str = 전환표(i, 5) Then
                        frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1787976), True)).Text = 전환표(i, 2)
                        frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1787990), True)).Text = TRG(전환표(i, 1), config.xxPICGUM, SParc.Main.ProCode.FncCode(1788002))
                        col += 1
                    End If
                Next
                If Y0(GURARR_IDX, 1) <> 0 Or Y0(GURARR_IDX, 2) <> 0 Or Y0(GURARR_IDX, 3) <> 0 Then
                    frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788008), True)).Text = GURSTR_Full(GURARR_IDX)
                    frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788022), True)).Text = TRG(Y0(GURARR_IDX, 1), config.xxPICGUM, SParc.Main.ProCode.FncCode(1788034))
                    frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788040), True)).Text = TRG(Y0(GURARR_IDX, 2), config.xxPICGUM, SParc.Main.ProCode.FncCode(1788052))
                    col += 1
                End If
                '반열처리제품
                If a_str = SParc.Main.ProCode.FncCode(1788058) Then
                    frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788070), True)).Text = 전환표(12, 2)
                    frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788084), True)).Text = TRG(전환표(12, 1), config.xxPICGUM, SParc.Main.ProCode.FncCode(1788096))
                    col += 1
                End If
                If a_str = SParc.Main.ProCode.FncCode(1788102) Then
                    frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788114), True)).Text = 전환표(18, 2)
                    frm인쇄.fpS.Cells(col, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788128), True)).Text = TRG(전환표(18, 1), config.xxPICGUM, SParc.Main.ProCode.FncCode(1788140))
                    col += 1
                End If
            End If
        Next

        '최종행번호계산
        If lay - col > 0 Then
            i = lay
        Else
            i = col
        End If
        frm인쇄.fpS.RowCount = i
        frm인쇄.fpS.RowCount += 1

        '합계
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788146), True)).Text = SParc.Main.ProCode.FncCode(1788160)
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788174), True)).Text = TRG(마이너스총액3, config.xxPICGUM, SParc.Main.ProCode.FncCode(1788186))
        ' A further row is added for the grand totals, with a top border separating it from the
        ' body.
        frm인쇄.fpS.RowCount += 1

        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)

        ' Entry 9's total is shown unchanged.
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788192), True)).Text = 전환표(9, 2)
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788200), True)).Text = TRG(전환표(9, 1), config.xxPICGUM, SParc.Main.ProCode.FncCode(1788212))

        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788218), True)).Text = 전환표(19, 2)
        ' Entry 19's total is adjusted by the same difference shown on the totals row above.
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(SParc.Main.ProCode.FncCode(1788232), True)).Text = TRG((전환표(19, 1) + 마이너스총액3), config.xxPICGUM, SParc.Main.ProCode.FncCode(1788244))

        Me.Cursor = Cursors.Arrow

        '폼 호출 방식
        If cfg숫자(SParc.Main.ProCode.FncCode(1788250), SParc.Main.ProCode.FncCode(1788266), "") = 0 Then
            frm인쇄.MdiParent = config.n메인폼
        End If

        ' Registers the print form in config.al독립폼, paired with an empty string.
        config.al독립폼.Add(New Object() {frm인쇄, ""})
        ' Show returns immediately, so this method ends while the preview stays open.
        frm인쇄.Show()

    End Sub

End Class
