Option Strict Off
Option Explicit On
Partial Public Class TGPR
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Turns one sorted item row into a single fixed-width print line by walking the configured
    ''' column table anqv in order and appending each column's text, padded to that column's width.
    ''' Row values come by position from the row array in al정렬 at index정렬. Item attributes, category
    ''' names, prices and barcodes are looked up by item number through ItemUT, DBUtil and ILUTIL
    ''' over ParamConn. While the is헤더기록 flag is set, a padded header entry for every column is also
    ''' collected into config.x품목란확장_헤더. The flag is cleared on return, so headers are gathered for
    ''' only the first row printed after the caller sets it.
    ''' </summary>
    Public Function F품목란(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal al정렬 As ArrayList, ByVal index정렬 As Integer) As String

        Dim sss As String
        Dim istr2품목명 As String
        Dim n수량정렬 As Integer
        Dim msuju1 As Integer
        Dim astr품목명 As String
        Dim mhang As Integer
        Dim i항목길이 As Integer
        Dim astr항목 As String
        Dim astr항명 As String
        Dim lngREC_NO As Integer
        Dim lngSA_NO As Integer
        Dim mqty As Decimal
        Dim v_품목길이 As Integer
        Dim mdanga As Decimal

        Dim txt비고 As String

        Dim mgongList As Decimal
        Dim mvat As Decimal

        ' str1 through str10 hold raw text fields from the row array, and only some of them are
        ' used by the columns below.
        Dim str1, str2, str3, str4, str5, str7, str8, str9, str10 As String
        Dim m제품코드 As Decimal

        Dim msuryang As Decimal
        ' These are locals, so every call starts them at zero; the supply-rate block below relies
        ' on that for mext1 and mext2.
        Dim madd, maddvat, mtot, mext1, mext2, mextsum As Decimal
        Dim txt할인1, txt할인2 As String
        Dim k As Integer

        ' The row is unpacked by fixed position 0 to 19, and under Option Strict Off each element
        ' is converted late-bound, so a non-numeric value in a numeric slot throws
        ' InvalidCastException here. lngSA_NO is assigned from both slot 6 and slot 15, so the
        ' slot 15 value is the one used.
        n수량정렬 = al정렬(index정렬)(0)
        lngREC_NO = al정렬(index정렬)(1)
        msuju1 = al정렬(index정렬)(2)
        v_품목길이 = al정렬(index정렬)(3)
        astr품목명 = al정렬(index정렬)(4)
        str4 = al정렬(index정렬)(5)
        lngSA_NO = al정렬(index정렬)(6)
        mqty = al정렬(index정렬)(7)
        str1 = al정렬(index정렬)(8)
        str9 = al정렬(index정렬)(9)
        str2 = al정렬(index정렬)(10)
        mgongList = al정렬(index정렬)(11)
        str3 = al정렬(index정렬)(12)
        mvat = al정렬(index정렬)(13)
        str10 = al정렬(index정렬)(14)
        lngSA_NO = al정렬(index정렬)(15)
        i항목길이 = al정렬(index정렬)(16)
        str7 = al정렬(index정렬)(17)
        m제품코드 = al정렬(index정렬)(18)
        str8 = al정렬(index정렬)(19)

        ' The unit price is parsed from the text in slot 10. The 단가, 공급단가, 할인율, 할증율 and steel
        ' columns all use this parsed value.
        mdanga = util.drVAL(str2, True)

        ' With this setting on, every column built from astr품목명 prints only padding: 품목명, 품목명우측,
        ' 자유규격, 품목명앞 and 적요뒤.
        If util.cfg숫자("발행", "품목단말기", "") = 1 Then astr품목명 = ""


        sss = ""


        ' A fresh header list is built, so headers from an earlier slip never mix with this one.
        If is헤더기록 Then config.x품목란확장_헤더 = New ArrayList

        ' Each row of anqv is one column, and rows are appended in table order. Column k holds the
        ' key (0), width (1), note (2) and caption (3). The printed line is the concatenation of
        ' these widths, except for the columns noted below.
        For k = 0 To anqv.GetUpperBound(0)
            mhang = CInt(anqv(k, 1))
            astr항목 = anqv(k, 0).ToString
            astr항명 = anqv(k, 3).ToString
            txt비고 = anqv(k, 2).ToString

            ' Each header entry is {padded caption, width, note, key}. An entry is added for every
            ' table row, including rows whose key matches no Case below.
            If is헤더기록 Then
                ' An empty note uses the prtASPACE pad and blanks the caption when the key
                ' contains a comma. A non-empty note uses prtRSPACE and blanks the caption when
                ' the key contains a plus sign. Otherwise the caption comes from 항명, falling back
                ' to the key itself.
                If txt비고 = "" Then
                    If util.drAT(",", astr항목, False) > 0 Then
                        config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(" ", mhang), mhang, txt비고, astr항목})
                    ElseIf astr항명 <> "" Then
                        config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(astr항명, mhang), mhang, txt비고, astr항목})
                    Else
                        config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(astr항목, mhang), mhang, txt비고, astr항목})
                    End If
                Else
                    If util.drAT("+", astr항목, False) > 0 Then
                        config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(" ", mhang), mhang, txt비고, astr항목})
                    ElseIf astr항명 <> "" Then
                        config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(astr항명, mhang), mhang, txt비고, astr항목})
                    Else
                        config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(astr항목, mhang), mhang, txt비고, astr항목})
                    End If
                End If
            End If


            ' Keys must match exactly, and Select Case takes the first matching Case. An unmatched
            ' key reaches Case Else and adds no characters, which shifts every later column left
            ' by that width.
            Select Case astr항목
                ' The item-dependent columns print mhang spaces when lngREC_NO is 0 or negative,
                ' so the following columns keep their positions on rows without an item number.
                Case "제품코드"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.drSTR(lngREC_NO, mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If
                Case "품번"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.drSTR(ItemUT.ItemReadFast(ParamConn, "품번", lngREC_NO), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "품번명"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(ItemUT.ItemReadFast(ParamConn, "품번명", lngREC_NO), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If


                Case "대분류명"
                    If lngREC_NO > 0 Then
                        ' This is a two-step lookup: the item's 대분류 code is read first, then that
                        ' code is turned into a name by ItemUT.F대분류명.
                        sss = sss & "" & util.prtASPACE(ItemUT.F대분류명(ParamConn, ItemUT.ItemReadFast(ParamConn, "대분류", lngREC_NO), 0), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "중분류명"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(ItemUT.ItemReadFast(ParamConn, "중분류명", lngREC_NO), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "소분류명"
                    If lngREC_NO > 0 Then
                        ' This column pads the trimmed value to mhang, like the other columns.
                        sss = sss & "" & util.prtASPACE(ItemUT.ItemReadFast(ParamConn, "소분류명", lngREC_NO).Trim, mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "구분없는"
                    ' The filler and tag columns are built by util.REPL from the tag text and the
                    ' width, whether or not the row has an item number.
                    sss &= util.REPL(" ", mhang)
                Case "품목란C-태그"
                    sss &= util.REPL("{C}", mhang)
                Case "품목란B-태그"
                    sss &= util.REPL("{B}", mhang)
                Case "품목란I-태그"
                    sss &= util.REPL("{I}", mhang)

                Case "제조사명"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(ItemUT.ItemReadFast(ParamConn, "제조사명", lngREC_NO), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "매입처명"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(ItemUT.ItemReadFast(ParamConn, "매입처명", lngREC_NO), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "거래처명"
                    If lngSA_NO > 0 AndAlso MainUt.F특수업종(24) Then
                        sss = sss & "" & util.prtASPACE(DBUtil.SaReadFast(ParamConn, "상호", lngSA_NO, True), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "총수량"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(mqty, config.xxPICEA), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "규격"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(ItemUT.ItemReadFast(ParamConn, "규격", lngREC_NO), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "품목명"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(astr품목명, mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "품목명우측"
                    sss = sss & "" & util.drRIGHT(astr품목명, mhang)

                Case "품번확장"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(ItemUT.ItemReadFast(ParamConn, "품번확장", lngREC_NO), config.xxPICPR), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "품번확장편집"
                    If lngREC_NO > 0 Then
                        ' The stored 품번확장편집 value is multiplied by the row quantity before
                        ' formatting. For example, 150 with a quantity of 4 prints 600.
                        sss = sss & "" & util.prtRSPACE(util.TRA(ItemUT.ItemReadFast(ParamConn, "품번확장편집", lngREC_NO) * mqty, config.xxPICPR), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "수량BOX"
                    If lngREC_NO > 0 Then
                        ' m박스표기 is set only while it is still empty, so the first box-type column
                        ' reached on the slip decides its value. The 박스 column sets it to a
                        ' different text.
                        If m박스표기 = "" Then m박스표기 = "BOX"
                        msuryang = ItemUT.ItemReadFast(ParamConn, "수량BOX", lngREC_NO)
                        ' Ea2Box receives the per-box quantity read for the item and the row
                        ' quantity. The 수량BOX소수 case below differs only by passing True as the
                        ' last argument.
                        sss = sss & "" & util.prtASPACE(MainUt.Ea2Box(msuryang, mqty, False), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "수량BOX소수"
                    If lngREC_NO > 0 Then
                        If m박스표기 = "" Then m박스표기 = "BOX"
                        msuryang = ItemUT.ItemReadFast(ParamConn, "수량BOX", lngREC_NO)
                        sss = sss & "" & util.prtASPACE(MainUt.Ea2Box(msuryang, mqty, True), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "자유규격1", "자유규격2"
                    If lngREC_NO > 0 Then
                        ' util.NullToStr guards the item's 규격 before it is split. F자유규격 returns a
                        ' pair: 자유규격1 prints element 0 and 자유규격2 prints element 1.
                        str5 = util.NullToStr(ItemUT.ItemReadFast(ParamConn, "규격", lngREC_NO))
                        istr2품목명 = astr품목명
                        If astr항목 = "자유규격1" Then
                            sss = sss & "" & util.prtASPACE(MainUt.F자유규격(str5, istr2품목명)(0), mhang)
                        Else
                            sss = sss & "" & util.prtASPACE(MainUt.F자유규격(str5, istr2품목명)(1), mhang)
                        End If
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                ' This key is computed on each pass. Because an earlier literal Case wins, this
                ' branch is reached only when the computed text differs from every key above. It
                ' prints only when MainUt.F특수업종(24) is true, and otherwise adds nothing.
                Case config.SaName("거래처") & "명"
                    If lngSA_NO > 0 AndAlso MainUt.F특수업종(24) Then
                        sss = sss & "" & util.prtASPACE(DBUtil.SaReadFast(ParamConn, "상호", lngSA_NO, True), mhang)
                    Else
                        sss &= ""
                    End If

                Case "수량"
                    ' Item numbers listed in config.x특수목적_비품목코드 print blank quantities, because
                    ' util.ASCAN returns -1 only when the number is absent from that list.
                    If lngREC_NO > 0 AndAlso util.ASCAN(config.x특수목적_비품목코드, lngREC_NO) = -1 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(mqty, config.xxPICEA), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "박스"
                    If m박스표기 = "" Then m박스표기 = "박스"
                    ' The box count shown here is the value unpacked from slot 18 into m제품코드,
                    ' formatted with config.xxPIC박스.
                    If config.cfgFJUNINP5 = 5 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(m제품코드, config.xxPIC박스), mhang)
                    Else
                        sss = sss & "" & util.prtRSPACE(util.TRA(m제품코드, config.xxPIC박스), mhang)
                    End If

                Case "단가"
                    ' The unit price prints only when config.cfgDANGA_PR is 0, the row has an item
                    ' number, and that number is not in the special-purpose list.
                    If lngREC_NO > 0 AndAlso config.cfgDANGA_PR = 0 AndAlso util.ASCAN(config.x특수목적_비품목코드, lngREC_NO) = -1 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(mdanga, config.xxPICPR), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "공급가"
                    If lngREC_NO > 0 Then
                        If config.cfgDANGA_PR = 0 Then
                            sss = sss & "" & util.prtRSPACE(util.TRA(mgongList, config.xxPICGUM), mhang)
                        Else
                            sss = sss & "" & util.SPACE(mhang)
                        End If
                    ElseIf config.cfgDANGA_PR = 0 Then
                        ' For rows without an item number, setting 2 prints the supply amount
                        ' alone, and any other value prints supply plus VAT. For example, a supply
                        ' of 10000 with VAT of 1000 prints 10000 or 11000.
                        Select Case util.cfg숫자("발행", "비품목공급가", "")
                            Case 1
                                sss = sss & "" & util.prtRSPACE(util.TRA(mgongList + mvat, config.xxPICGUM), mhang)
                            Case 2
                                sss = sss & "" & util.prtRSPACE(util.TRA(mgongList, config.xxPICGUM), mhang)
                            Case Else
                                sss = sss & "" & util.prtRSPACE(util.TRA(mgongList + mvat, config.xxPICGUM), mhang)
                        End Select
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "부가세"
                    If lngREC_NO > 0 Then
                        If config.cfgDANGA_PR = 0 Then
                            sss = sss & "" & util.prtRSPACE(util.TRA(mvat, config.xxPICGUM), mhang)
                        Else
                            sss = sss & "" & util.SPACE(mhang)
                        End If
                    ElseIf config.cfgDANGA_PR = 0 Then
                        ' For rows without an item number, VAT prints only under setting 1 or 2,
                        ' and every other value leaves the column blank.
                        Select Case util.cfg숫자("발행", "비품목부가세", "")
                            Case 1
                                sss = sss & "" & util.prtRSPACE(util.TRA(mvat, config.xxPICGUM), mhang)
                            Case 2
                                sss = sss & "" & util.prtRSPACE(util.TRA(mvat, config.xxPICGUM), mhang)
                            Case Else
                                sss = sss & "" & util.SPACE(mhang)
                        End Select
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                ' Memo columns map to row slots: 메모 uses slot 17, 메모1 uses slot 9 and 메모2 uses
                ' slot 5.
                Case "메모", "메모1", "메모2"
                    Select Case astr항목
                        Case "메모"
                            sss = sss & "" & util.prtASPACE(str7, mhang)
                        Case "메모1"
                            sss = sss & "" & util.prtASPACE(str9, mhang)
                        Case "메모2"
                            sss = sss & "" & util.prtASPACE(str4, mhang)
                    End Select

                Case "순번"
                    ' The sequence number is the zero-based index plus one, so the first sorted
                    ' row prints 1.
                    sss = sss & "" & util.drSTR(index정렬 + 1, mhang)

                Case "입고단가"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(ItemUT.ItemReadFast(ParamConn, "입고단가", lngREC_NO), config.xxPICPR), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "입고금액"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(ItemUT.ItemReadFast(ParamConn, "입고단가", lngREC_NO) * mqty, config.xxPICPR), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "이익금액"
                    If lngREC_NO > 0 Then
                        ' Profit is the supply amount minus purchase price times quantity. For
                        ' example, 10000 − 3000 × 2 prints 4000.
                        sss = sss & "" & util.prtRSPACE(util.TRA(mgongList - ItemUT.ItemReadFast(ParamConn, "입고단가", lngREC_NO) * mqty, config.xxPICGUM), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "합계금액"
                    sss = sss & "" & util.prtRSPACE(util.TRA(mgongList + mvat, config.xxPICGUM), mhang)

                Case "공급률금액", "공급률부가세", "공급률합계", "공급률단가", "추가금액1", "추가금액2", "추가금액합계", "추가총합계"
                    ' Non-positive quantities use the sales rate on the absolute supply amount, so
                    ' for returns the added amount is never negative when that rate is
                    ' non-negative. For example, a supply of −5000 with a rate of 0.1 gives 500.
                    If mqty > 0 Then
                        madd = mgongList * p거래처공급률
                    Else
                        madd = util.ABS(mgongList) * p거래처판매율
                    End If
                    ' Worked example: supply 10000, VAT 1000, quantity 2, rate 0.05. The added
                    ' amount is 500, the added VAT is 1000 + 50 = 1050, and the total is 11550.
                    ' 공급률단가 then prints 11550 / 2 = 5775.
                    maddvat = mvat + madd * 0.1
                    mtot = mgongList + madd + maddvat
                    ' Within one call lngREC_NO never changes, so for rows without an item number
                    ' mext1 and mext2 stay at their initial zero.
                    If lngREC_NO > 0 Then
                        mext1 = mqty * ItemUT.ItemReadFast(ParamConn, "추가금액1", lngREC_NO)
                        mext2 = mqty * ItemUT.ItemReadFast(ParamConn, "추가금액2", lngREC_NO)
                    End If
                    mextsum = mext1 + mext2
                    Select Case astr항목
                        Case "공급률금액"
                            sss = sss & "" & util.prtRSPACE(util.TRA(madd, config.xxPICGUM), mhang)
                        Case "공급률부가세"
                            sss = sss & "" & util.prtRSPACE(util.TRA(maddvat, config.xxPICGUM), mhang)
                        Case "공급률합계"
                            sss = sss & "" & util.prtRSPACE(util.TRA(mtot, config.xxPICGUM), mhang)
                        Case "공급률단가"
                            ' Decimal division by zero throws, so a zero quantity prints 0 instead
                            ' of dividing.
                            If mqty = 0 Then
                                sss = sss & "" & util.prtRSPACE(util.TRA(0, config.xxPICGUM), mhang)
                            Else
                                sss = sss & "" & util.prtRSPACE(util.TRA(mtot / mqty, config.xxPICGUM), mhang)
                            End If
                        Case "추가금액1"
                            sss = sss & "" & util.prtRSPACE(util.TRA(mext1, config.xxPICGUM), mhang)
                        Case "추가금액2"
                            sss = sss & "" & util.prtRSPACE(util.TRA(mext2, config.xxPICGUM), mhang)
                        Case "추가금액합계"
                            sss = sss & "" & util.prtRSPACE(util.TRA(mextsum, config.xxPICGUM), mhang)
                        Case "추가총합계"
                            sss = sss & "" & util.prtRSPACE(util.TRA(mextsum + mtot, config.xxPICGUM), mhang)
                    End Select

                Case "부가세포함단가"
                    ' The VAT-inclusive unit price is (supply + VAT) / quantity, for example
                    ' (10000 + 1000) / 2 = 5500. A zero quantity prints 0 to avoid the division.
                    If mqty = 0 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(0, config.xxPICPR), mhang)
                    Else
                        sss = sss & "" & util.prtRSPACE(util.TRA((mgongList + mvat) / mqty, config.xxPICPR), mhang)
                    End If

                Case "바코드"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(ItemUT.ItemReadFast(ParamConn, "바코드", lngREC_NO), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "바코드앞"
                    If lngREC_NO > 0 Then
                        ' The front and back barcode columns print the pieces util.SUBS returns
                        ' for arguments (1, 6) and (11, 10) of the stored barcode.
                        sss = sss & "" & util.prtASPACE(util.SUBS(ItemUT.ItemReadFast(ParamConn, "바코드", lngREC_NO), 1, 6), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "바코드뒤"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(util.SUBS(ItemUT.ItemReadFast(ParamConn, "바코드", lngREC_NO), 11, 10), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "유효일자"
                    ' This column prints only when MainUt.VIP유료(False) is true, and otherwise adds
                    ' no characters. The value is read by the form's mDate together with the
                    ' number unpacked from slot 16.
                    If MainUt.VIP유료(False) Then
                        sss = sss & "" & util.prtASPACE(util.SUBS(ILUTIL.IL91ReadFast(ParamConn, mDate, "유효일자", i항목길이), 10, 8), mhang)
                    Else
                        sss &= ""
                    End If

                Case "공급단가"
                    ' When the item's 과세구분 is 0 the parsed price is divided by 1.1, so 11000
                    ' prints 10000. Every other row, including rows without an item number, prints
                    ' the price unchanged.
                    If lngREC_NO > 0 AndAlso ItemUT.ItemReadFast(ParamConn, "과세구분", lngREC_NO) = 0 Then
                        sss = sss & "" & util.prtRSPACE(util.TRA(mdanga / 1.1, config.xxPICPR), mhang)
                    Else
                        sss = sss & "" & util.prtRSPACE(util.TRA(mdanga, config.xxPICPR), mhang)
                    End If

                Case "품목명앞"
                    ' Only the part before the first "/" of the item name is printed.
                    sss = sss & "" & util.prtASPACE(util.drSPLIT(astr품목명, "/", 2, 1000)(0), mhang)

                Case "적요뒤"
                    sss = sss & "" & util.prtASPACE(ILUTIL.F적요공백_뒤(astr품목명), mhang)

                Case "과세구분명"
                    If lngREC_NO > 0 Then
                        sss = sss & "" & util.prtASPACE(ItemUT.VATKIND(ItemUT.ItemReadFast(ParamConn, "과세구분", lngREC_NO)), mhang)
                    Else
                        sss = sss & "" & util.SPACE(mhang)
                    End If

                Case "비고앞"
                    ' This is the same split as above, but applied to the note text from slot 19.
                    sss = sss & "" & util.prtASPACE(util.drSPLIT(str8, "/", 2, 1000)(0), mhang)

                Case "철강중량", "철강수량", "철강금액", "철강단가"
                    ' Both steel groups use one conversion with the row's quantity, price, supply
                    ' amount and note. Numeric results use the prtRSPACE pad and descriptive
                    ' results use prtASPACE.
                    sss = sss & "" & util.prtRSPACE(ILUTIL.F철강통합_변환(Nothing, lngREC_NO, astr항목, mqty, mdanga, mgongList, str8), mhang)

                Case "철강규격", "철강재질", "철강두께"
                    sss = sss & "" & util.prtASPACE(ILUTIL.F철강통합_변환(Nothing, lngREC_NO, astr항목, mqty, mdanga, mgongList, str8), mhang)

                Case "할인율"
                    ' The same rate helper serves both columns, and its boolean argument selects
                    ' discount (True) or surcharge (False).
                    txt할인1 = ILUTIL.F할인할증률(mdanga, 0, lngREC_NO, True, ParamConn)
                    sss = sss & "" & util.prtASPACE(txt할인1, mhang)

                Case "할증율"
                    txt할인2 = ILUTIL.F할인할증률(mdanga, 0, lngREC_NO, False, ParamConn)
                    sss = sss & "" & util.prtASPACE(txt할인2, mhang)

                Case Else
                    sss &= ""
            End Select
        Next

        ' is헤더기록 is cleared after the loop, so later rows on the slip add no header entries until
        ' the caller sets it again.
        is헤더기록 = False

        Return sss

    End Function
End Class
