Option Strict Off
Option Explicit On

Imports System.Data.OleDb


Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the customer code that the buyer lookups read.
    ''' </summary>
    Dim apib As Integer
    ''' <summary>
    ''' Indexed by FpsDB row number, so it needs at least as many slots as FpsDB has rows.
    ''' </summary>
    Dim apjd() As ArrayList
    Dim a일자() As String ' 일자
    Dim a품목코드() As Integer ' 품목코드
    Dim a단가() As Decimal ' 단가
    Dim a부가세단가() As Decimal ' 부가세단가
    Dim a공급가() As Decimal ' 공급가
    Dim a세액() As Decimal ' 세액
    Dim a규격() As String ' 규격
    Dim a품목명() As String ' 품목명

    Dim apjp As fp유틸

    Public Function F낱장분리기(ByVal ParamConn As OleDbConnection, ByVal s As Integer) As Boolean

        Dim nind As Integer
        Dim i As Integer
        Dim j As Integer
        Dim v외품목명 As String
        Dim v품목명 As String
        Dim v규격 As String
        Dim g1 As String
        Dim g2 As String
        Dim m1위변 As String
        Dim v0215호 As String

        v외품목명 = ""
        v품목명 = ""
        v규격 = ""
        g1 = ""
        g2 = ""
        m1위변 = ""

        Dim 단가합 As Decimal
        Dim 세액합 As Decimal
        Dim 합계단가합 As Decimal
        Dim 합계세액합 As Decimal

        Dim ii As Integer
        ii = 0

        ' The first item replaces this with the customer code before the buyer lookups read it.
        apib = CInt(FpS.Cells(s, apjo.pos("N품목코드", True, True)).Value)

        For j = 0 To a일자.GetUpperBound(0)

            ' nind counts the items handled so far; values 1 to 3 map to numbered slots, and 4 and
            ' above are pooled.
            nind = nind + 1

            ' Example: with six items, j = 3 to 5 give nind = 4 to 6; each adds its supply value
            ' and tax to both the pooled and the grand totals, then jumps to k1, so its name is
            ' still stored but no slot is written.
            If nind >= 4 Then
                합계단가합 = 합계단가합 + a공급가(j)
                합계세액합 = 합계세액합 + a세액(j)
                단가합 = 단가합 + a공급가(j)
                세액합 = 세액합 + a세액(j)
                If nind = 4 Then
                    ' The pooled entry's label comes from the fourth item only.
                    v외품목명 = CStr(ItemUT.ItemRead("품목명", a품목코드(j), False, False))
                End If
                GoTo k1
            End If

            ' Only the first item creates the row; the second and third jump ahead and fill their
            ' slots in the same row i.
            If j <> 0 Then GoTo k1

            nind = 1

            ' i stays fixed for the rest of the call, so every later write goes to this new row.
            FpsDB.RowCount += 1
            i = FpsDB.RowCount - 1

            FpsDB.Cells(i, apjp.pos("체크", True, True)).Value = True
            apib = util.drVAL(FpS.Cells(s, apjo.pos("N거래처코드", True, True)).Text, True)
            ii = util.drVAL(FpS.Cells(s, apjo.pos("N사업자지점", True, True)).Text, True)
            FpsDB.Cells(i, apjp.pos("공급자(1)사업자번호", True, True)).Text = VatUtil.sv공급자대체("V사업자번호", "", "", False, ii)
            ' Seller number (1) takes the branch override as it is, while (2) falls back to the
            ' configured V사업자번호 when the override returns an empty string.
            v0215호 = VatUtil.sv공급자대체("V사업자번호", "", "", False, ii)
            If v0215호 = "" Then v0215호 = util.cfgRead("V사업자번호", "", "").Trim
            FpsDB.Cells(i, apjp.pos("공급자(2)사업자번호", True, True)).Text = v0215호
            FpsDB.Cells(i, apjp.pos("공급자(1)상호", True, True)).Text = VatUtil.sv공급자대체("V상호", "", "", False, ii)
            FpsDB.Cells(i, apjp.pos("공급자(2)상호", True, True)).Text = VatUtil.sv공급자대체("V상호", "", "", False, ii)

            ' Records the FpS row number that this invoice came from.
            FpsDB.Cells(i, apjp.pos("줄번호", True, True)).Text = CStr(s)
            FpsDB.Cells(i, apjp.pos("발행번호", True, True)).Text = FpS.Cells(s, apjo.pos("N발행번호", True, True)).Text
            FpsDB.Cells(i, apjp.pos("년", True, True)).Text = FpS.Cells(s, apjo.pos("N년", True, True)).Text
            FpsDB.Cells(i, apjp.pos("월", True, True)).Text = FpS.Cells(s, apjo.pos("N월", True, True)).Text
            FpsDB.Cells(i, apjp.pos("반기", True, True)).Text = CStr(util.drVAL(FpS.Cells(s, apjo.pos("N반기", True, True)).Text, True))

            FpsDB.Cells(i, apjp.pos("상태", True, True)).Text = FpS.Cells(s, apjo.pos("N상태", True, True)).Text
            FpsDB.Cells(i, apjp.pos("작성일주민번호", True, True)).Text = FpS.Cells(s, apjo.pos("N작성일주민번호", True, True)).Text
            FpsDB.Cells(i, apjp.pos("비고", True, True)).Text = FpS.Cells(s, apjo.pos("N비고", True, True)).Text
            FpsDB.Cells(i, apjp.pos("품목", True, True)).Text = FpS.Cells(s, apjo.pos("N품목", True, True)).Text
            FpsDB.Cells(i, apjp.pos("세율구분", True, True)).Text = FpS.Cells(s, apjo.pos("N세율구분", True, True)).Text
            FpsDB.Cells(i, apjp.pos("과세기간시작", True, True)).Text = FpS.Cells(s, apjo.pos("N과세기간시작", True, True)).Text
            FpsDB.Cells(i, apjp.pos("과세기간종료", True, True)).Text = FpS.Cells(s, apjo.pos("N과세기간종료", True, True)).Text

            ' A checked date box puts the picked date on the header and on every slot, whatever
            ' the source date is.
            If ck작성일지정.Checked = True Then
                FpsDB.Cells(i, apjp.pos("발행일자", True, True)).Text = util.DTOC4(dt발행일.Value, False)
            Else
                ' A 21-character value contributes its text from position 12 onward; any other
                ' value contributes its first 10 characters.
                If FpS.Cells(s, apjo.pos("N작성일자", True, True)).Text.Trim.Length = 21 Then
                    FpsDB.Cells(i, apjp.pos("발행일자", True, True)).Text = util.SUBS(FpS.Cells(s, apjo.pos("N작성일자", True, True)).Text, 12, 10000000)
                Else
                    FpsDB.Cells(i, apjp.pos("발행일자", True, True)).Text = util.drLEFT(FpS.Cells(s, apjo.pos("N작성일자", True, True)).Text, 10)
                End If
            End If


            FpsDB.Cells(i, apjp.pos("거래번호", True, True)).Text = FpS.Cells(s, apjo.pos("N거래번호", True, True)).Text

            ' The buyer fields come from the customer record keyed by apib, read through
            ' ParamConn.
            FpsDB.Cells(i, apjp.pos("공급받는자사업자번호", True, True)).Text = CStr(DBUtil.GuraeReadFast(ParamConn, "V사업자번호", apib, False, False))
            FpsDB.Cells(i, apjp.pos("공급받는자종사업장번호", True, True)).Text = CStr(DBUtil.GuraeReadFast(ParamConn, "V종사업장번호", apib, False, False))
            FpsDB.Cells(i, apjp.pos("공급받는자상호", True, True)).Text = CStr(DBUtil.GuraeReadFast(ParamConn, "V상호", apib, False, False))

            Dim 품목 As String = FpS.Cells(s, apjo.pos("N품목", True, True)).Text
            Dim 품목S() As String = Split(품목, ",")

            ' Padding to six entries stops indexes up to 5 from throwing when N품목 has fewer
            ' commas; entry 2 is not copied.
            ReDim Preserve 품목S(5)


            FpsDB.Cells(i, apjp.pos("대", True, True)).Text = 품목S(0)
            FpsDB.Cells(i, apjp.pos("중", True, True)).Text = 품목S(1)
            FpsDB.Cells(i, apjp.pos("소", True, True)).Text = 품목S(3)
            FpsDB.Cells(i, apjp.pos("세분", True, True)).Text = 품목S(4)
            FpsDB.Cells(i, apjp.pos("세목", True, True)).Text = 품목S(5)

            ' Cleared here because item names go to the numbered fields instead.
            FpsDB.Cells(i, apjp.pos("품목명", True, True)).Text = ""

            If ck사원별집계.Checked = True Then
                ' The employee name and a comma are put in front of the remark copied from N비고.
                FpsDB.Cells(i, apjp.pos("비고", True, True)).Text = FpS.Cells(s, apjo.pos("N사원명", True, True)).Text + "," + FpsDB.Cells(i, apjp.pos("비고", True, True)).Text
            End If

k1:

            ' Runs for every item, pooled ones included, so a품목명 and a규격 end up filled for all
            ' items.
            v품목명 = CStr(ItemUT.ItemReadFast(ParamConn, "품목명", a품목코드(j), False, False))
            v규격 = ""
            If util.cfg숫자("필지규격사용", , "") = 1 Then

                g1 = CStr(ItemUT.ItemReadFast(ParamConn, "필지앞", a품목코드(j), False, False))
                g2 = util.drLEFT(g1, 2)
                ' g2 is the first two characters of 필지앞, and m1위변 is the two characters that
                ' util.SUBS takes from position 11.
                m1위변 = util.SUBS(g1, 11, 2)

                If g2.Trim.Length > 0 Then
                    ' The name becomes item name, a space, g2, a hyphen, m1위변, then 필지뒤; the spec
                    ' becomes 숲 only when g2 is not blank.
                    v품목명 = CStr(ItemUT.ItemReadFast(ParamConn, "품목명", a품목코드(j), False, False) & " " & g2 & "-" & m1위변 & "" & ItemUT.ItemReadFast(ParamConn, "필지뒤", a품목코드(j), False, False))
                    v규격 = "숲"
                End If
            End If

            a품목명(j) = v품목명
            a규격(j) = v규격

            ' Pooled items already added to the grand totals above, so each item is counted once.
            If nind < 4 Then

                If ck작성일지정.Checked = True Then
                    FpsDB.Cells(i, apjp.pos("발행일자" + util.PSTR(nind), True, True)).Text = util.DTOC4(dt발행일.Value, False)
                Else
                    If FpS.Cells(s, apjo.pos("N작성일자", True, True)).Text.Trim.Length = 21 Then
                        FpsDB.Cells(i, apjp.pos("발행일자" + util.PSTR(nind), True, True)).Text = util.SUBS(FpS.Cells(s, apjo.pos("N작성일자", True, True)).Text, 12, 10000000)
                    Else
                        ' The item's own date from a일자 is used only when no fixed date is set and
                        ' the source date is not 21 characters long.
                        FpsDB.Cells(i, apjp.pos("발행일자" + util.PSTR(nind), True, True)).Text = util.YEAR4(a일자(j))
                    End If
                End If

                합계단가합 = 합계단가합 + a공급가(j)
                합계세액합 = 합계세액합 + a세액(j)

                ' This slot gets the composed name with any parcel parts, while the next field
                ' gets the plain item name.
                FpsDB.Cells(i, apjp.pos("공급핵심필드01-28" + util.PSTR(nind), True, True)).Text = a품목명(j)
                FpsDB.Cells(i, apjp.pos("품목" + util.PSTR(nind), True, True)).Text = CStr(ItemUT.ItemReadFast(ParamConn, "품목명", a품목코드(j), False, False))
                FpsDB.Cells(i, apjp.pos("단가" + util.PSTR(nind), True, True)).Text = util.TRA(a단가(j), config.xxPICEA, , -1, -1)
                FpsDB.Cells(i, apjp.pos("부가세" + util.PSTR(nind), True, True)).Text = util.TRA(a부가세단가(j), config.xxPICPR, , -1, -1)
                FpsDB.Cells(i, apjp.pos("공급가액" + util.PSTR(nind), True, True)).Text = util.TRG(a공급가(j), config.xxPICGUM)
                FpsDB.Cells(i, apjp.pos("세액" + util.PSTR(nind), True, True)).Text = util.TRG(a세액(j), config.xxPICGUM)
                FpsDB.Cells(i, apjp.pos("규격" + util.PSTR(nind), True, True)).Text = a규격(j)

            End If
        Next


        ' CBool on a Decimal is True when it is non-zero. If the pooled supply value and tax are
        ' both zero, 품목 keeps the text copied from N품목.
        If CBool(단가합) Or CBool(세액합) Then

            FpsDB.Cells(i, apjp.pos("총단가", True, True)).Text = FpsDB.Cells(i, apjp.pos("총단가", True, True)).Text
            FpsDB.Cells(i, apjp.pos("품목", True, True)).Text = v외품목명 + "외"

            If nind > 4 Then
                ' Example: six items give nind = 6, so the label is the fourth item's name
                ' followed by 외 and 2건; with exactly four items no count is added.
                FpsDB.Cells(i, apjp.pos("품목", True, True)).Text += (nind - 4) & "건"
            End If

            FpsDB.Cells(i, apjp.pos("공급가액", True, True)).Text = util.TRG(단가합, config.xxPICGUM)
            FpsDB.Cells(i, apjp.pos("세액", True, True)).Text = util.TRG(세액합, config.xxPICGUM)

        End If


        ' Grand totals are the sums of a공급가 and a세액 over all items.
        FpsDB.Cells(i, apjp.pos("총공급가액", True, True)).Text = util.TRG(합계단가합, config.xxPICGUM)
        FpsDB.Cells(i, apjp.pos("총세액", True, True)).Text = util.TRG(합계세액합, config.xxPICGUM)

        ' Replaces any earlier detail list for this row.
        apjd(i) = New ArrayList

        For j = 0 To a일자.GetUpperBound(0)
            ' When 품목별합산처리 is checked, items with code 0 are left out; when it is unchecked, every
            ' item is listed.
            If ck품목별합산처리.Checked = False Or (ck품목별합산처리.Checked = True And (a품목코드(j) <> 0)) Then
                ' Each entry holds 0, the text of FpsDB's 총공급가액 column, the item name, the 대분류
                ' value, the unit price, the VAT unit price, the supply value, the tax, the spec,
                ' and 대분류 again.
                apjd(i).Add(New Object() {0, FpsDB.Cells(i, apjp.pos("총공급가액", True, True)).Text, a품목명(j), ItemUT.ItemReadFast(ParamConn, "대분류", a품목코드(j), False, False), a단가(j), a부가세단가(j), a공급가(j), a세액(j), a규격(j), ItemUT.ItemReadFast(ParamConn, "대분류", a품목코드(j), False, False)})
            End If
        Next


        ' Every path that completes returns True; there is no error handling here, so exceptions
        ' from the calls propagate to the caller.
        Return True

    End Function

End Class
