Imports DzNET.cConst, System.IO
Imports FarPoint.Win.Spread.CellType

Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드(W) "

    ''' <summary>
    ''' Fills every configured column of the last row of frm출력.fpS with values for the transaction
    ''' line at position index. It walks the entries of frm출력.spFIELD and reads each entry's field
    ''' name from element 0. frm출력.pos(fieldName, True) maps that name to a spreadsheet column.
    ''' Values that vary per line come from the form's arrays read at index, while scalar form
    ''' fields give the same value on every line; many amounts are formatted by util.TRA or util.TRG
    ''' with a format from config. The caller must add the target row before calling, because the
    ''' row is always taken as RowCount - 1.
    ''' </summary>
    Private Sub F출력행채우기(ByVal index As Int32)
        Dim fieldName As String
        Dim col As Integer
        ' Every write in this call lands on one row: with RowCount 5, all cells go to row 4.
        Dim row As Integer = frm출력.fpS.RowCount - 1
        Dim itemText As String
        Dim taxIdx, itemIdx As Integer
        ' bigo is decoded from arvu once before the loop, so all the cases that read bigo.컴퓨터이름
        ' and bigo.사원수수료 share one parsed result.
        Dim bigo As New IL91_BIGO2
        bigo.Decoding(arvu)
        Dim parts() As String
        Dim spec, unit As String
        ' The loop starts at 1, so entry 0 of spFIELD is never treated as a column; each later
        ' entry holds its field name in element 0.
        For col = 1 To frm출력.spFIELD.GetUpperBound(0)
            fieldName = frm출력.spFIELD(col, 0)
            ' Select Case runs only the first Case whose label matches; a field name that matches
            ' no label leaves its cell untouched.
            Select Case fieldName
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.YEAR4(s전표)
                Case ""
                    ' index is zero-based, so the first transaction line is numbered 1.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(index + 1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxq(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxr(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(i계정)
                Case ""
                    ' The case above writes i계정 unchanged, while this one passes i계정 and d출력수량 to
                    ' MainUt.KSTR2 and writes its result.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = MainUt.KSTR2(i계정, d출력수량)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asdz
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asea
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asdx
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asdu
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = s적요
                Case ""
                    ' This case and the next both use the length argument 20, with starts 1 and
                    ' 21, so they read adjacent slices of arvu.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.SUBS(arvu, 1, 20)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.SUBS(arvu, 21, 20)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = bigo.컴퓨터이름
                Case ""
                    ' arvu is decoded again just before PDA_엑셀변환표식 is read, on top of the decoding
                    ' done before the loop.
                    bigo.Decoding(arvu)
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = bigo.PDA_엑셀변환표식
                Case "", ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = arvv
                Case ""
                    ' Because And and Or do not short-circuit, every operand is evaluated,
                    ' including the cfg숫자 call and the array search. Example: i품목 = 7, 7 listed
                    ' in x특수목적_비품목코드, rd건별처리 unchecked and cfg숫자 nonzero, so nothing is written by
                    ' this If.
                    If i품목 > 0 And (rd건별처리.Checked Or util.cfg숫자("", "", "") = 0 Or Array.IndexOf(config.x특수목적_비품목코드, i품목) = -1) Then
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(d출력수량, config.xxPICEA, "", -1, -1)
                    End If
                    ' This fallback applies only when i품목 is 0, ck외부파일작성용 is checked and d행수량 is
                    ' positive. It cannot overlap the If above, which needs i품목 > 0. A negative
                    ' i품목 writes nothing in this case.
                    If i품목 = 0 AndAlso ck외부파일작성용.Checked AndAlso d행수량 > 0 Then
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(d행수량, "", "", -1, -1)
                    End If
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(asdh, config.xxPIC박스, "", -1, -1)
                Case ""
                    ' This follows the same split as the d출력수량 case: d출력단가 with xxPICPR when i품목 >
                    ' 0, otherwise d행단가 under the same external-file condition. There is no
                    ' special-code test here.
                    If i품목 > 0 Then
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(d출력단가, config.xxPICPR, "", -1, -1)
                    End If
                    If i품목 = 0 AndAlso ck외부파일작성용.Checked AndAlso d행단가 > 0 Then
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(d행단가, "", "", -1, -1)
                    End If
                Case ""
                    ' This case and the next two apply the same TRG format, xxPICGUM, to asdo,
                    ' asdq and asdr.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRG(asdo, config.xxPICGUM, "")
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRG(asdq, config.xxPICGUM, "")
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRG(asdr, config.xxPICGUM, "")
                ' This label is computed at run time by config.SaName, so the name it matches
                ' depends on configuration. It writes the same s사원명 as the case below.
                Case config.SaName("")
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = s사원명
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = s사원명
                Case ""
                    ' Per-line arrays are read at index and converted with CStr, so these cells
                    ' show each element's default string form with no format picture.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryx(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryy(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryz(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arza(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzb(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asdv
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxp(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asdy
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxs(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxt(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxv(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(asdm)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(asdl)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asdw
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxz(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arya(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryb(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arye(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryf(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryg(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryh(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryi(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxx(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxy(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryl(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arym(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryn(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryj(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryk(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryo(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryp(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryq(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryc(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryd(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzd(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzp(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzc(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arze(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzh(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzi(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzj(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzk(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzn(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzo(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzf(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzg(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzr(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzs(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzt(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzu(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzq(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzl(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arzm(index))
                ' A name that matches here writes nothing, and since Select Case stops at the
                ' first match, the cell keeps whatever text it had.
                Case ""
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxb(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxf(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(d원가, config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRG(d마진, config.xxPICGUM, "")
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(d마진율, "", "", -1, -1)
                Case ""
                    ' util.drVAL turns the string form of arxs(index) into a number, which is
                    ' multiplied by d행수량 and written with CStr, unformatted. For example, 2.5
                    ' times 4 is written as 10.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(util.drVAL(CStr(arxs(index)), True) * CDbl(d행수량))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryr(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arys(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryt(index))
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(aryu(index))
                Case ""
                    ' Each element goes through CDec before formatting with xxPICPR. An element
                    ' that CDec cannot convert raises an exception, which leaves the remaining
                    ' columns of this row unfilled.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(arzw(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(arzx(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(arzy(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(arzz(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(asaa(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(asab(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asec
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(asac(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(asds, config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(asdt, config.xxPICPR, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ased
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asef
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = asee
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = aseg
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = CStr(arxu(index))
                Case "", "", ""
                    ' Three field names share one Split of arwv(index). ReDim Preserve then forces
                    ' exactly three slots: if Split yields two pieces, parts(2) is Nothing, and if
                    ' it yields four, the fourth is dropped.
                    parts = Split(CStr(arwv(index)), "", -1, CompareMethod.Binary)
                    ReDim Preserve parts(2)
                    ' The inner Select picks which of the three pieces this column receives.
                    Select Case fieldName
                        Case ""
                            frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = parts(0)
                        Case ""
                            frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = parts(1)
                        Case ""
                            frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = parts(2)
                    End Select
                Case ""
                    ' The CDec value is stored in the form field ascc, so it stays there after
                    ' this call. It is passed with d행수량 to MainUt.Ea2Box.
                    ascc = CDec(asad(index))
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = MainUt.Ea2Box(ascc, d행수량, True, 0, 0, False)
                Case "", ""
                    ' MainUt.F자유규격 receives asea and asdu and returns an array. One field name
                    ' takes element 0 and the other takes element 1, and the function is called
                    ' once for each of these columns.
                    spec = asea
                    unit = asdu
                    If fieldName = "" Then
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = MainUt.F자유규격(spec, unit)(0)
                    Else
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = MainUt.F자유규격(spec, unit)(1)
                    End If
                Case ""
                    ' The ILUTIL lookups below all take asch, the YEAR4 form of s전표, i순번, i계정
                    ' and i거래처A, so every lookup for one line uses the same key.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ILUTIL.GTIT확인(asch, util.YEAR4(s전표), i순번, i계정, i거래처A)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ILUTIL.GTIT전표비고(asch, util.YEAR4(s전표), i순번, i계정, i거래처A, "")
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ILUTIL.GTIT전표비고(asch, util.YEAR4(s전표), i순번, i계정, i거래처A, "")
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ILUTIL.GTIT전표비고(asch, util.YEAR4(s전표), i순번, i계정, i거래처A, "")
                Case ""
                    ' This takes the SUBS slice of the GTIT전표비고 result with start 1 and length 8,
                    ' then passes it through util.YEAR4.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.YEAR4(util.SUBS(ILUTIL.GTIT전표비고(asch, util.YEAR4(s전표), i순번, i계정, i거래처A, ""), 1, 8))
                Case "", "", "", "", ""
                    ' Five names share this case. F전표적요_lanlezo receives fieldName along with
                    ' s적요, so one call serves all five columns, and the result is trimmed before
                    ' writing.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ILUTIL.F전표적요_lanlezo(s적요, fieldName).Trim()
                Case ""
                    ' An out-of-range code falls back to element 0. For example, with a품목구분 of
                    ' length 3, a code of 5 or -1 gives a품목구분(0), while 2 gives a품목구분(2). CInt
                    ' rounds a fractional value before the range test.
                    itemIdx = CInt(asae(index))
                    If itemIdx >= 0 And itemIdx <= config.a품목구분.Length - 1 Then
                        itemText = config.a품목구분(itemIdx)
                    Else
                        itemText = config.a품목구분(0)
                    End If
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = itemText
                Case ""
                    ' This uses the same range rule as the item category above, applied to a세무처리:
                    ' any code outside 0 to Length - 1 shows element 0.
                    taxIdx = CInt(asaf(index))
                    If taxIdx >= 0 And taxIdx <= config.a세무처리.Length - 1 Then
                        itemText = config.a세무처리(taxIdx)
                    Else
                        itemText = config.a세무처리(0)
                    End If
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = itemText
                Case ""
                    ' util.drSPLIT splits s적요 and only element 0 of its result is written.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.drSPLIT(s적요, "", 2, 1000)(0)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ILUTIL.F적요공백_뒤(s적요)
                Case "", "", "", "", ""
                    ' All five names call F철강통합_변환 with the same inputs plus fieldName, so the
                    ' output differs per column only through that name.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ILUTIL.F철강통합_변환(asea, CStr(arxv(index)), CStr(arxr(index)), fieldName, d행수량, d행단가, arwh, arvv)
                Case ""
                    ' Only positive codes are looked up. DefaultView.Find searches on the view's
                    ' Sort key and returns -1 when nothing matches, which leaves the cell
                    ' unchanged. The found position is kept in the form field ascb.
                    If arxg(index) > 0 Then
                        ascb = dt거래처.DefaultView.Find(arxg(index))
                        If ascb > -1 Then
                            frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.NullToStr(dt거래처.DefaultView(ascb)(""))
                        End If
                    End If
                Case ""
                    ' The cell text is cleared first, and then ItemUT.PHOTO인식 is handed the same
                    ' sheet, row and column with arzv(index) and arxq(index).
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = ""
                    ItemUT.PHOTO인식(frm출력.fpS, row, frm출력.pos(fieldName, True), CStr(arzv(index)), CStr(arxq(index)))
                Case ""
                    ' Each of the next cases converts bigo.사원수수료 with CDec. From it they derive
                    ' the per-unit fee, the fee times d행수량, arwh minus that total, and that
                    ' remainder as a percentage of arwh. With a fee of 50, d행수량 10 and arwh 2000,
                    ' the results are 50, 500, 1500 and 75.
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRG(CDec(bigo.사원수수료), config.xxPICPR, "")
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(CDec(bigo.사원수수료) * d행수량, config.xxPICGUM, "", -1, -1)
                Case ""
                    frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(arwh - CDec(bigo.사원수수료) * d행수량, config.xxPICGUM, "", -1, -1)
                Case ""
                    ' When arwh is 0, a formatted zero is written instead of dividing, since
                    ' Decimal division by zero throws.
                    If arwh = 0 Then
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA(0D, config.xxPICGUM, "", -1, -1)
                    Else
                        frm출력.fpS.Cells(row, frm출력.pos(fieldName, True)).Text = util.TRA((arwh - CDec(bigo.사원수수료) * d행수량) / arwh * 100D, config.xxPICGUM, "", -1, -1)
                    End If
            End Select
        Next
    End Sub

#End Region

End Class
