Imports VelnoLia.MainUt
Imports System.Data.OleDb
Imports System.Math

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Recomputes row a of the fpS grid, reading cells of the upper row L1(a) through column map f
    ''' and of the lower row L2(a) through f2. It exits unless the 매출코드 cell is at least 1, then
    ''' branches on the 품목코드 value p to fill account, amount and tag cells. After the branches it
    ''' writes six core values back to the upper row and applies the cfgFJUNINP5 mode. When b is
    ''' True it compares those six values with a snapshot taken on entry, marks 적요 and sets m변경됨 on
    ''' any change, and refreshes totals through m전표시트.SCR_SUM, SCR_SUM전체재계산 and F합계표시; with b False
    ''' none of that runs.
    ''' </summary>
    Private Sub F행계산(ByVal a As Integer, Optional b As Boolean = True)
        Dim aa As Integer, ak() As String, q As Integer
        Dim p As Integer, ac As Integer, ad As Integer, ae As Integer, ag As Integer
        Dim n As Decimal, c As Decimal

        Dim nq As Decimal, dzqu As Decimal, ame As Decimal, k As Decimal, m As Decimal, ag계산 As Decimal, t As Decimal, v As Decimal
        Dim nt As String

        p = CInt(fpS.Cells(L1(a), f.pos("매출코드", True, True)).Value)
        ' Rows whose 매출코드 is zero or negative are left untouched; from the next line on p holds
        ' 품목코드, which selects every branch below.
        If p < 1 Then Exit Sub
        p = CInt(fpS.Cells(L1(a), f.pos("품목코드", True, True)).Value)
        ac = CInt(fpS.Cells(L1(a), f.pos("상품구분", True, True)).Value)
        ad = CInt(fpS.Cells(L1(a), f.pos("사이즈", True, True)).Value) '사이즈3

        ag = CInt(fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value)

        c = CDec(fpS.Cells(L1(a), f.pos("매입단가", True, True)).Value)
        m = util.drVAL(fpS.Cells(L1(a), f.pos("수량", True, True)).Text, True)
        n = CDec(fpS.Cells(L1(a), f.pos("외화단가", True, True)).Value)
        k = CDec(fpS.Cells(L1(a), f.pos("공급가", True, True)).Value)
        ame = CDec(fpS.Cells(L1(a), f.pos("부가세", True, True)).Value)
        nt = CStr(fpS.Cells(L1(a), f.pos("적요", True, True)).Value) '///적요

        Dim ov(5) As Object, nv() As Object, Lav As Boolean

        ' ov is the before-image for the change check at the end; a Nothing remark is stored as ""
        ' so that it can be compared with the Text read later.
        ov(0) = c : ov(1) = m : ov(2) = n : ov(3) = k : ov(4) = ame : ov(5) = util.StrIF(nt Is Nothing, "", nt)

        ' With a positive 박스입수량, quantity and price come from the box columns of the lower row;
        ' otherwise they come from 수량 and 단가 of the upper row.
        If ag > 0 Then
            '---- 박스입수량_MGR1 이 있으면 박스수량 * 박스입수량_MGR1
            c = util.drVAL(fpS.Cells(L2(a), f2.pos("박스수량", True, True)).Text, True)
            n = util.drVAL(fpS.Cells(L2(a), f2.pos("박스단가", True, True)).Text, True)
        Else
            c = CDec(fpS.Cells(L1(a), f.pos("수량", True, True)).Value)
            n = CDec(fpS.Cells(L1(a), f.pos("단가", True, True)).Value)
        End If
        m = util.drVAL(fpS.Cells(L1(a), f.pos("중량", True, True)).Text, True)
        k = util.drVAL(fpS.Cells(L2(a), f2.pos("매출공급가", True, True)).Text, True) '중량수출액
        ame = util.drVAL(fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text, True) '태그액

        nt = fpS.Cells(L1(a), f.pos("적요", True, True)).Text

        ' Only a live recalculation (b True) refreshes the row sum before the recalculation; aa is
        ' set to -1 when b is False.
        Select Case b
            Case True
                If ac > 0 Then aa = CInt(DBUtil.GuraeRead(0, ac, False, False))
                m전표시트.SCR_SUM("", a)
            Case Else '입력전
                aa = -1
        End Select

        Select Case p
            Case 5, 6, 9, 11, 12, 28, 29, 30, 31
                ' c and n are kept so that 단가 and 공급가 are rewritten only if they differ after the
                ' AccName call.
                nq = c : dzqu = n
                ' ak must hold at least two entries, because the code reads ak(0) and ak(1).
                ak = AccName(p, ac, ad, c, n, k)

                If nq <> c Then fpS.Cells(L1(a), f.pos("단가", True, True)).Value = c
                If dzqu <> n Then fpS.Cells(L1(a), f.pos("공급가", True, True)).Value = n
                ' With any nonzero amount the snapshot is reset to the current values, so only
                ' changes made after this point count as edits. Example: ame 150 with p 5 is
                ' stored, then zeroed below, so the final check finds 150 against 0 and flags the
                ' row.
                If n <> 0 Or k <> 0 Or ame <> 0 Then
                    ov(0) = c : ov(1) = m : ov(2) = n : ov(3) = k : ov(4) = ame : ov(5) = nt
                End If
                '////////////////////////////
                fpS.Cells(L1(a), f.pos("BOXP수량", True, True)).Text = 0
                fpS.Cells(L2(a), f2.pos("상품계정코드", True, True)).Text = ak(0)
                fpS.Cells(L2(a), f2.pos("상품계정명", True, True)).Text = ak(1)
                fpS.Cells(L2(a), f2.pos("면과목코드", True, True)).Text = ""
                fpS.Cells(L2(a), f2.pos("면과목명", True, True)).Text = ""
                fpS.Cells(L2(a), f2.pos("매출공급가", True, True)).Text = TRG(k, xxPICGUM)
                Select Case p
                    ' These codes clear the quantity and box fields and drop the tag amount.
                    Case 5, 6, 9 '//사방넷,지마켓,옥션일 경우 매입량,매입단가는 반입으로 입력불가해야함.
                        fpS.Cells(L1(a), f.pos("수량", True, True)).Text = ""
                        fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0 '//지마켓,옥션 추가-2011.7.25
                        fpS.Cells(L2(a), f2.pos("박스수량", True, True)).Text = ""
                        ame = 0
                    Case 11, 12
                        ' The tag cell holds the formatted amount followed by the TagDiv
                        ' separator.
                        fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = TRG(ame, xxPICVAT) & TagDiv
                    Case 28, 29, 30 '알뜰, 라이브, 스토어팜 추가
                        ' Only 29 and 30 reset 박스입수량; 28 keeps it.
                        Select Case p
                            Case 29
                                fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0
                            Case 30
                                fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0
                        End Select

                        fpS.Cells(L2(a), f2.pos("매출태그율", True, True)).Text = ""
                        ame = 0
                End Select
                '에누리 있을때
            Case 7, 8

                dzqu = n

                ak = AccName(p, ac, ad, c, n, k)

                If dzqu <> n Then fpS.Cells(L1(a), f.pos("공급가", True, True)).Value = n
                If n <> 0 Or k <> 0 Or ame <> 0 Then
                    ov(0) = c : ov(1) = m : ov(2) = n : ov(3) = k : ov(4) = ame : ov(5) = nt
                End If

                fpS.Cells(L1(a), f.pos("BOXP수량", True, True)).Text = 0 'L2 제거
                fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0
                fpS.Cells(L2(a), f2.pos("박스수량", True, True)).Text = ""
                ' For a positive c, the account code cell gets the whole part of c through BISTR
                ' and prtASPACE; CInt rounds a Decimal half to even, so 12.5 gives 12. For zero or
                ' negative c the cell keeps its old text.
                If c > 0 Then
                    fpS.Cells(L2(a), f2.pos("상품계정코드", True, True)).Text = util.prtASPACE(BISTR(CInt(c), 5, 0, ""), 16)
                End If

                fpS.Cells(L2(a), f2.pos("상품계정명", True, True)).Text = ak(1)
                fpS.Cells(L2(a), f2.pos("면과목코드", True, True)).Text = ""
                fpS.Cells(L2(a), f2.pos("면과목명", True, True)).Text = ""
                fpS.Cells(L2(a), f2.pos("매출중량수량", True, True)).Text = TRG(k, xxPICGUM)
                fpS.Cells(L2(a), f2.pos("매출태그율", True, True)).Text = TRG(ame, xxPICVAT)

            Case 17, 18, 19, 26
                ' The ratio is rounded to four places and multiplied back. Example: ame 1, k 3
                ' gives 0.3333 and ame becomes 0.9999, which then takes the below-1 path further
                ' down.
                If b Then
                    If ame = 0 Or k = 0 Then
                        ag계산 = 0
                    Else
                        ag계산 = util.ROUND(ame / k, 4)
                    End If
                    If ag계산 > 0 Then ame = k * ag계산 '20130308 추가
                End If


                If ame = 0 Or k = 0 Then
                    t = 0
                Else
                    ' t is the tag amount as a percent of k; ame 100 and k 1000 give 10.
                    t = ame / k * 100
                End If

                fpS.Cells(L2(a), f2.pos("상품계정코드", True, True)).Text = TRA(c, xxPICEA)
                fpS.Cells(L1(a), f.pos("매출수량", True, True)).Text = CStr(m)
                fpS.Cells(L2(a), f2.pos("면과목코드", True, True)).Text = TRA(n, xxPICPR)
                fpS.Cells(L2(a), f2.pos("매출중량수량", True, True)).Text = TRG(k, xxPICVAT) '중량에서 매출중량수량으로  이동 2013.9.17
                ' Zero leaves the cell blank, and an amount below 1 is written unformatted.
                ' Otherwise the cell holds the formatted amount, the TagDiv separator and the
                ' percentage t.
                If ame = 0 Then
                    fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = ""
                ElseIf ame < 1 Then
                    fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = CStr(ame)
                Else
                    fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = TRG(ame, xxPICVAT) & TagDiv & TRA(t, , , True) '구분자 ...
                End If

                '-------------------------------------------------------------------------
            Case Else
                ' ag (the 박스입수량 value) is looked up in x특수목적_비품목코드; a match blanks the account,
                ' quantity and 면과목 cells.
                If Array.IndexOf(x특수목적_비품목코드, ag) > -1 Then
                    fpS.Cells(L2(a), f2.pos("상품계정코드", True, True)).Text = ""
                    fpS.Cells(L1(a), f.pos("매출수량", True, True)).Text = ""
                    fpS.Cells(L2(a), f2.pos("면과목코드", True, True)).Text = ""
                    If ag = 96 Then
                        fpS.Cells(L2(a), f2.pos("매출중량수량", True, True)).Text = TRG(k, xxPICGUM)
                        fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = TRG(ame, xxPICVAT)
                    Else
                        fpS.Cells(L2(a), f2.pos("매출중량수량", True, True)).Text = TRG(k, xxPICGUM)
                        fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = TRG(ame, xxPICVAT)
                    End If

                ElseIf p = 10 Or p = 15 Or p = 27 Then

                    fpS.Cells(L2(a), f2.pos("상품계정코드", True, True)).Text = TRA(c, xxPICEA)
                    fpS.Cells(L1(a), f.pos("매출수량", True, True)).Text = CStr(m)
                    fpS.Cells(L2(a), f2.pos("면과목코드", True, True)).Text = TRA(n, xxPICPR)
                    fpS.Cells(L2(a), f2.pos("매출중량수량", True, True)).Text = TRG(k, xxPICGUM)
                    fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = ""
                    ' For these codes the tag amount is zeroed, so 부가세 is written back as 0.
                    ame = 0
                Else
                    fpS.Cells(L2(a), f2.pos("상품계정코드", True, True)).Text = TRA(c, xxPICEA)
                    fpS.Cells(L1(a), f.pos("매출수량", True, True)).Text = CStr(m)
                    fpS.Cells(L2(a), f2.pos("면과목코드", True, True)).Text = TRA(n, xxPICPR)
                    fpS.Cells(L2(a), f2.pos("매출중량수량", True, True)).Text = TRG(k, xxPICGUM)
                    fpS.Cells(L2(a), f2.pos("매출태그액", True, True)).Text = TRG(ame, xxPICVAT)
                End If

                ' OrElse and AndAlso short-circuit, so m인쇄크기 is tested only for codes 1 to 4.
                If util.ASCAN(New Integer() {10, 24, 25}, p) > -1 OrElse (util.ASCAN(New Integer() {1, 2, 3, 4}, p) > -1 AndAlso m인쇄크기 = 0) Then
                    fpS.Cells(L1(a), f.pos("BOXP수량", True, True)).Text = ""
                    fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0
                End If
        End Select

        ' This runs after every branch, so these six cells end with these values whatever the
        ' branches wrote to them earlier. Note that c goes to 매출수량 and the 중량 value m goes to 수량.
        fpS.Cells(L1(a), f.pos("매출수량", True, True)).Value = c
        fpS.Cells(L1(a), f.pos("수량", True, True)).Value = m
        fpS.Cells(L1(a), f.pos("단가", True, True)).Value = n
        fpS.Cells(L1(a), f.pos("공급가", True, True)).Value = k
        fpS.Cells(L1(a), f.pos("부가세", True, True)).Value = ame
        fpS.Cells(L1(a), f.pos("적요", True, True)).Value = nt
        Select Case cfgFJUNINP5
            Case 1
                fpS.Cells(L1(a), f.pos("매출중량수량", True, True)).Text = ""
                fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0
            Case 2
                Dim bsu As Integer
                ' And does not short-circuit, so the ASCAN lookup runs even when ag is 0.
                If ag > 0 And util.ASCAN(New Integer() {1, 3, 19, 22}, p) > -1 Then
                    bsu = CInt(fpS.Cells(L1(a), f.pos("생산일련", True, True)).Value)
                    ae = CInt(fpS.Cells(L1(a), f.pos("외화구분", True, True)).Value)
                    Dim zz As New OleDbConnection(ConnStr)

                    ' v is the cost from Q원가, and ITEMMARG turns it into the margin nq for the
                    ' 매출중량수량 cell.
                    v = Q원가(wmp, mDate, ae, p, ag, c, n, bsu, -1, "")
                    nq = ITEMMARG(ag, n, v, c)

                    ' A negative quantity gets the sign-flipped margin when svBANIB_SUN is 0, and
                    ' no margin otherwise. Example: c -2 and margin 500 give -500, or 0.
                    If c < 0 Then
                        If svBANIB_SUN = 0 Then '20130527 반입순이익머금기 옵션
                            nq = -nq
                        Else
                            nq = 0
                        End If
                    End If

                    fpS.Cells(L1(a), f.pos("매출중량수량", True, True)).Text = TRA(nq, xxPICGUM)
                    fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0
                End If
            Case 3
                If ag > 0 Then
                    fpS.Cells(L1(a), f.pos("매출중량수량", True, True)).Text = CStr(ItemUT.ItemRead(0, ag, False, False))
                    fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = 0
                End If
            Case 4
                '상품이면
                If ag > 0 And util.ASCAN(New Integer() {1, 2, 3, 4, 10, 13, 14, 15, 21, 24, 25}, p) > -1 Then
                    ' Unlike mode 3, this mode leaves 박스입수량 unchanged.
                    fpS.Cells(L1(a), f.pos("매출중량수량", True, True)).Text = CStr(ItemUT.ItemRead(0, ag, False, False))
                End If
            Case 5 '외화인때 원화의 실수 값보정
                fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Text = TRA(m, xxPIC박스)
                ' The Value assignment comes last, so it sets what the cell finally holds.
                fpS.Cells(L1(a), f.pos("박스입수량", True, True)).Value = TRA(m, xxPIC박스)
        End Select

        If b Then
            nv = New Object() {c, m, n, k, ame, nt}
            Lav = False
            For q = 0 To nv.GetUpperBound(0)
                ' The comparison goes element by element on Object values in ov order, and the
                ' first difference ends the loop.
                If ov(q) <> nv(q) Then
                    Lav = True
                    Exit For
                End If
            Next
            ' This runs after the write-back of nt, so the fixed message replaces the remark text
            ' whenever any of the six values changed.
            If Lav = True Then m변경됨 = True : fpS.Cells(L1(a), f.pos("적요", True, True)).Text = "적요란 텍스트는 이미 설정하신것입니다."

            m전표시트.SCR_SUM("", a)
            ' The row sum comes first, then the full recalculation, then F합계표시.
            m전표시트.SCR_SUM전체재계산()
            F합계표시()
        End If
    End Sub

End Class
