Option Strict Off
Option Explicit On
Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds and fills the stock ledger for the layout picked in cb양식. It first defines frm출력's
    ''' columns in spFIELD: layout 1 reads them from a saved configuration string, and the other
    ''' layouts use a fixed three-column table. It then calls fp정의 to build the grid. Next it opens
    ''' one OleDb connection and runs its steps in a fixed order: optional valuation (CSUNIB),
    ''' carried-over balances (abub), ordinary transactions (abud), production transactions (abuf),
    ''' abug, and finally a routine chosen per layout. A failed step or an empty grid closes the
    ''' connection and leaves early. Only a full run adds the totals and sets is작업완료.
    ''' </summary>
    Private Sub F재고장부작성()

        ' The caption comes from a양식목록's entry for the selected layout, starting at character 4.
        ' The large length covers the rest of the entry. Layouts 1 and 14 overwrite this caption
        ' later, and every other layout keeps it.
        frm출력.Text = SUBS(a양식목록(cb양식.SelectedIndex), 4, 10000000)
        frm출력.Title = frm출력.Text


        '양식, 칼럼정보, 조건셋팅 
        Select Case cb양식.SelectedIndex + 1
            ' The case values are SelectedIndex + 1, so layouts are numbered from 1. Indexes that
            ' give 5, 6 or 10 fall through to Case Else, and layout 8 is refused outright.
            Case 1
                ' a필드정의 is the column catalogue. a필드정의(0, 0) is the configuration key read next.
                ' Each later row supplies catalogue columns 2, 3 and 4 for one field.
                a필드정의 = FreeFormUtil.F048_품목수불현황()
                ' tmp is the saved column-layout string. It is empty when nothing has been stored
                ' under that key.
                Dim tmp As String = cfgRead("폼", CStr(a필드정의(0, 0)), "")


                ' The first two characters hold the column count. When they read as zero, the key
                ' text a필드정의(0, 0) is used as the layout string itself.
                If drVAL(SUBS(tmp, 1, 2), True) = 0 Then tmp = CStr(a필드정의(0, 0))

                With frm출력
                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ""

                    ' A non-empty configured title wins and is trimmed. Otherwise the title is
                    ' derived from the form's own Text through STRT.
                    If cfgRead("폼", "", "") <> "" Then
                        .Text = TRIM(cfgRead("폼", "", ""))
                    Else
                        .Text = STRT(Text, "", "")
                    End If
                    .Title = .Text

                    '칼럼셋팅 
                    Dim fc As Integer = drVAL(SUBS(tmp, 1, 2), True)
                    ' When CHK_FORM returns 0, the layout string fails its check against the
                    ' catalogue's upper bound. The method then leaves before any database work is
                    ' done.
                    If CHK_FORM(fc, a필드정의.GetUpperBound(0), tmp, "") = 0 Then
                        Me.Cursor = Cursors.Arrow
                        작업모드설정(0)
                        Exit Sub
                    End If

                    Dim fcnt As Integer, idx As Integer
                    ' Each of the fc fields gets five slots, where the fixed layouts below use
                    ' three.
                    ReDim .spFIELD(fc - 1, 4)
                    For fcnt = 1 To fc
                        ' Field n's two-digit catalogue index starts at character 4n-1. With fc =
                        ' 3, the indexes are read at characters 3, 7 and 11, so entries are four
                        ' characters apart after the count.
                        idx = drVAL(SUBS(tmp, 4 * fcnt - 1, 2), True)
                        ' Slots 0 and 3 both take catalogue column 3, slot 1 takes column 2, slot
                        ' 2 takes column 4, and slot 4 keeps idx - 1.
                        .spFIELD(fcnt - 1, 0) = a필드정의(idx, 3)
                        .spFIELD(fcnt - 1, 1) = a필드정의(idx, 2)
                        .spFIELD(fcnt - 1, 2) = a필드정의(idx, 4)
                        .spFIELD(fcnt - 1, 3) = a필드정의(idx, 3)
                        .spFIELD(fcnt - 1, 4) = idx - 1
                    Next

                    ' Only layout 1 calls F항목변경값불러오기. It does so after spFIELD is complete and
                    ' before the grid is built.
                    .F항목변경값불러오기("제고", 0)
                    ' Every layout sets spEXTEND from F출력칼럼표() before calling fp정의, so the grid is
                    ' built with both the field table and the extension.
                    .spEXTEND = F출력칼럼표()

                    ' The grid must exist before the pos lookups below, which find columns by
                    ' field name.
                    .fp정의(True, True)

                    ' pos with False returns -1 when the column is absent, which skips the rename.
                    ' The header text is replaced only when cfgFPHANG1 is not blank. The next two
                    ' checks follow the same pattern for the other balance columns.
                    If .pos("잔고수량", False) > -1 AndAlso cfgFPHANG1.Trim <> "" Then _
                        .fpS.ColumnHeader.Cells(0, .pos("잔고수량", 1)).Text = cfgFPHANG1

                    If .pos("제품잔고수량", False) > -1 AndAlso cfgFPHANG2.Trim <> "" Then _
                        .fpS.ColumnHeader.Cells(0, .pos("제품잔고수량", 1)).Text = cfgFPHANG2

                    If .pos("PP잔고수량", False) > -1 AndAlso cfgFPHANG3.Trim <> "" Then _
                        .fpS.ColumnHeader.Cells(0, .pos("PP잔고수량", 1)).Text = cfgFPHANG3

                    ' Every layout ends by clearing the width default and setting the font default
                    ' to twenty spaces, after fp정의 has run.
                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case 2  '제조용수불현황 
                With frm출력
                    ' Each table row is one field: column 0 is the field name and columns 1 and 2
                    ' are its header texts. The bounds (14, 2) give 15 fields. The first rows
                    ' carry empty header texts.
                    Dim 포맷정의(14, 2) As String
                    포맷정의(0, 0) = "전기누계수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기누계수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "전기누계생산수입수량" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "전기누계생산수입금액" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""

                    포맷정의(4, 0) = "입고수입수량" : 포맷정의(4, 1) = xxPICEA : 포맷정의(4, 2) = "당월"
                    포맷정의(5, 0) = "입고수입금액" : 포맷정의(5, 1) = xxPICEA : 포맷정의(5, 2) = "당월"
                    포맷정의(6, 0) = "누계입고수입수량" : 포맷정의(6, 1) = xxPICEA : 포맷정의(6, 2) = "누계"
                    포맷정의(7, 0) = "누계입고수입금액" : 포맷정의(7, 1) = xxPICEA : 포맷정의(7, 2) = "누계"
                    포맷정의(8, 0) = "내수입고수량" : 포맷정의(8, 1) = xxPICEA : 포맷정의(8, 2) = "누계"

                    포맷정의(9, 0) = "당월출고수량" : 포맷정의(9, 1) = xxPICGUM : 포맷정의(9, 2) = "당월"
                    포맷정의(10, 0) = "당월출고금액" : 포맷정의(10, 1) = xxPICGUM : 포맷정의(10, 2) = "당월"
                    포맷정의(11, 0) = "누계출고수량" : 포맷정의(11, 1) = xxPICGUM : 포맷정의(11, 2) = "누계"
                    포맷정의(12, 0) = "누계출고금액" : 포맷정의(12, 1) = xxPICGUM : 포맷정의(12, 2) = "누계"
                    포맷정의(13, 0) = "내수출고수량" : 포맷정의(13, 1) = xxPICGUM : 포맷정의(13, 2) = "누계"
                    포맷정의(14, 0) = "전기이월금액" : 포맷정의(14, 1) = xxPICGUM : 포맷정의(14, 2) = "누계"
                    ' The whole table replaces spFIELD, so these layouts use three slots per field
                    ' instead of layout 1's five.
                    .spFIELD = 포맷정의
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case 3 '사용계약상품불량현황 
                With frm출력
                    ' This layout defines 20 fields with bounds (19, 2). Some rows reuse the field
                    ' name as header text.
                    Dim 포맷정의(19, 2) As String
                    포맷정의(0, 0) = "전기이월수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기이월불량수량" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "전기이월생산수입수량" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "전기이월생산불량수량" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""

                    포맷정의(4, 0) = "전기이월" : 포맷정의(4, 1) = "전기이월잔고수량" : 포맷정의(4, 2) = ""
                    포맷정의(5, 0) = "금액" : 포맷정의(5, 1) = "금액" : 포맷정의(5, 2) = "금액"
                    포맷정의(6, 0) = "입고수입수량" : 포맷정의(6, 1) = xxPIC박스 : 포맷정의(6, 2) = "수입"
                    포맷정의(7, 0) = "입고수입금액" : 포맷정의(7, 1) = xxPICEA : 포맷정의(7, 2) = "금액"
                    포맷정의(8, 0) = "입고불량수량" : 포맷정의(8, 1) = "입고불량수량" : 포맷정의(8, 2) = "불량"
                    포맷정의(9, 0) = "입고불량금액" : 포맷정의(9, 1) = xxPIC박스 : 포맷정의(9, 2) = "수입"
                    포맷정의(10, 0) = "누계입고수입수량" : 포맷정의(10, 1) = xxPICEA : 포맷정의(10, 2) = "금액"
                    포맷정의(11, 0) = "금액" : 포맷정의(11, 1) = "금액" : 포맷정의(11, 2) = "누계"
                    포맷정의(12, 0) = "누계입고불량수량" : 포맷정의(12, 1) = xxPIC박스 : 포맷정의(12, 2) = "수입"
                    포맷정의(13, 0) = "누계입고불량금액" : 포맷정의(13, 1) = xxPICEA : 포맷정의(13, 2) = "금액"
                    포맷정의(14, 0) = "출고수입수량" : 포맷정의(14, 1) = "출고수입수량" : 포맷정의(14, 2) = "출고수입"
                    포맷정의(15, 0) = "출고수입금액" : 포맷정의(15, 1) = xxPIC박스 : 포맷정의(15, 2) = "수입"
                    포맷정의(16, 0) = "출고불량수량" : 포맷정의(16, 1) = xxPICEA : 포맷정의(16, 2) = "금액"
                    포맷정의(17, 0) = "출고불량금액" : 포맷정의(17, 1) = "출고불량금액" : 포맷정의(17, 2) = "출고불량금액"
                    포맷정의(18, 0) = "누계출고수입수량" : 포맷정의(18, 1) = xxPIC박스 : 포맷정의(18, 2) = "수입"
                    포맷정의(19, 0) = "누계출고불분수량" : 포맷정의(19, 1) = xxPICEA : 포맷정의(19, 2) = "금액"
                    .spFIELD = 포맷정의

                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With
            Case 4
                With frm출력
                    ' This layout defines 15 fields, including separate production and import
                    ' rows.
                    Dim 포맷정의(14, 2) As String
                    포맷정의(0, 0) = "전기누계수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기누계수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "전기누계생산수입수량" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "전기누계생산수입금액" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""
                    포맷정의(4, 0) = "전기누계내수수입수량" : 포맷정의(4, 1) = "" : 포맷정의(4, 2) = ""

                    포맷정의(5, 0) = "입고수입수량" : 포맷정의(5, 1) = xxPICEA : 포맷정의(5, 2) = "당월"
                    포맷정의(6, 0) = "입고수입금액" : 포맷정의(6, 1) = xxPICEA : 포맷정의(6, 2) = "당월"
                    포맷정의(7, 0) = "누계입고수입수량" : 포맷정의(7, 1) = xxPICEA : 포맷정의(7, 2) = "누계"
                    포맷정의(8, 0) = "누계입고수입금액" : 포맷정의(8, 1) = xxPICEA : 포맷정의(8, 2) = "누계"
                    포맷정의(9, 0) = "내수입고수량" : 포맷정의(9, 1) = xxPICGUM : 포맷정의(9, 2) = "당월"

                    포맷정의(10, 0) = "생산입고수입수량" : 포맷정의(10, 1) = xxPICGUM : 포맷정의(10, 2) = ""
                    포맷정의(11, 0) = "생산입고수입금액" : 포맷정의(11, 1) = xxPICPR : 포맷정의(11, 2) = ""
                    포맷정의(12, 0) = "수입입고수입수량" : 포맷정의(12, 1) = xxPICPR : 포맷정의(12, 2) = ""
                    포맷정의(13, 0) = "수입입고수입금액" : 포맷정의(13, 1) = xxPICPR : 포맷정의(13, 2) = ""

                    포맷정의(14, 0) = "당월출고수량" : 포맷정의(14, 1) = xxPICGUM : 포맷정의(14, 2) = "당월"
                    .spFIELD = 포맷정의
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With
            Case 7 '품목수불현황 보완 
                With frm출력
                    ' This layout defines 12 fields, each with a quantity row and an amount row
                    ' for carried-over, monthly, cumulative and domestic figures.
                    Dim 포맷정의(11, 2) As String
                    포맷정의(0, 0) = "전기이월수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기이월수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "전기이월신세계단가" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "전기이월신세계금액" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""


                    포맷정의(4, 0) = "당월입고수입수량" : 포맷정의(4, 1) = xxPICEA : 포맷정의(4, 2) = "당월"
                    포맷정의(5, 0) = "당월입고수입금액" : 포맷정의(5, 1) = xxPICGUM : 포맷정의(5, 2) = "당월"
                    포맷정의(6, 0) = "당월입고신세계단가" : 포맷정의(6, 1) = xxPICEA : 포맷정의(6, 2) = "당월"
                    포맷정의(7, 0) = "당월입고신세계금액" : 포맷정의(7, 1) = xxPICGUM : 포맷정의(7, 2) = "당월"
                    포맷정의(8, 0) = "누계입고수입수량" : 포맷정의(8, 1) = xxPICEA : 포맷정의(8, 2) = "누계"
                    포맷정의(9, 0) = "누계입고수입금액" : 포맷정의(9, 1) = xxPICGUM : 포맷정의(9, 2) = "누계"
                    포맷정의(10, 0) = "내수입고수량" : 포맷정의(10, 1) = xxPICEA : 포맷정의(10, 2) = "누계"
                    포맷정의(11, 0) = "내수입고금액" : 포맷정의(11, 1) = xxPICGUM : 포맷정의(11, 2) = "누계"
                    .spFIELD = 포맷정의
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case 8 '품목별수불부(전사) 
                ' Layout 8 is refused with a SIGN message, and frm출력 is disposed. Unlike the other
                ' early exits, this path does not call 작업모드설정(0).
                Me.Cursor = Cursors.Arrow
                SIGN("데이타양식 기능 사용 금지", 2, "", True, False, True)
                frm출력.Dispose()

                Exit Sub

            Case 9
                '상품수불(유통)
                With frm출력
                    ' This layout defines 13 fields covering carried-over, monthly and cumulative
                    ' receipts and issues.
                    Dim 포맷정의(12, 2) As String
                    포맷정의(0, 0) = "전기이월수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기이월수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "당월입고수입수량" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "당월입고수입금액" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""
                    포맷정의(4, 0) = "당월입고불량수량" : 포맷정의(4, 1) = xxPICEA : 포맷정의(4, 2) = "당월"
                    포맷정의(5, 0) = "당월입고불량금액" : 포맷정의(5, 1) = xxPICGUM : 포맷정의(5, 2) = "당월"
                    포맷정의(6, 0) = "누계입고수입수량" : 포맷정의(6, 1) = xxPICEA : 포맷정의(6, 2) = "누계"
                    포맷정의(7, 0) = "누계입고수입금액" : 포맷정의(7, 1) = xxPICGUM : 포맷정의(7, 2) = "누계"
                    포맷정의(8, 0) = "누계입고불량수량" : 포맷정의(8, 1) = xxPICEA : 포맷정의(8, 2) = "누계"
                    포맷정의(9, 0) = "누계입고불량금액" : 포맷정의(9, 1) = xxPICGUM : 포맷정의(9, 2) = "누계"
                    포맷정의(10, 0) = "당월출고수입수량" : 포맷정의(10, 1) = xxPICEA : 포맷정의(10, 2) = "당월"
                    포맷정의(11, 0) = "당월출고수입금액" : 포맷정의(11, 1) = xxPICGUM : 포맷정의(11, 2) = "당월"
                    포맷정의(12, 0) = "누계출고수입수량" : 포맷정의(12, 1) = xxPICEA : 포맷정의(12, 2) = "누계"
                    .spFIELD = 포맷정의
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case 11

                With frm출력
                    ' This layout defines 10 fields, with separate production, receipt and
                    ' maintenance quantity rows.
                    Dim 포맷정의(9, 2) As String
                    포맷정의(0, 0) = "전기이월수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기이월수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "일별식별자" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "일별항목명" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""
                    포맷정의(4, 0) = "전기이월잔고수량" : 포맷정의(4, 1) = xxPICPR : 포맷정의(4, 2) = ""
                    포맷정의(5, 0) = "당월입고수입수량" : 포맷정의(5, 1) = xxPICEA : 포맷정의(5, 2) = ""
                    포맷정의(6, 0) = "입고수입생산수량" : 포맷정의(6, 1) = xxPICEA : 포맷정의(6, 2) = ""
                    포맷정의(7, 0) = "입고수입입고수량" : 포맷정의(7, 1) = xxPICEA : 포맷정의(7, 2) = ""
                    포맷정의(8, 0) = "입고수입정비수량" : 포맷정의(8, 1) = xxPICEA : 포맷정의(8, 2) = ""
                    포맷정의(9, 0) = "당월출고수입수량" : 포맷정의(9, 1) = xxPICGUM : 포맷정의(9, 2) = ""

                    .spFIELD = 포맷정의

                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)
                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case 12
                With frm출력
                    ' This layout defines 9 fields. Layout 13 shares its first eight rows but has
                    ' no issue-quantity row.
                    Dim 포맷정의(8, 2) As String
                    포맷정의(0, 0) = "전기누계수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기누계수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "제품계수입수량" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "제품계수입금액" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""

                    포맷정의(4, 0) = "입고수입수량" : 포맷정의(4, 1) = xxPICEA : 포맷정의(4, 2) = "당월"
                    포맷정의(5, 0) = "입고수입금액" : 포맷정의(5, 1) = xxPICEA : 포맷정의(5, 2) = "당월"
                    포맷정의(6, 0) = "내수입고수량" : 포맷정의(6, 1) = xxPICEA : 포맷정의(6, 2) = "누계"
                    포맷정의(7, 0) = "기타입고" : 포맷정의(7, 1) = xxPICEA : 포맷정의(7, 2) = "누계"

                    포맷정의(8, 0) = "당월출고수량" : 포맷정의(8, 1) = xxPICEA : 포맷정의(8, 2) = "당월"
                    .spFIELD = 포맷정의
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case 13
                With frm출력
                    ' This layout defines 8 fields. It matches layout 12 without the final issue
                    ' row.
                    Dim 포맷정의(7, 2) As String
                    포맷정의(0, 0) = "전기누계수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "전기누계수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "제품계수입수량" : 포맷정의(2, 1) = "" : 포맷정의(2, 2) = ""
                    포맷정의(3, 0) = "제품계수입금액" : 포맷정의(3, 1) = "" : 포맷정의(3, 2) = ""

                    포맷정의(4, 0) = "입고수입수량" : 포맷정의(4, 1) = xxPICEA : 포맷정의(4, 2) = "당월"
                    포맷정의(5, 0) = "입고수입금액" : 포맷정의(5, 1) = xxPICEA : 포맷정의(5, 2) = "당월"
                    포맷정의(6, 0) = "내수입고수량" : 포맷정의(6, 1) = xxPICEA : 포맷정의(6, 2) = "누계"
                    포맷정의(7, 0) = "기타입고" : 포맷정의(7, 1) = xxPICEA : 포맷정의(7, 2) = "누계"
                    .spFIELD = 포맷정의
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case 14

                ' A fixed caption replaces the one set from a양식목록 at the start.
                frm출력.Text = "미리보기 원장"
                frm출력.Title = frm출력.Text

                With frm출력
                    Dim 포맷정의(7, 2) As String
                    포맷정의(0, 0) = "미리보기수입수량" : 포맷정의(0, 1) = "" : 포맷정의(0, 2) = ""
                    포맷정의(1, 0) = "미리보기수입금액" : 포맷정의(1, 1) = "" : 포맷정의(1, 2) = ""
                    포맷정의(2, 0) = "미리보기제품수입금액" : 포맷정의(2, 1) = "제품수입금액" : 포맷정의(2, 2) = "OO원"
                    포맷정의(3, 0) = "미리보기내수입수량" : 포맷정의(3, 1) = "내수입수량" : 포맷정의(3, 2) = "OOBOX"
                    포맷정의(4, 0) = "미리보기A당월출고금액" : 포맷정의(4, 1) = "매출원가" : 포맷정의(4, 2) = "OO원"
                    포맷정의(5, 0) = "미리보기A번째수입수량" : 포맷정의(5, 1) = "A번째수입수량" : 포맷정의(5, 2) = "OOBOX"
                    포맷정의(6, 0) = "미리보기B잔고증가입수량" : 포맷정의(6, 1) = "수입" : 포맷정의(6, 2) = ""
                    포맷정의(7, 0) = "미리보기B잔고증가입금액" : 포맷정의(7, 1) = "입금액" : 포맷정의(7, 2) = ""
                    .spFIELD = 포맷정의
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True, True)

                    .c환경폭디폴트 = ""
                    .c환경폰트디폴트 = ASPACE("", 20) & ""
                End With

            Case Else
                ' An undefined layout disposes frm출력, calls 작업모드설정(0) and shows a message before any
                ' connection is opened.
                Me.Cursor = Cursors.Arrow
                frm출력.Dispose()
                작업모드설정(0)
                MsgBox("양식이 정의되지않았습니다 ")
                Exit Sub
        End Select
        ' abls combines the two-character prefix of ablo with a fixed suffix. init_Pos() runs once the
        ' layout is fixed and before the database is opened.
        abls = drLEFT(ablo, 2) & "품목수불"
        init_Pos()

        '********************************
        '***    Data Processing       ***
        '********************************
        Dim conOLE As New OleDb.OleDbConnection(ConnStr)
        ' One connection serves every loading step. Each exit path below closes it explicitly.
        conOLE.Open()

        ' Valuation runs only when the checkbox is ticked. CSUNIB is built with the connection,
        ' ablo and ablp, and its is오류발생 flag aborts the whole run.
        If ck재고금액평가.Checked Then '이월금액계산 
            lb안내.Text = "미결단가계산중"
            o수불계산 = New CSUNIB(conOLE, ablo, ablp)
            If o수불계산.is오류발생 Then
                Me.Cursor = Cursors.Arrow
                conOLE.Close()
                작업모드설정(0)
                Exit Sub
            End If
        End If

        lb안내.Text = "전기이월"
        ' subf_자료로드 returning 0 ends the run in the same way as a failed valuation.
        If subf_자료로드(conOLE, frm출력) = 0 Then
            Me.Cursor = Cursors.Arrow
            conOLE.Close()
            작업모드설정(0)
            Exit Sub
        End If


        Me.Cursor = Cursors.Arrow
        Dim CNT As Integer
        ' The progress maximum starts as an estimate. It is raised or lowered after each stage as
        ' real row counts become known, and n진행바 is reset to 0 before loading starts.
        PBar1.Maximum = dt품목.Rows.Count() * 3 + ably.Rows.Count()
        n진행바 = 0
        lb안내.Text = "일반거래"
        If JEGO_OUT_PRINT(conOLE, frm출력) = 0 Then
            Me.Cursor = Cursors.Arrow
            conOLE.Close()
            작업모드설정(0)
            Exit Sub
        End If
        ' Worked example: with 100 rows in dt품목 and 20 in ably, the first estimate is 320. If JEGO_OUT_PRINT
        ' leaves 50 grid rows, the maximum becomes 100 + 20 + 100 = 220.
        CNT = dt품목.Rows.Count()
        PBar1.Maximum = CNT + ably.Rows.Count() + frm출력.fpS.RowCount * 2
        lb안내.Text = "제조거래"
        ' JEGODAY_CALC's result is not checked, so production loading never aborts the run.
        JEGODAY_CALC(conOLE)
        CNT = CNT + ably.Rows.Count()
        PBar1.Maximum = CNT + frm출력.fpS.RowCount * 2
        ' tmpCnt records the grid row count before JEGODAY_RESET runs. CNT therefore grows by the rows
        ' present before that step, while the new maximum uses the current count.
        Dim tmpCnt As Integer = frm출력.fpS.RowCount
        lb안내.Text = "재고평가"
        JEGODAY_RESET()
        CNT = CNT + tmpCnt
        PBar1.Maximum = CNT + frm출력.fpS.RowCount
        lb안내.Text = "지급금 계산및 디비구축"
        ' The final routine is chosen with the same one-based index as the layout setup. Layouts 8
        ' and undefined indexes have already exited, so they never reach here.
        Select Case cb양식.SelectedIndex + 1
            Case 1
                F행재계산(conOLE)
            Case 2
                재고올림기간(conOLE)
            Case 3
                재고조회(conOLE)
            Case 4
                재고과부족조회(conOLE)
            Case 7
                prnBF4(conOLE)
            Case 9
                prnBF사업자회계(conOLE)
            Case 11
                prnBF사업자(conOLE)
            Case 12
                prnBF출력2(conOLE)
            Case 13
                prnBF소비자(conOLE)
            Case 14
                SHOW자료(conOLE)
        End Select

        ' The connection is closed before the empty check, so both the empty path and the success
        ' path leave it closed.
        conOLE.Close()

        ' A grid with no rows after every step ends with 작업모드설정(0), a message and disposal of frm출력.
        If frm출력.fpS.RowCount = 0 Then
            작업모드설정(0)

            Me.Cursor = Cursors.Arrow
            SIGN("해당거래가 존재하지않습니다", 2, "", True, False, True)
            frm출력.Dispose()
            Exit Sub
        End If

        ' The subtotal, one-row subtotal and subtotals-only options come straight from the
        ' checkboxes. The grand-total row is labelled "합계".
        frm출력.P합계표시(ck소계.Checked, False, "합계", 0, ck한건소계표시.Checked, 1, ck소계만출력.Checked)    '소계와 총합계 표시 
        ' is작업완료 becomes True only on this path, after the data has loaded and the totals have been
        ' added.
        is작업완료 = True

    End Sub
End Class
