Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports VelnoLia.MainUt

Partial Public Class HABGE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report in one pass. It validates with MISUCHECK, creates the preview form
    ''' and defines the category table sRearr. It reads each account's totals into kjARR, optionally
    ''' replaces the rows for codes 40 to 45 with first-in-first-out figures, and rolls the accounts
    ''' into category subtotals and a grand total. It then writes category rows, detail rows and a
    ''' final total row into frm인쇄.fpS.
    ''' </summary>
    Private Sub PR_시산표인쇄()

        Dim vConn As OleDbConnection
        Dim VSLINE As String
        ' kjARR is indexed by account record number (the first reader column, later kjREC).
        ' Columns 2 and 3 hold cumulative debit and credit, 5 and 6 hold the last month's debit
        ' and credit, and 1 or 4 holds the balance on the account's own side.
        Dim kjARR(,) As Decimal
        ' Filled by the frm선입선출 dialog and read only at column 1, with row vsROW - 40, so only
        ' indices 0 to 5 are used.
        Dim kjARR이월(,) As Decimal
        Dim kjARR이전(,) As Decimal

        Dim vsROW As Integer
        Dim vsFL소계 As Boolean
        Dim j, VSCOL As Integer
        Dim svSUBTITLE As String
        Dim vsMONTH As Integer
        Dim kjREC As Integer
        Dim VSROWCOUNT As Integer
        Dim VSCOLUMNCOUNT As Integer
        Dim VS장비분류 As Integer

        ' Grand-total accumulators, each fed from exactly one kjARR column in the totals loop
        ' further down.
        Dim H154_SUM_GYE_BOGWANG As Decimal
        Dim H154_SUM_CA_BOGWANG As Decimal
        Dim H154_SUM_GYE_HOISAI As Decimal
        Dim H154_SUM_CA_HOISAI As Decimal
        Dim H154_SUM_GYE_JANTAK As Decimal
        Dim H154_SUM_CA_JANTAK As Decimal

        ' Returns before any form or connection exists, so a failed check leaves nothing to clean
        ' up.
        If MISUCHECK("", s당기시작월, Nothing) = False Then Exit Sub

        Dim vsCHA, vsDAE As String
        Dim sRearr(,) As Object
        Dim intSOJ As Integer
        Dim fr선입선출 As frm선입선출

        '전체
        frm인쇄 = New frmPRINT


        With frm인쇄
            'ㅇ필드타이틀
            .spFIELD = New String(,) {{"코드", xxPICGUM, "계정"},
                                      {"전기이월", xxPICGUM, "전기이월"},
                                      {"증가", xxPICGUM, "증가"},
                                      {"전기이월", "", ""},
                                      {"감소", xxPICGUM, "감소"},
                                      {"누계", xxPICGUM, "누계"},
                                      {"상각", xxPICGUM, "상각"}}

            .spEXTEND = New String(,) {}

            .Text = Me.Text
            .Title = Me.Text

            .c환경폭디폴트 = "|1543|1696|1508|1704|1643"
            .c환경폰트디폴트 = "돋움체,9,L,,24,9,25,25;돋움체,9,L,,24,9,25,25;돋움체,9,C,,24,9,25,25;돋움체,9,L,,24,9,25,25;돋움체,9,L,,24,9,25,25"

            ' Order matters: every column is right-aligned first, then the brought-forward column
            ' is overridden to centre.
            .fpS.Columns(0, .fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .fpS.Columns(.pos("금액_전기이월", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            .fpS.Columns(0, .fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType

            fp속성복사(frm인쇄.fpS, myfps, False)

        End With

        ' kjARR is sized to the upper bound of config.GURARR, so every account index the query
        ' returns must fall within it or the assignment below throws.
        VS장비분류 = config.GURARR.GetUpperBound(0)
        ReDim kjARR(VS장비분류, 6)

        ' sRearr rows 1 to 29 are report categories (row 0 is unused). Columns 1 to 6 accumulate
        ' the same six figures as kjARR, column 7 is the label and column 8 lists the
        ' two-character code prefixes that belong to the category. Column 10 = 1 means each
        ' matching account is also printed as its own detail row.
        ReDim sRearr(29, 10)

        VSCOLUMNCOUNT = 10
        VSROWCOUNT = 1400

        intSOJ = 1
        vsFL소계 = True
        svSUBTITLE = vsc & "" & STRZERO(LASTDAY(CTOD(YEAR4(vsc & ""))), 2)

        With frm인쇄
            .SubTitle = {YEAR4(vsc) & "년 - " & YEAR4(svSUBTITLE)}
        End With


        ' This overrides the defaults set above. Unchecked (intSOJ = 2) hides the category rows,
        ' but detail rows of categories flagged 1 still print.
        vsFL소계 = ck소계.Checked
        If vsFL소계 = True Then
            intSOJ = 1
        Else
            intSOJ = 2
        End If

        sRearr(1, 7) = "전산장비"
        sRearr(1, 8) = {"40", "41", "42", "43", "44", ""}
        sRearr(1, 10) = 0
        sRearr(2, 7) = "o.s.s"
        sRearr(2, 8) = {"13", ""}
        sRearr(2, 10) = 0

        sRearr(3, 7) = "기계장치"
        sRearr(3, 8) = {"40"}
        sRearr(3, 10) = 1
        sRearr(4, 7) = "비품"
        sRearr(4, 8) = {"41"}
        sRearr(4, 10) = 1
        sRearr(5, 7) = "시험/분석장비"
        sRearr(5, 8) = {"42", "", "", ""}
        sRearr(5, 10) = 0
        sRearr(6, 7) = "생산설비"
        sRearr(6, 8) = {"43"}
        sRearr(6, 10) = 1
        sRearr(7, 7) = "자동화설비"
        sRearr(7, 8) = {"44"}
        sRearr(7, 10) = 1
        sRearr(8, 7) = "건설중인자산"
        sRearr(8, 8) = {"51"}
        sRearr(8, 10) = 1
        sRearr(9, 7) = "정부보조금"
        sRearr(9, 8) = {"11"}
        sRearr(9, 10) = 1

        sRearr(10, 7) = "합계"
        ' Categories overlap: code "40" is in rows 1, 3, 10, 13, 23 and 27, so one account adds to
        ' every one of those subtotals. The grand total is built from kjARR separately, so this
        ' overlap does not inflate it.
        sRearr(10, 8) = {"40", "41"}
        sRearr(10, 10) = 0

        sRearr(11, 7) = "건설공사일시중지자산"
        sRearr(11, 8) = {"50"}
        sRearr(11, 10) = 1
        sRearr(12, 7) = "투자부동산"
        sRearr(12, 8) = {"45"}
        sRearr(12, 10) = 1

        sRearr(13, 7) = "유형자산"
        sRearr(13, 8) = {"11", "40", "41", "42", "43"}
        sRearr(13, 10) = 0

        sRearr(14, 7) = "운송장비"
        sRearr(14, 8) = {"28"}
        sRearr(14, 10) = 1

        sRearr(15, 7) = "COP블럭"
        sRearr(15, 8) = {"18"}
        sRearr(15, 10) = 1
        sRearr(16, 7) = "건설중인자산"
        sRearr(16, 8) = {"52"}
        sRearr(16, 10) = 1

        sRearr(17, 7) = "영업권"
        sRearr(17, 8) = {"19"}
        sRearr(17, 10) = 1
        sRearr(18, 7) = "사용권"
        sRearr(18, 8) = {"22"}
        sRearr(18, 10) = 1

        sRearr(19, 7) = "무형자산"
        sRearr(19, 8) = {"18", "19", "20", "22", "", "", "", "", "", "", ""}
        sRearr(19, 10) = 0

        sRearr(20, 7) = "임대보증금"
        sRearr(20, 8) = {"10", "", "", "", "", "", ""}
        sRearr(20, 10) = 0
        sRearr(21, 7) = "기타보증금"
        sRearr(21, 8) = {"11"}  '7/22 변경
        '현금 113-10
        '금전신탁 113-11
        '임차보증금 그대로( 120-35)
        sRearr(21, 10) = 1

        sRearr(22, 7) = "기타장기금융상품"
        sRearr(22, 8) = {"113-11"}
        sRearr(22, 10) = 1

        sRearr(23, 7) = "기타금융상품"
        sRearr(23, 8) = {"40", ""}
        sRearr(23, 10) = 1

        sRearr(24, 7) = "외화장기금융상품"
        sRearr(24, 8) = {"161-13", "", ""}
        sRearr(24, 10) = 1

        sRearr(25, 7) = "기타투자유가증권"
        sRearr(25, 8) = {"a", ""}
        sRearr(25, 10) = 0
        sRearr(26, 7) = "이연법인세자산"
        sRearr(26, 8) = {"n"}
        sRearr(26, 10) = 1

        sRearr(27, 7) = "비유동자산합계"
        sRearr(27, 8) = {"40"}
        sRearr(27, 10) = 1

        sRearr(28, 7) = ""
        sRearr(28, 8) = {""}
        sRearr(28, 10) = 1

        sRearr(29, 7) = ""
        sRearr(29, 8) = {""}
        sRearr(29, 10) = 1

        ReDim kjARR이월(5, 2)
        ReDim kjARR이전(5, 2)

        ' Months 1 through vsMONTH are summed below; for example, with vsMONTH = 3, months 01 to
        ' 03 go into columns 2 and 3, and month 03 alone into columns 5 and 6.
        vsMONTH = MONTH(CTOD(YEAR4(vsc & "")))

        ' The connection is opened before the dialog because frm선입선출 receives it. When the dialog
        ' is cancelled, the connection is closed and the cursor restored before leaving.
        vConn = New OleDbConnection(config.ConnStr)
        vConn.Open()
        Try

        If config.svFACC_JEGO = 3 Then
            fr선입선출 = New frm선입선출(vConn, drLEFT(vsc, 2) & "", drLEFT(vsc, 2) & "", kjARR이월, True)
            If fr선입선출.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                kjARR이월 = fr선입선출.GIARR
                fr선입선출.Dispose()
            Else
                fr선입선출.Dispose()
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Exit Sub
            End If
        End If

        ' cmd회계 and rd회계 are fields of the form, not locals, so they are reused across calls.
        cmd회계 = vConn.CreateCommand()
        cmd회계.CommandText = "" & drLEFT(vsc, 2) & ""
        rd회계 = cmd회계.ExecuteReader()

        While rd회계.Read()
            vsROW = CInt(rd회계(""))
            ' The opening value seeds the debit or credit column according to the account's side.
            ' Example for a debit-side account: opening 100, monthly debits 30, monthly credits 10
            ' give column 2 = 130, column 3 = 10 and balance column 1 = 120.
            If isCHA(vsROW) Then
                kjARR(vsROW, 2) = CDec(rd회계(""))
            Else
                kjARR(vsROW, 3) = CDec(rd회계(""))
            End If

            For j = 1 To vsMONTH
                vsCHA = "" & STRZERO(j, 2)
                vsDAE = "" & STRZERO(j, 2)
                ' The reader values are added to Decimal through late binding, one month at a
                ' time.
                kjARR(vsROW, 2) += rd회계(vsCHA)
                kjARR(vsROW, 3) += rd회계(vsDAE)
                If j = vsMONTH Then
                    kjARR(vsROW, 5) += rd회계(vsCHA)
                    kjARR(vsROW, 6) += rd회계(vsDAE)
                End If
            Next

            If isCHA(vsROW) Then
                kjARR(vsROW, 1) = kjARR(vsROW, 2) - kjARR(vsROW, 3)
            Else
                kjARR(vsROW, 4) = kjARR(vsROW, 3) - kjARR(vsROW, 2)
            End If

            ' In stock mode, codes 40 to 45 are folded into row 40: each row adds its kjARR이월
            ' figure to row 40's columns 1 and 2 and clears its own columns 3 to 6. Row 40 must be
            ' read before 41 to 45, because reading 40 resets row 40 and would discard what was
            ' already added. Example: figures 10 and 20 for rows 40 and 41 leave kjARR(40, 1) =
            ' kjARR(40, 2) = 30.
            If config.svFACC_JEGO = 3 And (vsROW >= 40 And vsROW <= 45) Then
                If vsROW = 40 Then
                    kjARR(40, 1) = 0
                    kjARR(40, 2) = 0
                End If
                kjARR(40, 1) += kjARR이월(vsROW - 40, 1)
                kjARR(vsROW, 5) = 0
                kjARR(40, 2) += kjARR이월(vsROW - 40, 1)
                kjARR(vsROW, 3) = 0
                kjARR(vsROW, 6) = 0
                kjARR(vsROW, 4) = 0
            End If
        End While

        ' The reader is closed before its connection; everything below works only on the in-memory
        ' arrays.
        Finally
            If rd회계 IsNot Nothing Then rd회계.Close()
            vConn.Close()
        End Try

        '코드별 증감 금액 산정
        For VSROW = 10 To VS장비분류
            kjREC = config.GURARR인덱스정렬(VSROW)
            VSLINE = drLEFT(config.GURARR(kjREC), 2)
            For j = 1 To sRearr.GetUpperBound(0)

                If Array.IndexOf(sRearr(j, 8), VSLINE) > -1 Then
                    '해당되는 계정
                    For VSCOL = 1 To 6
                        sRearr(j, VSCOL) += kjARR(kjREC, VSCOL)
                    Next
                End If

            Next

        Next


        ' The grand total walks record indices directly rather than sorted order. It skips rows
        ' whose columns 1 to 4 are all zero, so a row with only last-month figures (columns 5 and
        ' 6) is left out of the total.
        For VSROW = 10 To VS장비분류
            If kjARR(VSROW, 1) = 0 And kjARR(VSROW, 2) = 0 And kjARR(VSROW, 3) = 0 And kjARR(VSROW, 4) = 0 Then
            Else
                H154_SUM_GYE_HOISAI += kjARR(VSROW, 1)
                H154_SUM_CA_HOISAI += kjARR(VSROW, 2)
                H154_SUM_GYE_JANTAK += kjARR(VSROW, 3)
                H154_SUM_CA_JANTAK += kjARR(VSROW, 4)
                H154_SUM_GYE_BOGWANG += kjARR(VSROW, 5)
                H154_SUM_CA_BOGWANG += kjARR(VSROW, 6)
            End If
        Next

        ' The grid is emptied first, because every row below is appended by increasing RowCount.
        frm인쇄.fpS.RowCount = 0

        For VSROW = 1 To sRearr.GetUpperBound(0)
            ' Category row: subtotal column 1 goes to "계정", and the label from column 7 goes to
            ' "수량_누계".
            If intSOJ <> 2 Then '전체
                frm인쇄.fpS.RowCount += 1
                n현재행 = frm인쇄.fpS.RowCount - 1

                '항목 있고 합계도 계산했으면...
                frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("계정", True)).Text = TRG(sRearr(VSROW, 1), xxPICGUM)
                frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_전기이월", True)).Text = TRG(sRearr(VSROW, 5), xxPICGUM) '금액_전기이월
                frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("수량_증가", True)).Text = TRG(sRearr(VSROW, 2), xxPICGUM)
                frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("수량_누계", True)).Text = CStr(sRearr(VSROW, 7))
                frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_증가", True)).Text = TRG(sRearr(VSROW, 3), xxPICGUM)
                frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_당기상각", True)).Text = TRG(sRearr(VSROW, 6), xxPICGUM)
                frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_차기이월", True)).Text = TRG(sRearr(VSROW, 4), xxPICGUM)

                ' Row 1 gets only a bottom border. Rows 10, 13 and 19, the 합계, 유형자산 and 무형자산
                ' lines, are boxed above and below.
                If VSROW = 1 Or VSROW = 10 Or VSROW = 13 Or VSROW = 19 Then
                    If VSROW = 1 Then
                        frm인쇄.fpS.Cells(CInt(n현재행), 0, CInt(n현재행), frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
                    Else
                        frm인쇄.fpS.Cells(CInt(n현재행), 0, CInt(n현재행), frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, util_Farpoint.BottomBorder)
                    End If
                End If
            End If

            ' Detail rows follow their category in sorted account order. A row is dropped only
            ' when all six columns are zero, which is a stricter test than the grand total uses.
            ' The account name comes from GURSTR_Full.
            If sRearr(VSROW, 10) = 1 Then
                For j = 10 To config.GURARR.GetUpperBound(0)
                    kjREC = config.GURARR인덱스정렬(j)
                    VSLINE = drLEFT(config.GURARR(kjREC), 2)
                    If Array.IndexOf(sRearr(VSROW, 8), VSLINE) > -1 Then

                        If kjARR(kjREC, 1) = 0 And kjARR(kjREC, 2) = 0 And kjARR(kjREC, 3) = 0 And kjARR(kjREC, 4) = 0 And kjARR(kjREC, 5) = 0 And kjARR(kjREC, 6) = 0 Then
                        Else

                            frm인쇄.fpS.RowCount += 1
                            n현재행 = frm인쇄.fpS.RowCount - 1

                            '항목 있고 합계도 계산했으면...
                            frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("계정", True)).Text = TRG(kjARR(kjREC, 1), xxPICGUM)
                            frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_전기이월", True)).Text = TRG(kjARR(kjREC, 5), xxPICGUM) '금액_전기이월
                            frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("수량_증가", True)).Text = TRG(kjARR(kjREC, 2), xxPICGUM)
                            frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("수량_누계", True)).Text = GURSTR_Full(kjREC)
                            frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_증가", True)).Text = TRG(kjARR(kjREC, 3), xxPICGUM)
                            frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_당기상각", True)).Text = TRG(kjARR(kjREC, 6), xxPICGUM)
                            frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_차기이월", True)).Text = TRG(kjARR(kjREC, 4), xxPICGUM)

                        End If

                    End If
                Next j

            End If
        Next

        '합계
        frm인쇄.fpS.RowCount += 1
        ' The closing total row gets only a top border, and its label cell is a single space.
        n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(CInt(n현재행), 0, CInt(n현재행), frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("계정", True)).Text = TRG(H154_SUM_GYE_HOISAI, xxPICGUM)
        frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_전기이월", True)).Text = TRG(H154_SUM_GYE_BOGWANG, xxPICGUM)
        frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("수량_증가", True)).Text = TRG(H154_SUM_CA_HOISAI, xxPICGUM)
        frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("수량_누계", True)).Text = " "
        frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_증가", True)).Text = TRG(H154_SUM_GYE_JANTAK, xxPICGUM)
        frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_당기상각", True)).Text = TRG(H154_SUM_CA_BOGWANG, xxPICGUM)
        frm인쇄.fpS.Cells(CInt(n현재행), frm인쇄.pos("금액_차기이월", True)).Text = TRG(H154_SUM_CA_JANTAK, xxPICGUM)

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' If the setting reads 0, the preview opens as an MDI child of the main form; otherwise it
        ' opens as a standalone window.
        If cfg숫자("자동입력", "2010년대", "") = 0 Then frm인쇄.MdiParent = config.n메인폼
        config.al독립폼.Add(New Object() {frm인쇄, ""})
        frm인쇄.Show()

    End Sub

End Class
