Imports System.Data.OleDb
Imports FarPoint.Win.Spread
''' <summary>
''' Picks which statement printer handles the current slip and passes it this object's settings.
''' Callers fill the public fields below before calling GoGo.
''' </summary>
Public Class C거래명세표
    ''' <summary>
    ''' fDB and FpsDB hold the slip's header sheet and its column lookup. Every printer form gets
    ''' them unchanged.
    ''' </summary>
    Public fDB As fp유틸, FpsDB As SheetView
    ''' <summary>
    ''' Fax output is chosen only when is팩스환경충족 and is팩스출력 are both True. 라인48 goes to the
    ''' constructors of the fax and mail/plain-paper forms.
    ''' </summary>
    Public is확인인쇄, is개별환경적용, is입금전표, is공거래표인쇄, is팩스출력, is팩스환경충족, 라인48 As Boolean

    ''' <summary>
    ''' GoGo never forwards p문서명; each branch sets its own title literal on the printer.
    ''' </summary>
    Public p팩스, p상호, p휴대폰 As String, p이메일거래처 As Integer, p문서명, p대표비고1_삭제용, p지점이동공급자 As String
    ''' <summary>
    ''' f전표 and FpS전표 are the slip's line sheet and its lookup. Only F거래명세표작성 reads them, to build the
    ''' duplicate list.
    ''' </summary>
    Public f전표 As fp유틸, FpS전표 As SheetView
    Public is수주만인쇄 As Boolean

    ''' <summary>
    ''' p팩스 is not set here, so it stays Nothing until the caller assigns it.
    ''' </summary>
    Public Sub New()
        is확인인쇄 = False : is개별환경적용 = False : is입금전표 = False : is공거래표인쇄 = False : is팩스출력 = False : is팩스환경충족 = False : 라인48 = False
        p상호 = "" : p휴대폰 = ""
        p이메일거래처 = 0 : p문서명 = ""
        p대표비고1_삭제용 = "" : p지점이동공급자 = ""
    End Sub

    ''' <summary>
    ''' Tests run in order: deposit slip first, then the paid image form, then the image, fax and
    ''' mail forms picked by xxCOMPOLD, and last the layouts picked by rows. Each branch builds one
    ''' printer (or one per copy), copies the caller's fields onto it and calls its F거래인쇄.
    ''' </summary>
    Public Sub GoGo() '거래명세서 인쇄
        Dim i, rows As Int32
        ' rows is the xxDEKPL setting. A value of 1 turns on preview in several branches, 3 or 6
        ' forces the mail/plain-paper form, and 5 opens the duplicate list.
        rows = cfg숫자(xxDEKPL)
        ' The deposit slip ignores every other layout setting and prints one image form with the
        ' deposit-slip title.
        If is입금전표 Then
            Dim c3 As C이미지양식 = New C이미지양식(FpsDB)
            c3.p지점이동공급자 = p지점이동공급자

            c3.fDB = fDB
            c3.is개별환경적용 = is개별환경적용
            c3.p팩스 = p팩스 : c3.p이메일거래처 = p이메일거래처 : c3.p문서명 = "「입금전표」" : c3.p상호 = p상호 : c3.p휴대폰 = p휴대폰
            c3.is입금전표 = True
            c3.F거래인쇄()
        Else
            ' This branch needs both setting 2 and a True from VIP유료. The loop prints end_i + 1
            ' copies: xxLINESPRN = 2 gives three copies, but rows > 1 forces end_i to 0, so only
            ' one copy prints.
            If cfg숫자(xxTRNOPRN) = 2 AndAlso MainUt.VIP유료(False) Then
                Dim end_i As Integer = cfg숫자(xxLINESPRN)
                If rows > 1 Then end_i = 0
                For i = 0 To end_i
                    Dim c3 As C이미지양식 = New C이미지양식(FpsDB)
                    c3.fDB = fDB : c3.is개별환경적용 = is개별환경적용
                    c3.p지점이동공급자 = p지점이동공급자
                    c3.p팩스 = p팩스 : c3.p이메일거래처 = p이메일거래처 : c3.p문서명 = "「사용금지」" : c3.p상호 = p상호 : c3.p휴대폰 = p휴대폰
                    c3.F거래인쇄()
                Next
            ElseIf cfg숫자(xxCOMPROW) <= 1 AndAlso cfg숫자(xxTAXTOP) > 0 AndAlso rows <> 5 AndAlso cfgFWORK = 13 Then
                Select Case cfg숫자(xxCOMPOLD)
                    Case 1
                        Dim frm As C이미지거래표 = New C이미지거래표(FpsDB)
                        frm.fDB = fDB
                        frm.is개별환경적용 = is개별환경적용
                        frm.p지점이동공급자 = p지점이동공급자
                        frm.p팩스 = p팩스 : frm.p이메일거래처 = p이메일거래처 : frm.p문서명 = "「거래표」" : frm.p상호 = p상호 : frm.p휴대폰 = p휴대폰
                        frm.F거래인쇄()

                    Case 2
                        ' Exit Sub stops the mail/plain-paper form below from printing the same
                        ' slip a second time.
                        If is팩스환경충족 AndAlso is팩스출력 Then
                            Dim frmf As frm거래표_팩스 = New frm거래표_팩스(FpsDB, 라인48)
                            frmf.fDB = fDB
                            frmf.p지점이동공급자 = p지점이동공급자
                            frmf.p팩스 = p팩스
                            frmf.F거래인쇄()
                            frmf.Dispose()
                            Exit Sub
                        End If
                        Dim frm As frm거래표_메일_문자_일반용지 = New frm거래표_메일_문자_일반용지(FpsDB, 라인48)
                        frm.fDB = fDB
                        frm.p지점이동공급자 = p지점이동공급자
                        frm.p이메일거래처 = p이메일거래처 : frm.p문서명 = "「거래표」" : frm.p상호 = p상호 : frm.p휴대폰 = p휴대폰

                        ' Only this path forwards is수주만인쇄.
                        frm.is수주만인쇄 = is수주만인쇄
                        frm.F거래인쇄()
                End Select
            Else
                ' Rows 3 or 6 always print on the mail/plain-paper form, even when fax output is
                ' enabled.
                If rows = 3 Or rows = 6 Then
                    Dim frm As frm거래표_메일_문자_일반용지 = New frm거래표_메일_문자_일반용지(FpsDB, 라인48)
                    frm.fDB = fDB
                    frm.p지점이동공급자 = p지점이동공급자
                    frm.p이메일거래처 = p이메일거래처 : frm.p문서명 = "「거래표」" : frm.p상호 = p상호 : frm.p휴대폰 = p휴대폰

                    frm.F거래인쇄()
                    frm.Dispose()
                Else
                    If is팩스환경충족 AndAlso is팩스출력 Then
                        Dim frm As frm거래표_팩스 = New frm거래표_팩스(FpsDB, 라인48)
                        frm.p팩스 = p팩스
                        frm.p지점이동공급자 = p지점이동공급자
                        frm.fDB = fDB
                        frm.F거래인쇄()
                        frm.Dispose()
                    Else
                        ' The plain-paper form is used only when all three settings match. Preview
                        ' is on only when rows is 1.
                        If cfg숫자(as4PMODE) = 3 AndAlso cfgFWORK = 13 AndAlso cfg숫자(xxPEBOTH) = 4 Then
                            Dim frm As frm거래표_메일_문자_일반용지 = New frm거래표_메일_문자_일반용지(FpsDB, 라인48)
                            frm.is일반용지인쇄 = True
                            frm.is미리보기 = BooIF(rows = 1, True, False)
                            frm.fDB = fDB
                            frm.F거래인쇄()
                            frm.Dispose()
                        ElseIf (cfg숫자(xxWAGIUP) = 3) AndAlso (cfgFWORK = 15 Or cfgFWORK = 24) AndAlso cfg숫자(xxLSCNT) = 3 Then
                            Dim frm As frm거래표_4등분농수산 = New frm거래표_4등분농수산(FpsDB)
                            frm.p지점이동공급자 = p지점이동공급자
                            frm.f = fDB : frm.is개별환경적용 = is개별환경적용
                            frm.is미리보기 = BooIF(rows = 1, True, False)
                            frm.F거래인쇄()
                            frm.Dispose()
                        ElseIf rows = 5 Then
                            ' rows 5 never prints directly; it builds and shows the duplicate
                            ' list.
                            F거래명세표작성() '중복거래명세표
                        Else
                            ' The default layout prints xxLINESPRN + 1 copies; for example, 1
                            ' gives two copies. Each copy is a new frmSPACE that is disposed after
                            ' it prints.
                            For i = 0 To cfg숫자(xxLINESPRN)
                                Dim frm As New frmSPACE(FpsDB)
                                frm.p지점이동공급자 = p지점이동공급자
                                frm.is확인인쇄 = is확인인쇄 : frm.is공거래표인쇄 = is공거래표인쇄 : frm.f = fDB : frm.F폰트(xxPFONT)
                                frm.is개별환경적용 = is개별환경적용
                                frm.is미리보기 = BooIF(rows = 1, True, False)
                                ' Only the first copy gets the representative remark, and only
                                ' when xxINITEXT is 1. Later copies print without it.
                                If i = 0 AndAlso cfg숫자(xxINITEXT) = 1 Then frm.p대표비고1_삭제용 = p대표비고1_삭제용
                                frm.F거래인쇄()
                                frm.Dispose()
                            Next i
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads every line of FpS전표 and fetches lookup texts by ENu over one OleDb connection. It
    ''' builds a sort key per line, sorts the keys, and then walks the lines in key order. That walk
    ''' writes detail rows and sums one summary entry per distinct ENu into parallel arrays, which
    ''' become the closing rows of the form shown at the end.
    ''' </summary>
    Private Sub F거래명세표작성()
        Dim arrDATA As New ArrayList, arrSEQ As New ArrayList
        Dim rowx, ix, iSEQ, col공급자 As Integer
        Dim WIpu As Integer, ENu, BUN, JET, GYU As Integer, p품명, p규격, p단위, p총액, p총수량, p총중량, p트랜젝션0입1출2 As String
        Dim d단가, d수량, d세액, d공액 As Decimal
        Dim 업소, 비고 As String, qty부가 As Int32
        Dim p이전전표, 상품명, 주, 부, 고 As String

        Dim frm1 As frmPRINT = New frmPRINT
        ' The form is registered in config.al독립폼 before any of its content is filled.
        config.al독립폼.Add(New Object() {frm1, ""})

        ' All three header values come from row 0 of FpsDB. no1 converts the cell text to Integer
        ' implicitly, so a non-numeric 번호 throws here.
        Dim strCODE As String = FpsDB.Cells(0, fDB.pos("매출코드", True, True)).Text, strYMD As String = FpsDB.Cells(0, fDB.pos("매출일자", True, True)).Text _
        , no1 As Integer = FpsDB.Cells(0, fDB.pos("번호", True, True)).Text

        ' The third subtitle line joins strYMD, the weekday from YOIL(CTOD(strYMD)) and the
        ' number.
        frm1.SubTitle = New String() {strCODE, "", strYMD & "  " & YOIL(CTOD(strYMD), False) & "  NO." & no1}

        frm1.is일반멀티쉬트 = False
        frm1.a복수쉬트Title = New ArrayList
        frm1.c환경폭디폴트 = "#####,###.###"
        frm1.c환경줄디폴트 = ""
        frm1.c환경폰트디폴트 = "S,9"
        frm1.is복수공급자로표시 = True

        frm1.Text = "행사장 " & "중복거래명세표" : frm1.Title = frm1.Text
        ' Five column definitions, each a key, a format and a caption text. The pos calls later
        ' find columns by these keys, for example "금액|공급가액|부가세|합계금액".
        frm1.spFIELD = New String(4, 2) {{"일자", "", ""},
                                         {"상호", "", ""},
                                          {"품목|품명|규격", txt품목규격, "품목|단가|수량|부가세"},
                                           {"금액", xxPICEA, "금액|공급가액|부가세|합계금액"},
                                            {"비고", "", ""}}

        frm1.spEXTEND = New String(-1, -1) {}
        ' Called after spFIELD and spEXTEND are assigned; the pos lookups below use the keys
        ' defined in spFIELD.
        frm1.fp정의(False, True)

        If cfg숫자(xxBNOTHAL) = 1 Then : frm1.fpS.ColumnHeader.Cells(0, frm1.pos("금액", True)).Text = "총금액" : frm1.fpS.ColumnHeader.Cells(0, frm1.pos("금액", True)).Text = "업소" : frm1.fpS.ColumnHeader.Cells(0, frm1.pos("비고", True)).Text = "비고" : frm1.fpS.ColumnHeader.Cells(0, frm1.pos("비고", True)).Text = "배수" : End If

        Dim CNT As OleDbConnection = New OleDbConnection(ConnStr)
        CNT.Open()

        frm1.fpS.RowCount = 0
        For rowx = 0 To FpS전표.RowCount - 1
            WIpu = FpS전표.Cells(rowx, f전표.pos("품목일련번호", True, True)).Value : ENu = FpS전표.Cells(rowx, f전표.pos("순회순번", True, True)).Value
            BUN = FpS전표.Cells(rowx, f전표.pos("분류순번", True, True)).Value : JET = FpS전표.Cells(rowx, f전표.pos("전송일련번호", True, True)).Value
            p품명 = FpS전표.Cells(rowx, f전표.pos("품목", True, True)).Text : p규격 = FpS전표.Cells(rowx, f전표.pos("규격", True, True)).Text
            d단가 = drVAL(FpS전표.Cells(rowx, f전표.pos("단가", True, True)).Text, True) : d수량 = drVAL(FpS전표.Cells(rowx, f전표.pos("수량", True, True)).Text, True)
            업소 = FpS전표.Cells(rowx, f전표.pos("업소", True, True)).Text : 비고 = FpS전표.Cells(rowx, f전표.pos("비고", True, True)).Text
            p단위 = FpS전표.Cells(rowx, f전표.pos("단위", True, True)).Text : d세액 = drVAL(FpS전표.Cells(rowx, f전표.pos("세액", True, True)).Text, True) _
            : p총액 = FpS전표.Cells(rowx, f전표.pos("총금액", True, True)).Text : d공액 = drVAL(FpS전표.Cells(rowx, f전표.pos("공급가액", True, True)).Text, True) _
            : qty부가 = drVAL(FpS전표.Cells(rowx, f전표.pos("부가", True, True)).Text, True) : GYU = FpS전표.Cells(rowx, f전표.pos("규격순번", True, True)).Value _
            : p총수량 = FpS전표.Cells(rowx, f전표.pos("총수량", True, True)).Text : p총중량 = FpS전표.Cells(rowx, f전표.pos("총중량", True, True)).Text

            ' A line is kept if it has a positive ENu or a nonzero tax plus supply. A line with
            ' ENu 0 and both amounts 0 is dropped; ENu 0 with amounts is kept but skipped again
            ' after the sort.
            If ENu > 0 Or d세액 + d공액 <> 0 Then
                p이전전표 = ItemReadFast(CNT, TABLE_DETAIL, ENu, False, False)
                상품명 = ItemReadFast(CNT, TABLE_GOODS, ENu, False, False)
                주 = ItemReadFast(CNT, TABLE_DETAIL + "주", ENu, False, False)
                부 = ItemReadFast(CNT, TABLE_DETAIL + "부", ENu, False, False)
                고 = ItemReadFast(CNT, TABLE_DETAIL + "고", ENu, False, False)
                ' Every later read takes values from this array by position, so slot order must
                ' match the unpacking after the sort. qty부가 fills both slot 6 and slot 15.
                arrDATA.Add(New Object() {WIpu, ENu, BUN, JET, p품명, p규격, qty부가, d단가, 업소, 비고, p단위, d세액, p총액, d공액, p트랜젝션0입1출2, qty부가, GYU, p이전전표, d수량, p총수량, p총중량, 상품명, 주})
                ' Every key ends in drSTR(arrDATA.Count - 1, 5), and after the sort its last five characters
                ' are read back as the index into arrDATA. The prefix decides the order, and the
                ' tail locates the data. Lines with ENu ≤ 0, or whose ENu is in x특수목적품목코드, get an
                ' "@" prefix instead of a lookup-based one. Case Else sorts by row alone.
                Select Case cfg숫자(xxTRACECD)
                    Case 1 : If ENu > 0 And Array.IndexOf(x특수목적품목코드, ENu) = -1 Then arrSEQ.Add(p총수량 & p총중량 & drSTR(arrDATA.Count - 1, 5)) Else arrSEQ.Add("@" & drSTR(arrDATA.Count - 1, 5))
                    Case 2 : If ENu > 0 And Array.IndexOf(x특수목적품목코드, ENu) = -1 Then arrSEQ.Add(상품명 & drSTR(arrDATA.Count - 1, 5)) Else arrSEQ.Add("@" & drSTR(arrDATA.Count - 1, 5))
                    Case 3 : If ENu > 0 And Array.IndexOf(x특수목적품목코드, ENu) = -1 Then arrSEQ.Add(주 & p총수량 & p총중량 & drSTR(arrDATA.Count - 1, 5)) Else arrSEQ.Add("@" & drSTR(arrDATA.Count - 1, 5))
                    Case 4 : If ENu > 0 And Array.IndexOf(x특수목적품목코드, ENu) = -1 Then arrSEQ.Add(부 & p총수량 & p총중량 & drSTR(arrDATA.Count - 1, 5)) Else arrSEQ.Add("@" & drSTR(arrDATA.Count - 1, 5))
                    Case 5 : If ENu > 0 And Array.IndexOf(x특수목적품목코드, ENu) = -1 Then arrSEQ.Add(고 & p총수량 & p총중량 & drSTR(arrDATA.Count - 1, 5)) Else arrSEQ.Add("@" & drSTR(arrDATA.Count - 1, 5))
                    Case Else : arrSEQ.Add(drSTR(arrDATA.Count - 1, 5))
                End Select
            End If
        Next rowx
        CNT.Close()

        ' ArrayList.Sort compares the keys as strings with the default comparer.
        arrSEQ.Sort()

        Dim arr품목 As String() = New String() {}, arr규격 As String() = New String() {}, arr단가 As String() = New String() {}
        Dim arr비고 As String() = New String() {}, arr업소 As String() = New String() {}
        Dim arr공급가 As Decimal() = New Decimal() {}, arr부가세 As Decimal() = New Decimal() {}

        Dim arr부가 As Integer() = New Integer() {}

        For rowx = 0 To arrDATA.Count - 1
            iSEQ = drVAL(drRIGHT(arrSEQ(rowx), 5), True)

            WIpu = arrDATA(iSEQ)(0) : ENu = arrDATA(iSEQ)(1) : BUN = arrDATA(iSEQ)(2) : JET = arrDATA(iSEQ)(3)
            p품명 = arrDATA(iSEQ)(4) : p규격 = arrDATA(iSEQ)(5) : qty부가 = arrDATA(iSEQ)(6) : d단가 = arrDATA(iSEQ)(7)
            업소 = arrDATA(iSEQ)(8) : 비고 = arrDATA(iSEQ)(9) : p단위 = arrDATA(iSEQ)(10) : d세액 = arrDATA(iSEQ)(11)
            p총액 = arrDATA(iSEQ)(12) : d공액 = arrDATA(iSEQ)(13) : p트랜젝션0입1출2 = arrDATA(iSEQ)(14) : qty부가 = arrDATA(iSEQ)(15)
            GYU = arrDATA(iSEQ)(16) : p이전전표 = arrDATA(iSEQ)(17) : d수량 = arrDATA(iSEQ)(18) : p총수량 = arrDATA(iSEQ)(19) _
            : p총중량 = arrDATA(iSEQ)(20) : 상품명 = arrDATA(iSEQ)(21)

            ' Only lines with a positive ENu reach the detail rows and the summary.
            If ENu > 0 Then
                ' A detail row is written only when xxLACDEV is 0.
                If cfg숫자(xxLACDEV) = 0 Then
                    frm1.fpS.RowCount += 1 : ix = frm1.fpS.RowCount - 1
                    With frm1.fpS
                        .Cells(ix, frm1.pos("일자", True)).Text = p총수량 : .Cells(ix, frm1.pos("상호", True)).Text = p총중량
                        .Cells(ix, frm1.pos("금액", True)).Text = 비고 : .Cells(ix, frm1.pos("비고", True)).Text = 업소 : .Cells(ix, frm1.pos("비고", True)).Text = p규격
                    End With
                End If

                ' Grouping is by ENu text. The first time an ENu appears, a slot is appended to
                ' every parallel array, so all arrays share the same index. Later repeats add to
                ' that slot: ENu 12 seen twice with d단가 1000 and 500 and d수량 2 and 3 leaves one
                ' entry holding 1500 and 5.
                Dim Tkey As String = ENu.ToString
                col공급자 = Array.IndexOf(arr품목, Tkey)
                ' Tkey is never empty here, because ENu is positive.
                If col공급자 = -1 Or Tkey.Length = 0 Then
                    Call arrStrADD(arr품목, Tkey) : Call arrStrADD(arr업소, p총수량)
                    Call arrStrADD(arr단가, p총중량) : Call arrStrADD(arr규격, p이전전표)
                    Call arrStrADD(arr비고, 상품명)
                    Call AADD(arr부가, ENu)
                    Call arrDecADD(arr부가세, d단가)
                    Call arrDecADD(arr공급가, d수량)
                Else
                    arr부가세(col공급자) += d단가 : arr공급가(col공급자) += d수량
                End If
            End If
        Next rowx

        ' When xxOPT4 is 0, totals are written through P합계출력, then two rows are added. The last of
        ' them gets a top border and the caption texts.
        If cfg숫자(xxOPT4) = 0 Then
            frm1.P합계출력(frm1.fp.Sheets(0), 0)

            frm1.fpS.RowCount += 2
            ix = frm1.fpS.RowCount - 1
            frm1.fpS.Cells(ix, 0, ix, frm1.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            With frm1.fpS

                .Cells(ix, frm1.pos("품목|품명|규격", True)).Text = "코드합"
                .Cells(ix, frm1.pos("품목|단가|수량|부가세", True)).Text = "공급가액합"
                .Cells(ix, frm1.pos("금액|공급가액|부가세|합계금액", True)).Text = "총금액합"
                .Cells(ix, frm1.pos("금액|공급가액|부가세|합계금액", True)).Text = "공액"
                .Cells(ix, frm1.pos("품목|단가|수량|부가세", True)).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(ix, frm1.pos("금액|공급가액|부가세|합계금액", True)).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(ix, frm1.pos("비고", True)).HorizontalAlignment = CellHorizontalAlignment.Right
            End With
        End If

        ' Writes one summary row per distinct ENu, in first-seen sorted order. For an empty array
        ' GetUpperBound returns -1, so the loop does not run.
        For rowx = 0 To arr업소.GetUpperBound(0)
            frm1.fpS.RowCount += 1 : ix = frm1.fpS.RowCount - 1

            ' The first summary row gets a top border unless xxOPT5 is nonzero.
            If rowx = 0 And cfg숫자(xxOPT5) = 0 Then
                frm1.fpS.Cells(ix, 0, ix, frm1.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            End If

            With frm1.fpS
                .Cells(ix, frm1.pos("품목|품명|규격", True)).Text = arr업소(rowx)
                .Cells(ix, frm1.pos("품목|단가|수량|부가세", True)).Text = arr단가(rowx)
                .Cells(ix, frm1.pos("금액|공급가액|부가세|합계금액", True)).Text = TRA(arr공급가(rowx), NUMAMT)
                .Cells(ix, frm1.pos("금액|공급가액|부가세|합계금액", True)).Text = TRA(arr부가세(rowx), xxPICEA) & "  " & arr규격(rowx).Trim
                .Cells(ix, frm1.pos("비고", True)).Text = arr비고(rowx)
            End With
        Next rowx

        ' When xxOPT6 is 0, a closing bordered row is added; otherwise totals are written again
        ' and a blank row follows.
        If cfg숫자(xxOPT6) = 0 Then
            frm1.fpS.RowCount += 1 : ix = frm1.fpS.RowCount - 1
            With frm1.fpS
                .Cells(ix, 0, ix, frm1.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            End With
        Else
            frm1.P합계출력(frm1.fp.Sheets(0), 0)
            frm1.fpS.RowCount += 1 : ix = frm1.fpS.RowCount - 1
        End If
        ' The form opens as a child of config.n메인폼 only when xxTRNOOKM is 0; otherwise it opens as
        ' a standalone window.
        If cfg숫자(xxTRNOOKM) = 0 Then : frm1.MdiParent = config.n메인폼 : End If
        frm1.Show()
    End Sub
End Class
