Imports DzNET.cConst, System.IO
Imports FarPoint.Win.Spread.CellType

Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드(W) "

    ''' <summary>
    ''' Fills every configured column of the last row of ascl.fpS with values for the transaction
    ''' line at position index. It walks the entries of ascl.spFIELD and reads each entry's field
    ''' name from element 0. ascl.pos(fieldName, True) maps that name to a spreadsheet column.
    ''' Values that vary per line come from the form's arrays read at index, while scalar form
    ''' fields give the same value on every line; many amounts are formatted by util.TRA or util.TRG
    ''' with a format from config. The caller must add the target row before calling, because the
    ''' row is always taken as RowCount - 1.
    ''' </summary>
    Private Sub F출력행채우기(ByVal index As Int32)
        Dim fieldName As String
        Dim col As Integer
        ' Every write in this call lands on one row: with RowCount 5, all cells go to row 4.
        Dim row As Integer = ascl.fpS.RowCount - 1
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
        For col = 1 To ascl.spFIELD.GetUpperBound(0)
            fieldName = ascl.spFIELD(col, 0)
            ' Select Case runs only the first Case whose label matches; a field name that matches
            ' no label leaves its cell untouched.
            Select Case fieldName
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.YEAR4(arvo)
                Case ""
                    ' index is zero-based, so the first transaction line is numbered 1.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(index + 1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxq(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxr(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arvz)
                Case ""
                    ' The case above writes arvz unchanged, while this one passes arvz and asdg to
                    ' MainUt.KSTR2 and writes its result.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = MainUt.KSTR2(arvz, asdg)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asdz
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asea
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asdx
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asdu
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = arvt
                Case ""
                    ' This case and the next both use the length argument 20, with starts 1 and
                    ' 21, so they read adjacent slices of arvu.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.SUBS(arvu, 1, 20)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.SUBS(arvu, 21, 20)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = bigo.컴퓨터이름
                Case ""
                    ' arvu is decoded again just before PDA_엑셀변환표식 is read, on top of the decoding
                    ' done before the loop.
                    bigo.Decoding(arvu)
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = bigo.PDA_엑셀변환표식
                Case "", ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = arvv
                Case ""
                    ' Because And and Or do not short-circuit, every operand is evaluated,
                    ' including the cfg숫자 call and the array search. Example: arvw = 7, 7 listed
                    ' in x특수목적_비품목코드, rd건별처리 unchecked and cfg숫자 nonzero, so nothing is written by
                    ' this If.
                    If arvw > 0 And (rd건별처리.Checked Or util.cfg숫자("", "", "") = 0 Or Array.IndexOf(config.x특수목적_비품목코드, arvw) = -1) Then
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(asdg, config.xxPICEA, "", -1, -1)
                    End If
                    ' This fallback applies only when arvw is 0, ck외부파일작성용 is checked and arwe is
                    ' positive. It cannot overlap the If above, which needs arvw > 0. A negative
                    ' arvw writes nothing in this case.
                    If arvw = 0 AndAlso ck외부파일작성용.Checked AndAlso arwe > 0 Then
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(arwe, "", "", -1, -1)
                    End If
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(asdh, config.xxPIC박스, "", -1, -1)
                Case ""
                    ' This follows the same split as the asdg case: asdi with xxPICPR when arvw >
                    ' 0, otherwise arwg under the same external-file condition. There is no
                    ' special-code test here.
                    If arvw > 0 Then
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(asdi, config.xxPICPR, "", -1, -1)
                    End If
                    If arvw = 0 AndAlso ck외부파일작성용.Checked AndAlso arwg > 0 Then
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(arwg, "", "", -1, -1)
                    End If
                Case ""
                    ' This case and the next two apply the same TRG format, xxPICGUM, to asdo,
                    ' asdq and asdr.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRG(asdo, config.xxPICGUM, "")
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRG(asdq, config.xxPICGUM, "")
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRG(asdr, config.xxPICGUM, "")
                ' This label is computed at run time by config.SaName, so the name it matches
                ' depends on configuration. It writes the same aseb as the case below.
                Case config.SaName("")
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = aseb
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = aseb
                Case ""
                    ' Per-line arrays are read at index and converted with CStr, so these cells
                    ' show each element's default string form with no format picture.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryx(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryy(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryz(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arza(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzb(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asdv
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxp(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asdy
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxs(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxt(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxv(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(asdm)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(asdl)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asdw
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxz(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arya(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryb(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arye(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryf(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryg(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryh(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryi(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxx(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxy(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryl(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arym(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryn(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryj(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryk(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryo(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryp(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryq(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryc(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryd(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzd(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzp(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzc(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arze(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzh(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzi(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzj(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzk(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzn(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzo(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzf(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzg(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzr(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzs(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzt(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzu(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzq(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzl(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arzm(index))
                ' A name that matches here writes nothing, and since Select Case stops at the
                ' first match, the cell keeps whatever text it had.
                Case ""
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxb(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxf(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(asdn, config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRG(asdj, config.xxPICGUM, "")
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(asdk, "", "", -1, -1)
                Case ""
                    ' util.drVAL turns the string form of arxs(index) into a number, which is
                    ' multiplied by arwe and written with CStr, unformatted. For example, 2.5
                    ' times 4 is written as 10.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(util.drVAL(CStr(arxs(index)), True) * CDbl(arwe))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryr(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arys(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryt(index))
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(aryu(index))
                Case ""
                    ' Each element goes through CDec before formatting with xxPICPR. An element
                    ' that CDec cannot convert raises an exception, which leaves the remaining
                    ' columns of this row unfilled.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(arzw(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(arzx(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(arzy(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(arzz(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(asaa(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(asab(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asec
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(asac(index)), config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(asds, config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(asdt, config.xxPICPR, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ased
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asef
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = asee
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = aseg
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = CStr(arxu(index))
                Case "", "", ""
                    ' Three field names share one Split of arwv(index). ReDim Preserve then forces
                    ' exactly three slots: if Split yields two pieces, parts(2) is Nothing, and if
                    ' it yields four, the fourth is dropped.
                    parts = Split(CStr(arwv(index)), "", -1, CompareMethod.Binary)
                    ReDim Preserve parts(2)
                    ' The inner Select picks which of the three pieces this column receives.
                    Select Case fieldName
                        Case ""
                            ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = parts(0)
                        Case ""
                            ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = parts(1)
                        Case ""
                            ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = parts(2)
                    End Select
                Case ""
                    ' The CDec value is stored in the form field ascc, so it stays there after
                    ' this call. It is passed with arwe to MainUt.Ea2Box.
                    ascc = CDec(asad(index))
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = MainUt.Ea2Box(ascc, arwe, True, 0, 0, False)
                Case "", ""
                    ' MainUt.F자유규격 receives asea and asdu and returns an array. One field name
                    ' takes element 0 and the other takes element 1, and the function is called
                    ' once for each of these columns.
                    spec = asea
                    unit = asdu
                    If fieldName = "" Then
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = MainUt.F자유규격(spec, unit)(0)
                    Else
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = MainUt.F자유규격(spec, unit)(1)
                    End If
                Case ""
                    ' The ILUTIL lookups below all take asch, the YEAR4 form of arvo, arvx, arvz
                    ' and arwa, so every lookup for one line uses the same key.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ILUTIL.GTIT확인(asch, util.YEAR4(arvo), arvx, arvz, arwa)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ILUTIL.GTIT전표비고(asch, util.YEAR4(arvo), arvx, arvz, arwa, "")
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ILUTIL.GTIT전표비고(asch, util.YEAR4(arvo), arvx, arvz, arwa, "")
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ILUTIL.GTIT전표비고(asch, util.YEAR4(arvo), arvx, arvz, arwa, "")
                Case ""
                    ' This takes the SUBS slice of the GTIT전표비고 result with start 1 and length 8,
                    ' then passes it through util.YEAR4.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.YEAR4(util.SUBS(ILUTIL.GTIT전표비고(asch, util.YEAR4(arvo), arvx, arvz, arwa, ""), 1, 8))
                Case "", "", "", "", ""
                    ' Five names share this case. F전표적요_lanlezo receives fieldName along with
                    ' arvt, so one call serves all five columns, and the result is trimmed before
                    ' writing.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ILUTIL.F전표적요_lanlezo(arvt, fieldName).Trim()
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
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = itemText
                Case ""
                    ' This uses the same range rule as the item category above, applied to a세무처리:
                    ' any code outside 0 to Length - 1 shows element 0.
                    taxIdx = CInt(asaf(index))
                    If taxIdx >= 0 And taxIdx <= config.a세무처리.Length - 1 Then
                        itemText = config.a세무처리(taxIdx)
                    Else
                        itemText = config.a세무처리(0)
                    End If
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = itemText
                Case ""
                    ' util.drSPLIT splits arvt and only element 0 of its result is written.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.drSPLIT(arvt, "", 2, 1000)(0)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ILUTIL.F적요공백_뒤(arvt)
                Case "", "", "", "", ""
                    ' All five names call F철강통합_변환 with the same inputs plus fieldName, so the
                    ' output differs per column only through that name.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ILUTIL.F철강통합_변환(asea, CStr(arxv(index)), CStr(arxr(index)), fieldName, arwe, arwg, arwh, arvv)
                Case ""
                    ' Only positive codes are looked up. DefaultView.Find searches on the view's
                    ' Sort key and returns -1 when nothing matches, which leaves the cell
                    ' unchanged. The found position is kept in the form field ascb.
                    If arxg(index) > 0 Then
                        ascb = ascx.DefaultView.Find(arxg(index))
                        If ascb > -1 Then
                            ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.NullToStr(ascx.DefaultView(ascb)(""))
                        End If
                    End If
                Case ""
                    ' The cell text is cleared first, and then ItemUT.PHOTO인식 is handed the same
                    ' sheet, row and column with arzv(index) and arxq(index).
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = ""
                    ItemUT.PHOTO인식(ascl.fpS, row, ascl.pos(fieldName, True), CStr(arzv(index)), CStr(arxq(index)))
                Case ""
                    ' Each of the next cases converts bigo.사원수수료 with CDec. From it they derive
                    ' the per-unit fee, the fee times arwe, arwh minus that total, and that
                    ' remainder as a percentage of arwh. With a fee of 50, arwe 10 and arwh 2000,
                    ' the results are 50, 500, 1500 and 75.
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRG(CDec(bigo.사원수수료), config.xxPICPR, "")
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(CDec(bigo.사원수수료) * arwe, config.xxPICGUM, "", -1, -1)
                Case ""
                    ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(arwh - CDec(bigo.사원수수료) * arwe, config.xxPICGUM, "", -1, -1)
                Case ""
                    ' When arwh is 0, a formatted zero is written instead of dividing, since
                    ' Decimal division by zero throws.
                    If arwh = 0 Then
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA(0D, config.xxPICGUM, "", -1, -1)
                    Else
                        ascl.fpS.Cells(row, ascl.pos(fieldName, True)).Text = util.TRA((arwh - CDec(bigo.사원수수료) * arwe) / arwh * 100D, config.xxPICGUM, "", -1, -1)
                    End If
            End Select
        Next
    End Sub

#End Region

End Class
