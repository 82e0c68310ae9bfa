Imports System
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Data.SqlClient
Imports System.String
Imports System.Math
Imports stdole

Imports Microsoft.VisualBasic

Imports FarPoint.Win.Spread

Imports dms.spd
Imports og
Imports MenuGu
Imports DataGu
Imports TioSeekAcc
Imports CheckSeek
Imports UpdateSeek
Imports Tax
Imports TaxLib
Imports Checkmaster
Imports Multimall
Imports CustomerBack
Imports Attendance
Imports Service
Imports SaseDF
Imports SecondHand
Imports PersonUT
Imports System.Web.HttpServerUtility
Imports System.Management
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports dms.spd.util
Imports System.Windows.Forms
Imports VelnoLia.ASPENTITIES

Imports dms.seek.util
Imports System.Web.UI
Imports VelnoLia.ENCRYPT


Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Builds one print line for the item row at position index정렬 in al정렬, walking arr품목출력필드 in
    ''' order and appending each column's value, usually as "|" followed by text padded to that
    ''' column's width. Values come from the row's 20 slots, from per-item lookups through
    ''' ItemUT.ItemReadFast keyed by the item code in slot 1, or from figures computed from quantity
    ''' d7 and amounts d11 and d13. While bSKIP헤더 is True, the same pass also rebuilds
    ''' config.x품목란확장_헤더 with one header entry per column. It then clears the flag, so only the
    ''' first call after the flag is set collects headers. The method also reads shared state that
    ''' callers must set up first: n적요모드, nBF4, d정상율, d반품율, s전표번호 and s기본단위, which some columns also
    ''' write.
    ''' </summary>
    Function F품목란(ByVal al정렬 As ArrayList, ByVal index정렬 As Integer) As String
        ' The row is read by position, so every row in al정렬 must carry at least 20 slots in this
        ' order; a missing slot or a value that cannot convert to the declared type throws before
        ' any column is built.
        Dim l2 As Integer = al정렬.Item(index정렬)(0)
        Dim l품목코드 As Integer = al정렬.Item(index정렬)(1)
        Dim n2 As Integer = al정렬.Item(index정렬)(2)
        Dim n3 As Integer = al정렬.Item(index정렬)(3)
        Dim s4 As String = al정렬.Item(index정렬)(4)
        Dim s5 As String = al정렬.Item(index정렬)(5)
        Dim l6 As Integer = al정렬.Item(index정렬)(6)
        Dim d7 As Decimal = al정렬.Item(index정렬)(7)
        Dim s8 As String = al정렬.Item(index정렬)(8)
        Dim s9 As String = al정렬.Item(index정렬)(9)
        Dim s10 As String = al정렬.Item(index정렬)(10)
        Dim d11 As Decimal = al정렬.Item(index정렬)(11)
        Dim s12 As String = al정렬.Item(index정렬)(12)
        Dim d13 As Decimal = al정렬.Item(index정렬)(13)
        Dim s14 As String = al정렬.Item(index정렬)(14)
        Dim l15 As Integer = al정렬.Item(index정렬)(15)
        Dim l16 As Integer = al정렬.Item(index정렬)(16)
        Dim s17 As String = al정렬.Item(index정렬)(17)
        Dim d18 As Decimal = al정렬.Item(index정렬)(18)
        Dim s19 As String = al정렬.Item(index정렬)(19)
        ' Slot 10 arrives as text and is converted once to the decimal dPR, which the 수량1 and 금액
        ' columns reuse.
        Dim dPR As Decimal = util.drVAL(s10, True)
        ' In n적요모드 1 the text in s4 is blanked, so P/R, 추가금액, 비고외 and 비고외공백 print empty text, and
        ' the 제품명 columns pass an empty 규격 to F자유규격.
        If n적요모드 = 1 Then
            s4 = ""
        End If
        Dim s품목 As String = ""
        If bSKIP헤더 Then
            ' A fresh list replaces any earlier header list, so headers from an earlier layout
            ' never mix with this pass; it stays empty if the field table has no rows.
            config.x품목란확장_헤더 = New ArrayList
        End If
        Dim d금액A As Decimal = 0
        Dim d금액B As Decimal = 0
        ' Columns are emitted strictly in the row order of arr품목출력필드: slot 0 is the key matched
        ' below, slot 1 the width, slot 2 the field name and slot 3 the text to apply.
        For i As Integer = 0 To arr품목출력필드.GetUpperBound(0)
            Dim nLen As Integer = arr품목출력필드(i, 1)
            Dim cField = arr품목출력필드(i, 0).ToString
            Dim s적용 = arr품목출력필드(i, 3).ToString
            Dim s필드명 = arr품목출력필드(i, 2).ToString
            ' Each header entry holds the padded caption, the width, the field name and the key.
            ' The caption is eval.Past_Suppress when util.drAT finds the key in it, otherwise the
            ' slot 3 text when set, otherwise the key itself. An empty field name pads with
            ' prtASPACE and any other name with prtRSPACE.
            If bSKIP헤더 Then
                If s필드명 = "" Then
                    If util.drAT(eval.Past_Suppress, cField) > 0 Then
                        config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(eval.Past_Suppress, nLen), nLen, s필드명, cField})
                    Else
                        If s적용 <> "" Then
                            config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(s적용, nLen), nLen, s필드명, cField})
                        Else
                            config.x품목란확장_헤더.Add(New Object() {util.prtASPACE(cField, nLen), nLen, s필드명, cField})
                        End If
                    End If
                Else
                    If util.drAT(eval.Past_Suppress, cField) > 0 Then
                        config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(eval.Past_Suppress, nLen), nLen, s필드명, cField})
                    Else
                        If s적용 <> "" Then
                            config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(s적용, nLen), nLen, s필드명, cField})
                        Else
                            config.x품목란확장_헤더.Add(New Object() {util.prtRSPACE(cField, nLen), nLen, s필드명, cField})
                        End If
                    End If
                End If
            End If
            ' Keys are matched in order and the first matching Case wins; a key that matches
            ' nothing reaches Case Else and adds nothing, not even a separator.
            Select Case arr품목출력필드(i, 0).ToString
                Case "품목명"
                    ' Item columns print blanks of the column width when the code in slot 1 is
                    ' zero or negative, so a row with no item keeps the line aligned.
                    If l품목코드 > 0 Then
                        ' This prints the numeric item code itself through util.drSTR, not a
                        ' looked-up name.
                        s품목 += "|"c + util.drSTR(l품목코드, nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "영문품명"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV영문품명, l품목코드, False, False)), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "품목명규격"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV품목명규격, l품목코드, False, False)), nLen, 52)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "대분류명"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(ItemUT.F대분류명(oWeb.Conn, CInt(ItemUT.ItemReadFast(oWeb.Conn, RCV대분류코드, l품목코드, False, False)), 0), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "중분류명"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV중분류명, l품목코드, False, False)), nLen, 20)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "업체"
                    If l품목코드 > 0 Then
                        ' The looked-up value is appended without padding to nLen.
                        s품목 += "|"c + ItemUT.ItemReadFast(oWeb.Conn, "F업체명", l품목코드, False, False).ToString
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                ' The 표준적요 columns append util.REPL output directly, with no "|" separator before
                ' it.
                Case "표준적요1" : s품목 += util.REPL("표준적요1", nLen)
                Case "표준적요2" : s품목 += util.REPL("표준적요2", nLen)
                Case "표준적요3" : s품목 += util.REPL("표준적요3", nLen)
                Case "표준적요4" : s품목 += util.REPL("표준적요4", nLen)

                Case "ERP코드"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCVERP코드, l품목코드, False, False)), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If

                Case "ERP거래처코드"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCVERP거래처코드, l품목코드, False, False)), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If

                Case "단가"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.drSTR(CDec(ItemUT.ItemReadFast(oWeb.Conn, RCV단가, l품목코드, False, False)), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "수량"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV수량, l품목코드, False, False)), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "소분류명"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV소분류명, l품목코드, False, False)), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "P/R"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(s4, nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "추가금액"
                    s품목 += "|"c + util.drRIGHT(s4, nLen)
                Case "1Box당수량"
                    If l품목코드 > 0 Then
                        ' The looked-up value goes through oWeb.TRA with the oWeb.xxPICPR picture
                        ' before being padded to nLen.
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(CDec(ItemUT.ItemReadFast(oWeb.Conn, RCV1Box당수량, l품목코드, False, False)), oWeb.xxPICPR), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "1Box입수량"
                    If l품목코드 > 0 Then
                        ' The looked-up per-box figure is multiplied by the row quantity d7. For
                        ' example, 12 with d7 = 3 prints 36.
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(CDec(ItemUT.ItemReadFast(oWeb.Conn, RCV1Box입수량, l품목코드, False, False) * d7), oWeb.xxPICPR), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "단위"
                    If l품목코드 > 0 Then
                        ' s기본단위 is shared state: the first of 단위, 단위박스 or 사양 to run while it is
                        ' empty sets the default for every later column and call. Here the default
                        ' is "EA"; 사양 sets "06".
                        If s기본단위 = "" Then s기본단위 = "EA"
                        Dim d본수_3 As Decimal = CDec(ItemUT.ItemReadFast(oWeb.Conn, RCV본수, l품목코드, False, False))
                        s품목 += "|"c + util.prtASPACE(MainUt.Ea2Box(oWeb, d본수_3, d7, False, 0, 0), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "단위박스"
                    If l품목코드 > 0 Then
                        If s기본단위 = "" Then s기본단위 = "EA"
                        Dim d본수_3 As Decimal = CDec(ItemUT.ItemReadFast(oWeb.Conn, RCV본수, l품목코드, False, False))
                        ' Same conversion as 단위, but with the flag passed to MainUt.Ea2Box set to
                        ' True.
                        s품목 += "|"c + util.prtASPACE(MainUt.Ea2Box(oWeb, d본수_3, d7, True, 0, 0), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "제품명(NEW)", "제품명(보험)"
                    If l품목코드 > 0 Then
                        ' The text read under "IL10" is passed to MainUt.F자유규격 with s4 as 규격.
                        ' Element 0 of the result feeds 제품명(NEW) and element 1 feeds 제품명(보험).
                        Dim s자유규격 As String = util.NullToStr(ItemUT.ItemReadFast(oWeb.Conn, "IL10", l품목코드, False, False))
                        Dim s규격 As String = s4
                        If arr품목출력필드(i, 0) = "제품명(NEW)" Then
                            s품목 += "|"c + util.prtASPACE(MainUt.F자유규격(s자유규격, s규격)(0), nLen)
                        Else
                            s품목 += "|"c + util.prtASPACE(MainUt.F자유규격(s자유규격, s규격)(1), nLen)
                        End If
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                ' This key is built at run time from oWeb.SaName. The column appears only when
                ' slot 15 is positive and oWeb.F특수업종(24) is true; otherwise it adds nothing at
                ' all.
                Case oWeb.SaName & "보험"
                    If l15 > 0 AndAlso oWeb.F특수업종(24) Then
                        s품목 += "|"c + util.prtASPACE(CStr(DBUtil.SaReadFast(oWeb.Conn, "F공단명", l15, True)), nLen)
                    Else
                        s품목 += ""
                    End If
                Case "보험(수량)"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d7, oWeb.xxPICEA, True), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "사양"
                    If s기본단위 = "" Then s기본단위 = "06"
                    s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d18, oWeb.xxPIC박스), nLen)
                Case "수량1"
                    ' 수량1, 금액1 and 금액1_1A print only when nBF4 is 0; any other nBF4 value leaves
                    ' blanks of the column width.
                    If l품목코드 > 0 AndAlso nBF4 = 0 Then
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(dPR, oWeb.xxPICPR), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "금액1"
                    If nBF4 = 0 Then
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d11, oWeb.xxPICGUM), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "금액1_1A"
                    If nBF4 = 0 Then
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d13, oWeb.xxPICGUM), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "재고수량", "재고본수", "입고량"
                    ' These three keys read text already in the row: slots 17, 9 and 5, in that
                    ' order.
                    Select Case arr품목출력필드(i, 0).ToString
                        Case "재고수량"
                            s품목 += "|"c + util.prtASPACE(s17, nLen)
                        Case "재고본수"
                            s품목 += "|"c + util.prtASPACE(s9, nLen)
                        Case "입고량"
                            s품목 += "|"c + util.prtASPACE(s5, nLen)
                    End Select
                Case "Price"
                    ' Prints the 1-based position of the row, so index정렬 0 prints 1.
                    s품목 += "|"c + util.drSTR(index정렬 + 1, nLen)
                Case "입고단가"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(CDec(ItemUT.ItemReadFast(oWeb.Conn, RCV입고단가, l품목코드, False, False)), oWeb.xxPICPR), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "EAA"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(CDec(ItemUT.ItemReadFast(oWeb.Conn, RCV본수, l품목코드, False, False) * d7), oWeb.xxPICPR), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "금액2"
                    If l품목코드 > 0 Then
                        ' Margin-style amount: d11 minus 입고단가 times d7. For example, 1000 - 80 *
                        ' 10 prints 200.
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(CDec(d11 - ItemUT.ItemReadFast(oWeb.Conn, RCV입고단가, l품목코드, False, False) * d7), oWeb.xxPICGUM), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "금액1+금액2"
                    ' No item lookup is made here, so this prints even for rows without an item
                    ' code.
                    s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d11 + d13, oWeb.xxPICGUM), nLen)
                Case "건부가세", "건부가세_1A", "V-V건부가세", "V-V건부가세_1A", "UP(V-UP)", "기간금액", "기간금액vat", "금액2True"
                    ' All tax-group keys share one computation. A positive d7 uses d11 * d정상율, and
                    ' zero or negative d7 uses the absolute value of d11 times d반품율. Example: d11
                    ' = 1000, d정상율 = 0.1 and d13 = 50 give d부가세 = 100, d부가세2 = 50 + 10 = 60 and
                    ' d합계 = 1160.
                    Dim d부가세, d부가세2, d합계 As Decimal
                    If d7 > 0 Then
                        d부가세 = d11 * d정상율
                    Else
                        d부가세 = util.ABS(d11) * d반품율
                    End If
                    d부가세2 = d13 + d부가세 * 0.1
                    d합계 = d11 + d부가세 + d부가세2
                    ' d금액A and d금액B are declared outside the loop and start at 0. Without an item
                    ' code they stay 0, so UP(V-UP), 기간금액 and 기간금액vat print 0.
                    If l품목코드 > 0 Then
                        d금액A = d7 * ItemUT.ItemReadFast(oWeb.Conn, RCV단가, l품목코드, False, False)
                        d금액B = d7 * ItemUT.ItemReadFast(oWeb.Conn, RCV입고단가, l품목코드, False, False)
                    End If
                    Dim d금액합 As Decimal = d금액A + d금액B
                    Select Case arr품목출력필드(i, 0).ToString
                        Case "건부가세"
                            s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d부가세, oWeb.xxPICGUM), nLen)
                        Case "건부가세_1A"
                            s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d부가세2, oWeb.xxPICGUM), nLen)
                        Case "V-V건부가세"
                            s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d합계, oWeb.xxPICGUM), nLen)
                        Case "V-V건부가세_1A"
                            ' Zero quantity prints 0 instead of dividing. Otherwise the value is
                            ' per unit: d합계 1160 with d7 = 4 prints 290.
                            If d7 = 0 Then
                                s품목 += "|"c + util.prtRSPACE(oWeb.TRA(0, oWeb.xxPICGUM), nLen)
                            Else
                                s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d합계 / d7, oWeb.xxPICGUM), nLen)
                            End If
                        Case "UP(V-UP)"
                            s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d금액A, oWeb.xxPICGUM), nLen)
                        Case "기간금액"
                            s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d금액B, oWeb.xxPICGUM), nLen)
                        Case "기간금액vat"
                            s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d금액합, oWeb.xxPICGUM), nLen)
                        Case "금액2True"
                            s품목 += "|"c + util.prtRSPACE(oWeb.TRA(d금액합 + d합계, oWeb.xxPICGUM), nLen)
                    End Select
                Case "P/R(박스)"
                    ' Per-unit price including d13, guarded the same way. For example, (1000 + 50)
                    ' / 5 prints 210.
                    If d7 = 0 Then
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA(0, oWeb.xxPICPR), nLen)
                    Else
                        s품목 += "|"c + util.prtRSPACE(oWeb.TRA((d11 + d13) / d7, oWeb.xxPICPR), nLen)
                    End If
                Case "건브이분류코드"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV브이분류코드, l품목코드, False, False)), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "건브이분류명"
                    If l품목코드 > 0 Then
                        ' Only the part util.SUBS returns for arguments 1 and 6 is shown; 박스(ORD)
                        ' and 본수 below cut their lookups the same way, with their own arguments.
                        s품목 += "|"c + util.prtASPACE(util.SUBS(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV브이분류명, l품목코드, False, False)), 1, 6), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "박스(ORD)"
                    If l품목코드 > 0 Then
                        s품목 += "|"c + util.prtASPACE(util.SUBS(CStr(ItemUT.ItemReadFast(oWeb.Conn, RCV재고수량, l품목코드, False, False)), 11, 10), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "본수"
                    ' This reads by s전표번호, "CO" and slot 16, not by item code, so it prints even
                    ' when the item code is zero.
                    s품목 += "|"c + util.prtASPACE(util.SUBS(CStr(ILUTIL.IL91ReadFast(oWeb.Conn, s전표번호, "CO", l16)), 10, 8), nLen)
                Case "금액"
                    ' dPR divided by 1.1, so a dPR of 1100 prints 1000.
                    s품목 += "|"c + util.prtRSPACE(oWeb.TRA(CDec(dPR / 1.1), oWeb.xxPICPR), nLen)
                Case "비고외"
                    ' Only the first piece of s4 after util.drSPLIT on cBFS() is printed; 협조업체
                    ' does the same with s19.
                    s품목 += "|"c + util.prtASPACE(util.drSPLIT(s4, cBFS(), 2, 1000)(0), nLen)
                Case "비고외공백"
                    s품목 += "|"c + util.prtASPACE(ILUTIL.F적요공백_뒤(s4), nLen)
                Case "VAT"
                    If l품목코드 > 0 Then
                        ' The VAT code read for the item is mapped to text by ItemUT.VATKIND
                        ' before padding.
                        s품목 += "|"c + util.prtASPACE(ItemUT.VATKIND(CInt(ItemUT.ItemReadFast(oWeb.Conn, RCVVAT, l품목코드, False, False))), nLen)
                    Else
                        s품목 += "|"c + util.SPACE(nLen)
                    End If
                Case "협조업체"
                    s품목 += "|"c + util.prtASPACE(util.drSPLIT(s19, cBFS(), 2, 1000)(0), nLen)
                Case Else
                    s품목 += ""
            End Select
        Next
        ' Clearing the flag here means later calls skip header collection until a caller sets
        ' bSKIP헤더 again. The line is returned without a trailing separator.
        bSKIP헤더 = False
        Return s품목
    End Function
End Class
