Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report in one pass. It chooses the grid layout from cb양식, opens an OLE DB
    ''' connection and, when valuation is on, prepares a CSUNIB over the period ablo to ablp. It
    ''' counts the rows, runs the sql품목수불 query and filters each row. F행자료읽기 fills the per-row fields
    ''' that are then written to frm출력's grid. Finally it trims the grid and shows totals. Every
    ''' early exit restores the cursor and calls 작업모드설정(False), and is작업완료 stays unset.
    ''' </summary>
    Private Sub JeFORMPRINT2()
        Dim nSQL As String
        Dim i As Integer, j As Integer, cnt As Integer, k As Integer
        Dim a금액 As Decimal, cnt금액 As Decimal, a출력 As Decimal

        Dim snDATE As String

        Dim IsOK As Boolean
        Dim item As Integer
        Dim nStartdate As String

        Dim cn As OleDbConnection
        Dim myReader As OleDbDataReader = Nothing

        Dim fldcfg As String
        Dim i필드 As Integer

        With frm출력
            ' The title is the selected a양식목록 entry from its fourth character on. The very large
            ' length takes the rest of the string.
            .Text = util.SUBS(a양식목록(cb양식.SelectedIndex), 4, 10000000)
            .Title = .Text

            ' SelectedIndex is zero-based, so the first form maps to Case 1. Any other index
            ' leaves spFIELD as it was before this call.
            Select Case cb양식.SelectedIndex + 1
                Case 1
                    a필드정의 = FreeFormUtil.F048_품목수불현황
                    ' The field configuration is read from settings, with a필드정의(0,0) as the
                    ' default. If its leading two-character count parses to 0 (blank or
                    ' non-numeric), the default layout a필드정의(0,0) is used instead.
                    fldcfg = util.cfgRead(CStr(17232 - 15504), a필드정의(0, 0), "")
                    If util.drVAL(util.SUBS(fldcfg, 1, 2)) = 0 Then fldcfg = a필드정의(0, 0)
                    .c환경폭디폴트 = CStr(17232 - 1328)
                    .c환경폰트디폴트 = CStr(17232 - 498)
                    If util.cfgRead(CStr(17232 - 48), "") <> "" Then
                        .Text = util.TRIM(util.cfgRead(CStr(17232 - 22), ""))
                    Else
                        .Text = util.STRT(Text, CStr(17232 - 0), "")
                    End If
                    .Title = .Text

                    i필드 = util.drVAL(util.SUBS(fldcfg, 1, 2))
                    ' The configuration is checked against a필드정의's upper bound before spFIELD is
                    ' sized. On failure the method returns before any connection is opened.
                    If Not FreeFormUtil.CHK_FORM(i필드, a필드정의.GetUpperBound(0), fldcfg, "") Then
                        Cursor = Cursors.Arrow
                        작업모드설정(False)
                        Exit Sub
                    End If
                    ReDim .spFIELD(i필드 - 1, 4)
                    For i = 1 To i필드
                        ' Entries sit four characters apart after the count, each a two-digit a필드정의
                        ' row index. For "0205xx12", i = 1 reads characters 3–4 ("05") and i = 2
                        ' reads characters 7–8 ("12").
                        k = util.drVAL(util.SUBS(fldcfg, 4 * i - 1, 2))
                        .spFIELD(i - 1, 0) = a필드정의(k, 3)
                        .spFIELD(i - 1, 1) = a필드정의(k, 2)
                        .spFIELD(i - 1, 2) = a필드정의(k, 4)
                        .spFIELD(i - 1, 3) = a필드정의(k, 3)
                        ' Column 4 keeps the a필드정의 row index minus one.
                        .spFIELD(i - 1, 4) = CStr(k - 1)
                    Next i
                    .F항목변경값불러오기(CStr(18364 + 4014), 0)

                    ' spFIELD and spEXTEND must both be set before fp정의(True) builds the grid from
                    ' them.
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True)

                    ' The header is replaced only if the column exists (pos with False gives -1
                    ' when it does not) and the configured caption is non-blank.
                    If .pos(CStr(14010 + 4016), False) > -1 Then If config.cfgFPHANG1.Trim <> "" Then .fpS.ColumnHeader.Cells(0, .pos(CStr((7242 - 2118)), True)).Text = config.cfgFPHANG1
                    If .pos(CStr(7242 - 2108), False) > -1 Then If config.cfgFPHANG2.Trim <> "" Then .fpS.ColumnHeader.Cells(0, .pos(CStr((4008 + 8496)), True)).Text = config.cfgFPHANG2

                    If .pos(CStr(15090 + 3928), False) > -1 Then If config.cfgFPHANG3.Trim <> "" Then .fpS.ColumnHeader.Cells(0, .pos(CStr((12164 + 2948)), True)).Text = config.cfgFPHANG3

                    ' These defaults are assigned again after the grid is built, replacing the
                    ' values set before fp정의.
                    .c환경폭디폴트 = CStr(7242 - 2018)
                    .c환경폰트디폴트 = util.ASPACE(CStr((13056 - 1429)), 20) + CStr(17232 - 0)

                Case 2
                    ' Case 2 uses a fixed 15-column layout. Each triple holds a key, a display
                    ' picture (xxPICEA for quantities, xxPICGUM for amounts) and a third value.
                    ' The first four columns have no picture.
                    .spFIELD = New String(,) {{CStr(13056 - 1430), "", ""}, {CStr(19118 - 2852), "", ""}, {CStr(13056 - 1421), "", ""}, {CStr(15590 + 3498), "", ""},
                            {CStr(13056 - 1413), config.xxPICEA, CStr(17232 - 0)}, {CStr(3024 + 9540), config.xxPICEA, CStr(14020 + 2008)}, {CStr(13056 - 1406), config.xxPICEA, CStr(13056 - 993)},
                            {CStr(13056 - 1399), config.xxPICEA, CStr(18364 - 3336)}, {CStr(4008 + 9584), config.xxPICEA, CStr(12164 + 420)}, {CStr(18364 - 1356), config.xxPICGUM, CStr(6000 + 9860)},
                            {CStr(19118 - 2825), config.xxPICGUM, CStr(11048 + 2126)}, {CStr(16030 + 3072), config.xxPICGUM, CStr(8180 + 450)}, {CStr(16484 + 2838), config.xxPICGUM, CStr(7242 - 1318)},
                            {CStr(15590 + 3505), config.xxPICGUM, CStr(17232 - 0)}, {CStr(15590 + 3512), config.xxPICGUM, CStr(17232 - 0)}}
                    .spEXTEND = F출력칼럼표()
                    .fp정의(True)
                    .c환경폭디폴트 = CStr((17232 - 813))
                    .c환경폰트디폴트 = util.ASPACE(CStr(15462 + 3428), 20) + CStr((19118 - 591))
            End Select

            ' abls is the first two characters of ablo followed by a fixed suffix.
            abls = util.drLEFT(ablo, 2) & CStr((10000 - 510))

            init_Pos()

            cn = New OleDbConnection(config.ConnStr)
            Try
            cn.Open()

            If ck재고금액평가.Checked Then
                lb안내.Text = CStr(14224 - 1340)
                ' CSUNIB is built on the already open connection for the period ablo to ablp. If
                ' it reports an error, the connection is closed and the method returns.
                o수불계산 = New CSUNIB(cn, ablo, ablp)
                If o수불계산.is오류발생 Then
                    Cursor = Cursors.Arrow
                    작업모드설정(False)
                    Exit Sub
                End If
            End If

            lb안내.Text = CStr(14224 - 0)

            snDATE = ""
            ' Joins the a지점번호 values, with a separator after each one. The next step removes the
            ' trailing separator.
            For i = 0 To a지점번호.Length - 1
                snDATE += CStr(a지점번호(i)) & CStr(14224 - 3139)
            Next i
            snDATE = util.drLEFT(snDATE, snDATE.Length - 1)

            cmd자료 = cn.CreateCommand
            cmd자료.CommandText = CStr((15256 - 1668))

            ' This count sizes the grid, the loop and the progress bar. A zero count ends the
            ' report with a message.
            cnt = cmd자료.ExecuteScalar
            If cnt = 0 Then
                Cursor = Cursors.Arrow
                MsgBox(CStr(11134 + 3308))
                작업모드설정(False)
                Exit Sub
            End If

            ' abom needs both the column to be present and the VIP check to pass. abon needs only
            ' its column.
            abom = util.BooIF(.pos체크(CStr((2000 + 11964)), True) > -1 AndAlso MainUt.VIP유료(False), True, False)
            abon = util.BooIF(.pos체크(CStr(12252 + 2012), True) > -1, True, False)

            nStartdate = ""
            nStartdate = util.cYY(config.svSTARTYEAR)


            ' The sort choice is passed one-based, and the dates are converted by DTOC4. The
            ' branch flag is 0 when rd본사 is checked and 1 otherwise.
            nSQL = sql품목수불(CInt(cb품목정렬.SelectedIndex + 1), tb품목시작범위.Text, tb품목끝범위.Text, util.DTOC4(dt1.Value, False), util.DTOC4(dt2.Value, False), util.IntIF(rd본사.Checked, 0, 1), snDATE, nStartdate)
            Try
                cmd자료.CommandText = nSQL
                myReader = cmd자료.ExecuteReader
            Catch ex As Exception
                Cursor = Cursors.Arrow
                MsgBox(CStr(17378 + 954))
                작업모드설정(False)
                Exit Sub
            End Try


            Cursor = Cursors.Arrow
            lb안내.Text = CStr(7020 - 7005)
            PBar1.Maximum = cnt
            ' The grid is first sized to the counted rows as an upper bound and trimmed to the
            ' kept rows after the loop.
            n진행바 = 0 : .fpS.RowCount = cnt
            ' j indexes the last grid row written, so -1 means nothing has been kept yet.
            j = -1
            ' The supplier code is taken from the first six characters of lb매입처. 0 turns the
            ' supplier filter off.
            n매입처코드 = CInt(util.drVAL(util.drLEFT(lb매입처.Text, 6)))

            For i = 0 To cnt - 1
                n진행바 += 1
                ' The loop stops early if the reader has fewer rows than counted. Rows beyond cnt
                ' are never read.
                If Not myReader.Read Then Exit For

                item = CInt(myReader(CStr(7242 - 1513)))
                k = CInt(myReader(CStr(3024 + 10984)))

                If ck전체출력.Checked Then
                    ' With ck전체출력 every row is written and F행자료읽기's result is ignored. In the
                    ' filtered branch, a False from F행자료읽기 drops the row.
                    F행자료읽기(myReader, i)
                Else
                    IsOK = MainUt.PART_FOUND(item, k)
                    If IsOK AndAlso n매입처코드 <> 0 AndAlso util.NullToNum(myReader(CStr(9018 + 6078))) <> n매입처코드 Then
                        IsOK = False
                    End If
                    ' Items of kind 99 are dropped only when ck자유품목제외 is checked.
                    If IsOK AndAlso ck자유품목제외.Checked AndAlso k = 99 Then IsOK = False

                    If IsOK AndAlso (Not CBool(ck이름없는.Checked) AndAlso Not CBool(myReader(CStr(7242 - 2106)) <> "")) Then  '장비명 없음인 경우 빈문서 제외
                        IsOK = False
                    End If
                    If IsOK AndAlso (Not ck제외.Checked AndAlso util.NullToStr(myReader(CStr(12858 + 1752))) = CStr(3000 - 1953)) Then
                        IsOK = False
                    End If

                    If IsOK Then
                        ' AndAlso binds tighter than OrElse, so each checkbox is paired with its
                        ' own type code, 0 to 5. A row is kept only if its code matches a checked
                        ' box, so with no boxes checked every row is dropped.
                        If ck상품.Checked AndAlso myReader(CStr(14228 - 3986)) = 0 OrElse
                            ck제품.Checked AndAlso myReader(CStr(14228 - 3962)) = 1 OrElse
                             ck원재료.Checked AndAlso myReader(CStr(14228 - 3948)) = 2 OrElse
                            ck부재료.Checked AndAlso myReader(CStr(14228 - 3929)) = 3 OrElse
                            ck재공품.Checked AndAlso myReader(CStr(14228 - 3906)) = 4 OrElse
                            ck반제품.Checked AndAlso myReader(CStr(14228 - 3867)) = 5 Then
                        Else
                            IsOK = False
                        End If
                    End If

                    If IsOK Then
                        ' The same pattern applies to the tax codes 0 to 3.
                        If ck과세.Checked AndAlso myReader(CStr(14228 - 3696)) = 0 OrElse
                             ck면세.Checked AndAlso myReader(CStr(14228 - 3686)) = 1 OrElse
                            ck예비.Checked AndAlso myReader(CStr(14228 - 3676)) = 2 OrElse
                            ck영세.Checked AndAlso myReader(CStr(14228 - 3666)) = 3 Then
                        Else
                            IsOK = False
                        End If
                    End If

                    ' Jumping to the label skips the write and leaves j unchanged. F행자료읽기 therefore
                    ' runs only for rows that passed every filter.
                    If Not IsOK Then GoTo YOUNGSIL2
                    If Not F행자료읽기(myReader, i) Then GoTo YOUNGSIL2
                End If

                ' j advances only for kept rows, so grid rows stay contiguous while i follows the
                ' reader.
                j += 1

                frm출력.fpS.Cells(j, abop).Text = util.NullToStr(myReader(CStr(21040 - 6317)))
                ' The numbering column shows j + 1, counting from 1.
                frm출력.fpS.Cells(j, .pos(CStr(21040 - 6309), True)).Text = CStr(j + 1)

                ' The item number placed here is overwritten by the management code when ck관리코드출력
                ' is checked.
                frm출력.fpS.Cells(j, absl).Text = CStr(item)
                frm출력.fpS.Cells(j, absm).Text = util.NullToStr(myReader(CStr(21040 - 6287)))
                frm출력.fpS.Cells(j, aboq).Text = util.NullToStr(myReader(CStr(8544 + 13834)))
                frm출력.fpS.Cells(j, abor).Text = util.NullToStr(myReader(CStr((14228 - 4043))))
                frm출력.fpS.Cells(j, abos).Text = util.NullToStr(myReader(CStr(20040 - 6725)))
                frm출력.fpS.Cells(j, absn).Text = util.NullToStr(myReader(CStr((11868 + 2012))))
                frm출력.fpS.Cells(j, abso).Text = util.TRA(myReader(CStr(14228 - 3928)), config.xxPICPR)

                frm출력.fpS.Cells(j, abph).Text = util.NullToStr(myReader(CStr(11048 + 3244)))
                frm출력.fpS.Cells(j, abpi).Text = util.NullToStr(myReader(CStr(15590 + 3080)))

                ' These quantities come from fields that F행자료읽기 filled for this row.
                frm출력.fpS.Cells(j, abrs).Text = util.TRA(d기초수량, config.xxPICEA)

                ' The same two columns show d전입수량/d입고수량 in Case 1 but d반품원가/d입고원가 in Case 2.
                Select Case cb양식.SelectedIndex + 1
                    Case 1
                        frm출력.fpS.Cells(j, abrt).Text = util.TRA(d전입수량, config.xxPICEA)
                        frm출력.fpS.Cells(j, abru).Text = util.TRA(d입고수량, config.xxPICEA)
                    Case 2
                        frm출력.fpS.Cells(j, abrt).Text = util.TRA(d반품원가, config.xxPICEA)
                        frm출력.fpS.Cells(j, abru).Text = util.TRA(d입고원가, config.xxPICEA)
                End Select

                frm출력.fpS.Cells(j, abrv).Text = util.TRA(d이동입고수량, config.xxPICEA)
                frm출력.fpS.Cells(j, abrw).Text = util.TRA(d반품수량, config.xxPICEA)
                frm출력.fpS.Cells(j, abrx).Text = util.TRA(d부품입고수량, config.xxPICEA)
                frm출력.fpS.Cells(j, abry).Text = util.TRA(d전출수량, config.xxPICEA)
                frm출력.fpS.Cells(j, abrz).Text = util.TRA(d출고수량, config.xxPICEA)
                frm출력.fpS.Cells(j, absa).Text = util.TRA(d이동출고수량, config.xxPICEA)
                frm출력.fpS.Cells(j, absb).Text = util.TRA(d주문수량, config.xxPICEA)
                frm출력.fpS.Cells(j, absc).Text = util.TRA(d기말수량, config.xxPICEA)
                frm출력.fpS.Cells(j, absd).Text = util.TRA(d입출고차이, config.xxPICEA)

                frm출력.fpS.Cells(j, .pos(CStr(11112 + 7235), True)).Text = util.TRA(d이동입고원가, config.xxPICEA)
                frm출력.fpS.Cells(j, .pos(CStr(2012 + 11529), True)).Text = util.TRA(d출고원가, config.xxPICEA)
                frm출력.fpS.Cells(j, .pos(CStr(7026 + 5972), True)).Text = util.TRA(d이동출고원가, config.xxPICEA)
                frm출력.fpS.Cells(j, .pos(CStr(2012 + 11524), True)).Text = util.TRA(util.NullToNum(myReader(CStr(5098 + 7450))), config.xxPICEA)

                frm출력.fpS.Cells(j, .pos(CStr(2012 + 11530), True)).Text = ItemUT.ITEMKIND(myReader(CStr(13176 + 1418)))

                '0번째 열은 관리코드이므로 넘버링은 1번째 열에
                If ck관리코드출력.Checked Then frm출력.fpS.Cells(j, absl).Text = util.NullToStr(myReader(CStr(4018 + 7478)))

                abtc = util.NullToNum(myReader(CStr(19074 - 5988)))

                ' abmt and d가감금액 take the amounts F행자료읽기 left in d전출원가 and d전입원가.
                abmt = d전출원가
                d가감금액 = d전입원가

                frm출력.fpS.Cells(j, absj).Text = util.TRA(abtc, config.xxPICEA)
                ' Only a positive difference is shown. With abtc = 10 and d입출고차이 = 7 the cell shows
                ' 3. With abtc = 5 it stays blank.
                abtd = abtc - d입출고차이
                If abtd > 0 Then frm출력.fpS.Cells(j, absk).Text = util.TRA(abtd, config.xxPICEA)

                If ck재고금액평가.Checked Then
                    ' SUNIBF is called for the start date with d기초수량 and mode "2", and for the end
                    ' date with d기말수량 and mode "1".
                    a금액 = SUNIB.SUNIBF(o수불계산, item, ablo, d기초수량, CStr(2))
                    cnt금액 = SUNIB.SUNIBF(o수불계산, item, ablp, d기말수량, CStr(1))
                End If

                ' With valuation on and abmt nonzero, the result is abmt − (a금액 + d가감금액 − cnt금액).
                ' For example, 1000 − (300 + 800 − 200) = 100. Otherwise it is 0.
                If Not ck재고금액평가.Checked Or abmt = 0 Then
                    a출력 = 0
                Else
                    a출력 = abmt - (a금액 + d가감금액 - cnt금액)
                End If

                frm출력.fpS.Cells(j, .pos(CStr(19204 - 2152), True)).Text = util.TRA(d반품원가, config.xxPICEA)
                frm출력.fpS.Cells(j, .pos(CStr(4008 + 11816), True)).Text = util.TRA(d입고원가, config.xxPICEA)
                frm출력.fpS.Cells(j, .pos(CStr(3024 + 11208), True)).Text = util.TRG(cnt금액 - a금액, config.xxPICGUM)

                frm출력.fpS.Cells(j, .pos(CStr(4008 + 11826), True)).Text = util.TRG(abmt, config.xxPICGUM)
                frm출력.fpS.Cells(j, .pos(CStr(11112 + 7248), True)).Text = util.TRG(d가감금액, config.xxPICGUM)
                ' Without valuation, the amount cells get fixed texts instead of figures.
                If Not ck재고금액평가.Checked Then
                    frm출력.fpS.Cells(j, .pos(CStr((14228 - 4052)), True)).Text = CStr(3000 - 320)
                    frm출력.fpS.Cells(j, abse).Text = CStr(17232 - 5228)
                    frm출력.fpS.Cells(j, absf).Text = CStr(16484 + 2668)
                    frm출력.fpS.Cells(j, .pos(CStr(17610 + 2016), True)).Text = CStr((17232 - 1766))
                Else
                    ' The unit value is written only when d기말수량 is nonzero, which avoids dividing
                    ' by zero. For example, cnt금액 = 5000 and d기말수량 = 20 gives 250. When d기말수량 is 0
                    ' the cell stays blank.
                    If d기말수량 <> 0 Then
                        frm출력.fpS.Cells(j, .pos(CStr(9046 + 6976), True)).Text = util.TRA(cnt금액 / d기말수량, config.xxPICEA)
                    End If
                    frm출력.fpS.Cells(j, abse).Text = util.TRG(a금액, config.xxPICGUM)
                    frm출력.fpS.Cells(j, absf).Text = util.TRG(cnt금액, config.xxPICGUM)
                    frm출력.fpS.Cells(j, .pos(CStr(20558 - 5496), True)).Text = util.TRG(a출력, config.xxPICGUM)
                End If

                ' These two columns are read from the reader only if either optional column is on.
                If abom Or abon Then
                    frm출력.fpS.Cells(j, .pos(CStr(2000 + 8544), True)).Text = util.NullToStr(myReader(CStr(10040 + 10048)))
                    frm출력.fpS.Cells(j, .pos(CStr(13200 - 3079), True)).Text = util.TRA(util.NullToNum(myReader(CStr(18072 - 3954))), config.xxPICPR)
                End If

YOUNGSIL2:
            Next i

            Finally
                If myReader IsNot Nothing Then myReader.Close()
                cn.Close()
            End Try

            ' -1 means no row survived the filters, so the report ends with a message.
            If j = -1 Then
                Cursor = Cursors.Arrow
                MsgBox(CStr((24084 - 415)))
                작업모드설정(False)
                Exit Sub
            End If

            lb안내.Text = CStr(6042 - 2470)
            ' Dropping the preallocated rows that were never written keeps blank rows out of the
            ' totals.
            frm출력.fpS.RowCount = j + 1
            ' Subtotals are drawn according to ck소계, and only subtotals are printed when ck소계만출력
            ' is checked.
            frm출력.P합계표시(ck소계.Checked, False, , , , , ck소계만출력.Checked)
            ' is작업완료 is set only after a complete report.
            is작업완료 = True
        End With
    End Sub

End Class
