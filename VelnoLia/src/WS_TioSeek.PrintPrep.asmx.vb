Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web
Imports System.Web.HttpContext
Imports System.Security.Permissions
Imports System.Web.UI.Page
Imports System.Web.Services.Protocols
Imports VelnoLia.util
Imports VelnoLia.exDB
Imports VelnoLia.MainUt
Imports System.Data.SqlClient


Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Builds the print layout of a transaction statement into aswr, one aswr row per printed page,
    ''' and fills the shared total fields aswg, aswf, aswe and aswd. The sale rows in aszp are read
    ''' once into parallel arrays, merging lines whose grouping key matches, then filtered into 행목록
    ''' with a sort key each. After sorting, the rows are laid onto pages of MaxRw lines. Page-wide,
    ''' running and summary fields are filled last because they need the final page count and
    ''' totals. The return value is always the same fixed string.
    ''' </summary>
    Public Function F거래표인쇄준비() As String

        ' 행목록 holds one Object array per kept line. Each 정렬키 entry ends in a five-character index
        ' that the output loop reads back to find its 행목록 entry.
        Dim 행목록, 정렬키 As System.Collections.ArrayList
        ' 줄 counts the lines used on the current page, 페이지 counts pages, 출력행 is the aswr row being
        ' written and MaxRw is the line capacity of one page.
        Dim 줄, 페이지, 출력행, MaxRw As Integer
        Dim 공급자명, 묶음키 As String
        Dim 불량재고포함, 추가행사용, 적요표시 As Boolean
        Dim 누계금액, 누계수량, 누계박스, 누계낱개, 누계세액 As Decimal
        Dim 수금액, 총수량, 할인금액, 공급액합계 As Decimal
        Dim 박스수, 낱개수, 합계금액, 합계수량, 입수, 전잔액 As Decimal
        Dim 그룹, 품목코드, 순번, 거래구분, 거래처코드, 상대처코드, 과세구분 As Integer
        Dim 공급자표시, 행번호, 원본행, 찾은위치, 공급자코드, 마지막구분, 불량구분, 머리글길이 As Integer
        Dim 출력수량, 보조수량, 공급가, 세액 As Decimal
        Dim 규격, 단위, 비고, 적요, 거래일자, 참조, 메모 As String
        Dim 수량표시, 보조수량표시, 공급가표시, 마지막규격, 거래처표시, 머리글, 상대처명 As String
        Dim X210 As String
        Dim Ds1 As System.Collections.ArrayList
        Dim Comma, S1, S2, S3 As String
        Dim 출력일자, 기본일자 As Date
        ' These arrays are filled in step, so one index across all of them describes one merged
        ' line. Every add in the first pass must touch every array, or the indices drift apart.
        Dim 묶음키목록(), 일자목록(), 적요목록(), 규격목록(), 수량표시목록(), 보조수량표시목록(), 단위목록(), 공급가표시목록(), 비고목록(), 참조목록(), 메모목록() As String
        Dim 그룹목록(), 구분목록(), 품목목록(), 거래처목록(), 상대처목록(), 순번목록(), 과세목록() As Integer
        Dim 수량목록(), 보조수량목록(), 공급가목록(), 세액목록() As Decimal

        ' All later reads of the sale lines go through aszp.
        aszp = aszo

        공급액합계 = util.drVAL(astz, True) + util.drVAL(asua, True)

        X210 = ""

        ' For asvl 17 or 18 with aszq.svFJIJAN set to 1, asxg is cleared, which leaves the prior
        ' and closing balance texts empty later.
        If asvl = 17 Or asvl = 18 Then
            If aszq.svFJIJAN = 1 Then
                asxg = False
            End If
        End If

        ' A configured aswu of 1 becomes 0 when asxj is set, and other values pass through;
        ' without asxj it is forced to 1. For example, a configured 1 gives 0 with asxj and 1
        ' without.
        aswu = CInt(aszq.cfg숫자("S3712096", "S3712116", ""))
        If asxj Then
            If aswu = 1 Then aswu = 0
        Else
            aswu = 1
        End If

        ' asww picks the running-total style applied after paging, and aswv turns on the
        ' defect-item checks. aswt decides whether the remark column can be derived and whether
        ' amount-only summary cells get the amount appended.
        asww = CInt(aszq.cfg숫자("S3712122", "S3712144", ""))
        aswv = CInt(aszq.cfg숫자("S3712150", "S3712168", ""))
        aswt = CInt(aszq.cfg숫자("S3712174", "S3712196", ""))
        aswx = CInt(aszq.cfg숫자("S3712202", "S3712224", ""))

        ' With asxl set, a configured 0 is raised to 1 so 비고 is derived from 규격; without asxl it
        ' is forced to 0, so 비고 is read from the sheet.
        If asxl Then
            If aswx = 0 Then aswx = 1
        Else
            aswx = 0
        End If

        ' aswy selects the key that merges sale lines. The flags asyh to asym override the
        ' configured value in that order and the first true one wins; otherwise the configured
        ' value stays.
        aswy = CInt(aszq.cfg숫자("S3712230", "S3712248", ""))

        If asyh Then
            aswy = 0
        ElseIf asyi Then
            aswy = 1
        ElseIf asyj Then
            aswy = 2
        ElseIf asyk Then
            aswy = 3
        ElseIf asyl Then
            aswy = 4
        ElseIf asym Then
            aswy = 5
        End If

        aswz = CInt(aszq.cfg숫자("특수목적품목코드수정방법", "S3712274", ""))

        ' The Else branch discards the configured value, so aswz follows the flags alone: asyc
        ' gives 1 and asyd gives 2.
        If asyc Then
            aswz = 1
        ElseIf asyd Then
            aswz = 2
        ElseIf asyd Then
            aswz = 3
        ElseIf asyd Then
            aswz = 4
        ElseIf asyd Then
            aswz = 5
        Else
            aswz = 0
        End If

        ' asxa = 1 lets amount-only lines, those marked with item code -1, print on the pages.
        asxa = CInt(aszq.cfg숫자("S3712280", "S3712302", ""))

        asxb = CInt(aszq.cfg숫자("공백행출력기능", "S3712330", ""))

        ' asxk alone decides asxb, so the configured value read just above never survives. asxb =
        ' 1 prints each 적요 on its own line.
        If asxk Then
            asxb = 1
        Else
            asxb = 0
        End If

        asxc = CInt(aszq.cfg숫자("미수금항목출력방법", "S3712356", ""))

        ' Likewise asxr and asxs decide asxc, which selects what the balance field on each page
        ' shows: 1 the closing balance, 2 nothing, 0 the supply total.
        If asxr Then
            asxc = 1
        ElseIf asxs Then
            asxc = 2
        Else
            asxc = 0
        End If

        ' Line capacity is 48 or 15 depending on asvh, before any extra rows are subtracted.
        MaxRw = util.IntIF(asvh, 48, 15)

        추가행사용 = True
        ' 추가행사용 is set True just before, so this block always runs. Each of up to three configured
        ' texts is kept when it is non-empty, differs from its excluded value and the matching
        ' position of Comma holds the enabling value. Every kept text costs one line of page
        ' capacity: with capacity 48 and two kept texts, MaxRw becomes 46.
        If 추가행사용 Then
            Ds1 = New System.Collections.ArrayList

            Comma = aszq.cfgRead("사용자메일수신", "S3712384", "")
            S1 = aszq.cfgRead("S3712394", "", "")
            S2 = aszq.cfgRead("S3712412", "", "")
            S3 = aszq.cfgRead("S3712430", "", "")
            If S1 <> "" And S1 <> "S3712448" Then
                If SUBS(Comma, 1, 1) = "1" Then Ds1.Add(S1)
            End If
            If S2 <> "" And S2 <> "S3712460" Then
                If SUBS(Comma, 2, 1) = "S3712466" Then Ds1.Add(S2)
            End If
            If S3 <> "" And S3 <> "S3712472" Then
                If SUBS(Comma, 3, 1) = "S3712478" Then Ds1.Add(S3)
            End If

            MaxRw = MaxRw - Ds1.Count
        End If

        불량재고포함 = False
        ' A single pass finds whether any sale line refers to an item whose looked-up value is 1,
        ' and the loop stops at the first hit. The result gates the defect filter in the output
        ' loop.
        If aswv = 1 Then
            For 행번호 = 0 To aszp.RowCount - 1
                품목코드 = CInt(aszp.Cells(행번호, aszp.Pos("S3712484")).Value)
                If 품목코드 > 0 Then
                    불량구분 = CInt(ItemUT.ItemReadFast(aszq.Conn, "S3712496", 품목코드, False, False))
                    If 불량구분 = 1 Then
                        불량재고포함 = True
                        Exit For
                    End If
                End If
            Next
        End If

        공급자코드 = 0
        ' The supplier code comes from the customer record of asvn. With no customer it stays 0,
        ' and aswn is not rebuilt from the supplier.
        If asvn > 0 Then
            공급자코드 = CInt(DBUtil.GuraeReadFast(aszq.Conn, "S3712512", asvn, False, False))
        End If

        ' aswn becomes a composite string of twelve supplier fields joined by fixed separators.
        ' Later sv공급자대체 calls take it as input to render the supplier name.
        If 공급자코드 > 0 Then
            aswn = VatUtil.sv공급자대체(aszq, "S3712530", "", "", False, 공급자코드) & "S3712538" &
                VatUtil.sv공급자대체(aszq, "S3712544", "", "", False, 공급자코드) & "S3712556" &
                VatUtil.sv공급자대체(aszq, "S3712562", "", "", False, 공급자코드) & "S3712570" &
                VatUtil.sv공급자대체(aszq, "S3712576", "", "", False, 공급자코드) & "S3712584" &
                VatUtil.sv공급자대체(aszq, "S3712590", "", "", False, 공급자코드) & "S3712598" &
                VatUtil.sv공급자대체(aszq, "S3712604", "", "", False, 공급자코드) & "S3712612" &
                VatUtil.sv공급자대체(aszq, "S3712618", "", "", False, 공급자코드) & "S3712626" &
                VatUtil.sv공급자대체(aszq, "S3712632", "", "", False, 공급자코드) & "S3712640" &
                VatUtil.sv공급자대체(aszq, "S3712646", "", "", False, 공급자코드) & "S3712656" &
                VatUtil.sv공급자대체(aszq, "S3712662", "", "", False, 공급자코드) & "S3712672" &
                VatUtil.sv공급자대체(aszq, "S3712678", "", "", False, 공급자코드) & "S3712702" &
                VatUtil.sv공급자대체(aszq, "S3712708", "", "", False, 공급자코드)
        End If

        ' This runs after the supplier composite, so for asvl 26 with a customer, the customer's
        ' six fields replace whatever aswn held.
        If asvl = 26 AndAlso asvn > 0 Then
            aswn = DBUtil.GuraeReadFast(aszq.Conn, "S3712730", asvn, False, False) & "S3712742" &
                DBUtil.GuraeReadFast(aszq.Conn, "S3712748", asvn, False, False) & "S3712760" &
                DBUtil.GuraeReadFast(aszq.Conn, "S3712766", asvn, False, False) & "S3712776" &
                DBUtil.GuraeReadFast(aszq.Conn, "S3712782", asvn, False, False) & "S3712790" &
                DBUtil.GuraeReadFast(aszq.Conn, "S3712796", asvn, False, False) & "S3712808" &
                DBUtil.GuraeReadFast(aszq.Conn, "S3712814", asvn, False, False) & "S3712826"
        End If

        공급자명 = ""
        ' The first true flag from asxt to asya sets 공급자표시 to a value from 0 to 7; with none true
        ' it is 0.
        If asxt Then
            공급자표시 = 0
        ElseIf asxu Then
            공급자표시 = 1
        ElseIf asxv Then
            공급자표시 = 2
        ElseIf asxw Then
            공급자표시 = 3
        ElseIf asxx Then
            공급자표시 = 4
        ElseIf asxy Then
            공급자표시 = 5
        ElseIf asxz Then
            공급자표시 = 6
        ElseIf asya Then
            공급자표시 = 7
        Else
            공급자표시 = 0
        End If

        ' Styles 1, 4 and 7 prefer a non-blank asvy and fall back to rendering aswn, and style 4
        ' also prefixes aswa. Style 2 prints no name, and style 5 reads asvo's record and stays
        ' empty when asvo is 0. Style 6 and the rest render aswn with different field selectors.
        Select Case 공급자표시
            Case 1, 4, 7
                If asvy.Trim() <> "" Then
                    공급자명 = asvy
                Else
                    공급자명 = VatUtil.sv공급자대체(aszq, "S3712842", aswn, "", False, 0)
                End If
                If 공급자표시 = 4 Then
                    공급자명 = aswa & "S3712866" & 공급자명
                End If
            Case 2
                공급자명 = ""
            Case 5
                If asvo > 0 Then
                    공급자명 = CStr(DBUtil.SaReadFast(aszq.Conn, "S3712872", asvo, True))
                End If
            Case 6
                공급자명 = VatUtil.sv공급자대체(aszq, "S3712884", aswn, "", False, 0)
            Case Else
                공급자명 = VatUtil.sv공급자대체(aszq, "S3712906", aswn, "", False, 0)
        End Select

        ' Style 7 then lets a non-blank field from the customer record replace the name chosen
        ' above.
        If 공급자표시 = 7 Then
            거래처표시 = ""
            If asvn > 0 Then
                거래처표시 = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3712930", asvn, False, False))
            End If
            If 거래처표시.Trim() <> "" Then
                공급자명 = 거래처표시
            End If
        End If

        마지막규격 = ""
        ' aswr is emptied so each call starts with no pages. aswo collects the amount-only lines
        ' that the summary row lists.
        aswr.RowCount = 0
        aswo = New System.Collections.ArrayList

        ' With asvg, a leading row exists before paging, so the first item does not meet the
        ' empty-sheet test. It is written into that row without the new-page header, and 페이지 stays
        ' 0 until the first overflow.
        If asvg Then
            aswr.RowCount += 1
            aswr.Cells(0, 0).Value = True
        End If

        행목록 = New System.Collections.ArrayList
        정렬키 = New System.Collections.ArrayList

        묶음키목록 = New String() {}
        일자목록 = New String() {}
        적요목록 = New String() {}
        규격목록 = New String() {}
        수량표시목록 = New String() {}
        보조수량표시목록 = New String() {}
        단위목록 = New String() {}
        공급가표시목록 = New String() {}
        비고목록 = New String() {}
        참조목록 = New String() {}
        메모목록 = New String() {}
        그룹목록 = New Integer() {}
        구분목록 = New Integer() {}
        품목목록 = New Integer() {}
        거래처목록 = New Integer() {}
        상대처목록 = New Integer() {}
        순번목록 = New Integer() {}
        과세목록 = New Integer() {}
        수량목록 = New Decimal() {}
        보조수량목록 = New Decimal() {}
        공급가목록 = New Decimal() {}
        세액목록 = New Decimal() {}

        ' First pass: every sheet row is read by column name and either merged into an existing
        ' entry or appended to the parallel arrays.
        For 행번호 = 0 To aszp.RowCount - 1
            거래일자 = aszp.Cells(행번호, aszp.Pos("S3712944")).Value
            그룹 = CInt(aszp.Cells(행번호, aszp.Pos("S3712958")).Value)
            거래구분 = CInt(aszp.Cells(행번호, aszp.Pos("S3712968")).Value)
            품목코드 = CInt(aszp.Cells(행번호, aszp.Pos("S3712980")).Value)
            거래처코드 = CInt(aszp.Cells(행번호, aszp.Pos("S3712992")).Value)
            상대처코드 = CInt(aszp.Cells(행번호, aszp.Pos("S3713004")).Value)
            적요 = aszp.Cells(행번호, aszp.Pos("S3713014")).Text
            규격 = aszp.Cells(행번호, aszp.Pos("S3713026")).Text
            출력수량 = util.drVAL(aszp.Cells(행번호, aszp.Pos("S3713034")).Text, True)
            보조수량 = util.drVAL(aszp.Cells(행번호, aszp.Pos("S3713042")).Text, True)
            수량표시 = aszp.Cells(행번호, aszp.Pos("S3713052")).Text
            보조수량표시 = aszp.Cells(행번호, aszp.Pos("S3713060")).Text
            단위 = aszp.Cells(행번호, aszp.Pos("S3713070")).Text
            공급가 = util.drVAL(aszp.Cells(행번호, aszp.Pos("S3713078")).Text, True)
            공급가표시 = aszp.Cells(행번호, aszp.Pos("S3713086")).Text
            세액 = util.drVAL(aszp.Cells(행번호, aszp.Pos("S3713094")).Text, True)
            과세구분 = CInt(util.drVAL(aszp.Cells(행번호, aszp.Pos("S3713104")).Text, True))
            순번 = CInt(aszp.Cells(행번호, aszp.Pos("S3713112")).Value)
            참조 = aszp.Cells(행번호, aszp.Pos("S3713130")).Text
            메모 = aszp.Cells(행번호, aszp.Pos("S3713138")).Text

            ' Lines of type 1, 5, 11 or 12 feed 수금액, the received total that becomes aswf and is
            ' subtracted in the closing balance.
            If 거래구분 = 1 Or 거래구분 = 5 Or 거래구분 = 11 Or 거래구분 = 12 Then
                수금액 = 수금액 + 공급가
                If 거래구분 = 1 Then
                    수금액 = 수금액 + 세액
                End If
            End If

            ' With aswt 0 and aswx 1 the remark copies 규격, and with aswx 2 it is an item lookup.
            ' In every other case it comes from the sheet's own column.
            If aswt = 0 AndAlso aswx >= 1 Then
                Select Case aswx
                    Case 1
                        비고 = 규격
                    Case 2
                        비고 = CStr(ItemUT.ItemReadFast(aszq.Conn, "S3713152", 품목코드, False, False))
                End Select
            Else
                비고 = aszp.Cells(행번호, aszp.Pos("S3713162")).Text
            End If

            ' Only item lines merge. The key depends on aswy (an item lookup, the item code, or
            ' the code plus 규격) and always ends with 단위, so the same item in two units stays
            ' apart. For example, aswy 2, item 105 and unit EA give the key 105EA.
            If aswy >= 1 And 품목코드 > 0 Then
                Select Case aswy
                    Case 1
                        묶음키 = CStr(ItemUT.ItemReadFast(aszq.Conn, "S3713172", 품목코드, False, False))
                    Case 2
                        묶음키 = 품목코드.ToString()
                    Case 3
                        묶음키 = CStr(ItemUT.ItemReadFast(aszq.Conn, "S3713184", 품목코드, False, False))
                    Case 4
                        묶음키 = CStr(ItemUT.ItemReadFast(aszq.Conn, "S3713198", 품목코드, False, False))
                    Case 5
                        묶음키 = 품목코드.ToString() & 규격
                End Select
                묶음키 &= 단위
                찾은위치 = Array.IndexOf(묶음키목록, 묶음키)
                ' A new or empty key appends a full entry. A repeated key only adds quantity,
                ' secondary quantity, supply amount and tax into the first entry, whose date,
                ' notes and display texts stay those of the first line merged.
                If 찾은위치 = -1 Or 묶음키.Length = 0 Then
                    util.arrStrADD(묶음키목록, 묶음키)
                    util.AADD(그룹목록, 그룹)
                    util.arrStrADD(적요목록, 적요)
                    util.arrStrADD(규격목록, 규격)
                    util.arrStrADD(수량표시목록, 수량표시)
                    util.arrStrADD(보조수량표시목록, 보조수량표시)
                    util.arrStrADD(단위목록, 단위)
                    util.arrStrADD(공급가표시목록, 공급가표시)
                    util.arrStrADD(비고목록, 비고)
                    util.arrStrADD(참조목록, 참조)
                    util.arrStrADD(메모목록, 메모)
                    util.arrStrADD(일자목록, 거래일자)
                    util.AADD(구분목록, 거래구분)
                    util.AADD(품목목록, 품목코드)
                    util.AADD(거래처목록, 거래처코드)
                    util.AADD(상대처목록, 상대처코드)
                    util.AADD(순번목록, 순번)
                    util.AADD(과세목록, 과세구분)
                    util.arrDecADD(수량목록, 출력수량)
                    util.arrDecADD(보조수량목록, 보조수량)
                    util.arrDecADD(공급가목록, 공급가)
                    util.arrDecADD(세액목록, 세액)
                Else
                    수량목록(찾은위치) += 출력수량
                    보조수량목록(찾은위치) += 보조수량
                    공급가목록(찾은위치) += 공급가
                    세액목록(찾은위치) += 세액
                End If
            Else
                ' Unmerged lines store an empty key. The length test on the key keeps any later
                ' empty key from matching it, so these lines never combine.
                util.arrStrADD(묶음키목록, "")
                util.arrStrADD(일자목록, 거래일자)
                util.AADD(그룹목록, 그룹)
                util.arrStrADD(적요목록, 적요)
                util.arrStrADD(규격목록, 규격)
                util.arrStrADD(수량표시목록, 수량표시)
                util.arrStrADD(보조수량표시목록, 보조수량표시)
                util.arrStrADD(단위목록, 단위)
                util.arrStrADD(공급가표시목록, 공급가표시)
                util.arrStrADD(비고목록, 비고)
                util.arrStrADD(참조목록, 참조)
                util.arrStrADD(메모목록, 메모)
                util.AADD(구분목록, 거래구분)
                util.AADD(품목목록, 품목코드)
                util.AADD(거래처목록, 거래처코드)
                util.AADD(상대처목록, 상대처코드)
                util.AADD(순번목록, 순번)
                util.AADD(과세목록, 과세구분)
                util.arrDecADD(수량목록, 출력수량)
                util.arrDecADD(보조수량목록, 보조수량)
                util.arrDecADD(공급가목록, 공급가)
                util.arrDecADD(세액목록, 세액)
            End If
        Next

        공급액합계 = 0
        ' Second pass over the merged entries. 공급액합계 was reset just above, so the value computed
        ' at the start is discarded; the total becomes supply plus tax summed over item lines
        ' only.
        For 행번호 = 0 To 구분목록.GetUpperBound(0)
            거래일자 = 일자목록(행번호)
            그룹 = 그룹목록(행번호)
            거래구분 = 구분목록(행번호)
            품목코드 = 품목목록(행번호)
            거래처코드 = 거래처목록(행번호)
            상대처코드 = 상대처목록(행번호)
            적요 = 적요목록(행번호)
            규격 = 규격목록(행번호)
            출력수량 = 수량목록(행번호)
            보조수량 = 보조수량목록(행번호)
            수량표시 = 수량표시목록(행번호)
            보조수량표시 = 보조수량표시목록(행번호)
            단위 = 단위목록(행번호)
            공급가 = 공급가목록(행번호)
            공급가표시 = 공급가표시목록(행번호)
            세액 = 세액목록(행번호)
            과세구분 = 과세목록(행번호)
            순번 = 순번목록(행번호)
            참조 = 참조목록(행번호)
            비고 = 비고목록(행번호)
            메모 = 메모목록(행번호)

            If 품목코드 > 0 Then
                공급액합계 = 공급액합계 + (공급가목록(행번호) + 세액목록(행번호))
            End If

            ' A merged line's display texts belonged to its first source line, so they are rebuilt
            ' from the summed numbers, and the remark then shows the formatted tax.
            If aswy >= 1 And 품목코드 > 0 Then
                수량표시 = aszq.TRA(출력수량, aszq.xxPICEA, "S3713210")
                보조수량표시 = aszq.TRA(보조수량, aszq.xxPICEA, "S3713216")
                공급가표시 = aszq.TRG(공급가, aszq.xxPICGUM, "S3713222")
                비고 = aszq.TRG(세액, aszq.xxPICVAT, "S3713228")
            End If

            ' Lines with no item and a zero amount are dropped. The output loop reads this Object
            ' array back by position, so both must change together; 과세구분 appears at positions 6
            ' and 15.
            If 품목코드 > 0 Or Not (공급가 + 세액 = 0) Then
                행목록.Add(New Object() {거래구분, 품목코드, 거래처코드, 상대처코드, 적요, 규격, 과세구분, 출력수량, 수량표시, 보조수량표시, 단위, 공급가, 공급가표시, 세액, 비고, 과세구분, 순번, 참조, 보조수량, 메모, 거래일자, 그룹})
                Dim 색인 As String = util.drSTR(행목록.Count - 1, 5)

                ' Each key is a prefix plus the five-character index, so the default string sort
                ' on 정렬키 orders lines by prefix, with the index breaking ties in original order.
                ' Modes 1 to 5 build the prefix from item lookups. Non-item lines and codes in
                ' config.x특수목적품목코드 get a fixed prefix so they group together, and the default mode
                ' keeps the original order.
                Select Case aswz
                    Case 1
                        If 품목코드 > 0 And Array.IndexOf(config.x특수목적품목코드, 품목코드) = -1 Then
                            정렬키.Add(ItemUT.ItemReadFast(aszq.Conn, "S3713234", 품목코드, False, False) & ItemUT.ItemReadFast(aszq.Conn, "S3713246", 품목코드, False, False) & 색인)
                        Else
                            정렬키.Add("S3713256" & 색인)
                        End If
                    Case 2
                        If 품목코드 > 0 And Array.IndexOf(config.x특수목적품목코드, 품목코드) = -1 Then
                            정렬키.Add(ItemUT.ItemReadFast(aszq.Conn, "S3713264", 품목코드, False, False) & 색인)
                        Else
                            정렬키.Add("S3713278" & 색인)
                        End If
                    Case 3
                        If 품목코드 > 0 And Array.IndexOf(config.x특수목적품목코드, 품목코드) = -1 Then
                            정렬키.Add(ItemUT.ItemReadFast(aszq.Conn, "S3713286", 품목코드, False, False) & ItemUT.ItemReadFast(aszq.Conn, "S3713298", 품목코드, False, False) & ItemUT.ItemReadFast(aszq.Conn, "S3713310", 품목코드, False, False) & 색인)
                        Else
                            정렬키.Add("S3713320" & 색인)
                        End If
                    Case 4
                        If 품목코드 > 0 And Array.IndexOf(config.x특수목적품목코드, 품목코드) = -1 Then
                            정렬키.Add(ItemUT.ItemReadFast(aszq.Conn, "S3713328", 품목코드, False, False) & ItemUT.ItemReadFast(aszq.Conn, "S3713342", 품목코드, False, False) & ItemUT.ItemReadFast(aszq.Conn, "S3713354", 품목코드, False, False) & 색인)
                        Else
                            정렬키.Add("S3713364" & 색인)
                        End If
                    Case 5
                        If 품목코드 > 0 And Array.IndexOf(config.x특수목적품목코드, 품목코드) = -1 Then
                            정렬키.Add(ItemUT.ItemReadFast(aszq.Conn, "S3713372", 품목코드, False, False) & ItemUT.ItemReadFast(aszq.Conn, "S3713386", 품목코드, False, False) & ItemUT.ItemReadFast(aszq.Conn, "S3713398", 품목코드, False, False) & 색인)
                        Else
                            정렬키.Add("S3713408" & 색인)
                        End If
                    Case Else
                        정렬키.Add(색인)
                End Select
            End If
        Next

        ' Balances are filled only when aszs and aszt are both 8 characters long. The prior
        ' balance is read as of the day before aszs, and the closing balance is prior plus supply
        ' total minus receipts: for example, 50,000 + 12,000 − 10,000 gives 52,000.
        If aszs.Length = 8 And aszt.Length = 8 Then
            ' Clearing both first means they print empty whenever asxg is off.
            aswe = ""
            aswd = ""
            If asxg Then
                전잔액 = MainUt.CUSTJAN_DATE(aszq, util.DTOC(util.CTOD(aszs).AddDays(-1), False, 0), -1, asvn, 0, 0, False)
                aswe = aszq.TRG(전잔액, aszq.xxPICGUM, "S3713416")
                aswd = aszq.TRG(전잔액 + 공급액합계 - 수금액, aszq.xxPICGUM, "S3713422")
            End If
            aswg = aszq.TRG(공급액합계, aszq.xxPICGUM, "S3713428")
            aswf = aszq.TRG(수금액, aszq.xxPICGUM, "S3713434")
        End If

        정렬키.Sort()

        ' Output loop in sorted order: 원본행 is parsed from the last five characters of each key and
        ' picks the 행목록 entry.
        For 행번호 = 0 To 행목록.Count - 1
            원본행 = CInt(util.drVAL(util.drRIGHT(CStr(정렬키(행번호)), 5), True))
            거래구분 = CInt(행목록(원본행)(0))
            품목코드 = CInt(행목록(원본행)(1))
            거래처코드 = CInt(행목록(원본행)(2))
            상대처코드 = CInt(행목록(원본행)(3))
            적요 = CStr(행목록(원본행)(4))
            규격 = CStr(행목록(원본행)(5))
            과세구분 = CInt(행목록(원본행)(6))
            출력수량 = CDec(행목록(원본행)(7))
            수량표시 = CStr(행목록(원본행)(8))
            보조수량표시 = CStr(행목록(원본행)(9))
            단위 = CStr(행목록(원본행)(10))
            공급가 = CDec(행목록(원본행)(11))
            공급가표시 = CStr(행목록(원본행)(12))
            세액 = CDec(행목록(원본행)(13))
            비고 = CStr(행목록(원본행)(14))
            과세구분 = CInt(행목록(원본행)(15))
            순번 = CInt(행목록(원본행)(16))
            참조 = CStr(행목록(원본행)(17))
            보조수량 = CDec(행목록(원본행)(18))
            메모 = CStr(행목록(원본행)(19))
            거래일자 = CStr(행목록(원본행)(20))
            그룹 = CInt(행목록(원본행)(21))

            ' Non-zero lines of these types are listed in aswo for the summary row, and their item
            ' code becomes -1. That excludes them from the defect check and prints them as
            ' amount-only lines only when asxa is 1.
            If util.ASCAN(New Integer() {5, 6, 11, 12, 28, 31}, 거래구분) > -1 AndAlso 공급가 + 세액 <> 0 Then
                aswo.Add(New Object() {거래구분, 상대처코드, 공급가, 세액, 적요, 거래일자})
                마지막구분 = 거래구분
                마지막규격 = 규격
                품목코드 = -1
            End If

            ' With aswv on, a zero-amount item line of type 98 or 99 is hidden. So is one of type
            ' 4 or lower whose lookup is 2 or more, when any defect item was found earlier.
            ' Setting the code to 0 makes the paging step skip the line.
            If aswv = 1 AndAlso 품목코드 > 0 AndAlso 공급가 + 세액 = 0 Then
                불량구분 = CInt(ItemUT.ItemReadFast(aszq.Conn, "S3713440", 품목코드, False, False))
                If 거래구분 = 98 Or 거래구분 = 99 Then
                    품목코드 = 0
                End If
                If 불량재고포함 AndAlso 거래구분 <= 4 AndAlso 불량구분 >= 2 Then
                    품목코드 = 0
                End If
            End If

            머리글 = ""

            ' Item lines always print, while amount-only lines print only with asxa = 1. Each
            ' printed line takes one slot of 줄.
            If 품목코드 > 0 Or (asxa = 1 AndAlso 품목코드 = -1) Then
                줄 += 1
                If 줄 = MaxRw AndAlso 적요.Trim().Length > 0 AndAlso asxb = 1 Then
                    aswr.Cells(출력행, aswr.Pos("S3713456" & util.PSTR(줄))).Text = "S3713464"
                    줄 += 1
                End If

                ' A new page is a new aswr row, and its header comes from ataf with the current
                ' line's codes. The party block uses the counterpart for types 22, 23, 26, 28 and
                ' 31 and the customer otherwise.
                If 줄 > MaxRw Or aswr.RowCount = 0 Then
                    줄 = 1
                    페이지 += 1
                    aswr.RowCount += 1
                    출력행 = aswr.RowCount - 1
                    aswr.Cells(출력행, aswr.Pos("S3713480")).Text = ataf(페이지, 거래구분, 거래처코드, 상대처코드, 과세구분)
                    aswr.Cells(출력행, aswr.Pos("S3713490")).Text = CStr(페이지)
                    If 거래구분 = 22 Or 거래구분 = 23 Or 거래구분 = 26 Or 거래구분 = 28 Or 거래구분 = 31 Then
                        If 상대처코드 > 0 Then
                            aswr.Cells(출력행, aswr.Pos("S3713500")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713510", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713522")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713536", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713548")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713556", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713568")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713576", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713586")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713594", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713602")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713610", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713622")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713632", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713642")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713652", 상대처코드, False, False))
                            aswr.Cells(출력행, aswr.Pos("S3713662")).Text = CStr(상대처코드)
                        End If
                    ElseIf 거래처코드 > 0 Then
                        aswr.Cells(출력행, aswr.Pos("S3713670")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713680", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713692")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713706", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713718")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713726", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713736")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713744", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713756")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713764", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713772")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713780", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713792")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713802", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713812")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713822", 거래처코드, False, False))
                        aswr.Cells(출력행, aswr.Pos("S3713832")).Text = CStr(거래처코드)
                    End If
                    ' For types 1 to 4, 22 and 23 the header amount is aswg plus aswc; other types
                    ' show aswg alone.
                    If util.ASCAN(New Integer() {1, 2, 3, 4, 22, 23}, 거래구분) > -1 Then
                        aswr.Cells(출력행, aswr.Pos("S3713840")).Text = aszq.TRG(util.drVAL(aswg, True) + util.drVAL(aswc, True), aszq.xxPICGUM, "S3713850")
                    Else
                        aswr.Cells(출력행, aswr.Pos("S3713856")).Text = aswg
                    End If
                    aswr.Cells(출력행, aswr.Pos("S3713866")).Text = 공급자명
                End If

                ' An amount-only line is written as a header made of the type name, the
                ' counterpart name when there is one, and 적요. The part of the F품목란 text after the
                ' header's print width follows it.
                If 품목코드 = -1 Then
                    If 상대처코드 > 0 Then
                        머리글 = "S3713884" & MainUt.KSTR2(거래구분, 0) & "S3713890" & DBUtil.GuraeReadFast(aszq.Conn, "S3713898", 상대처코드, False, False) & "S3713910" & 적요
                    Else
                        머리글 = "S3713916" & MainUt.KSTR2(거래구분, 0) & "S3713922" & 적요
                    End If
                    머리글길이 = util.prtLEN(머리글)
                    aswr.Cells(출력행, aswr.Pos("S3713930" & util.PSTR(줄))).Text = 머리글 & util.prtSUBS(F품목란(행목록, 원본행), 머리글길이 + 1, 1000)
                    If aszs.Length = 8 And aszt.Length = 8 Then
                        ' Writing the date prefix reads the cell back, so it must follow the write
                        ' of the line text; the same holds for item lines.
                        aswr.Cells(출력행, aswr.Pos("S3713938" & util.PSTR(줄))).Text = util.SUBS(거래일자, 4, 5) & "S3713946" & aswr.Cells(출력행, aswr.Pos("S3713952" & util.PSTR(줄))).Text
                    End If
                    ' The per-line party field uses the counterpart for types 28 and 31 and the
                    ' customer otherwise.
                    If (거래구분 = 28 Or 거래구분 = 31) And 상대처코드 > 0 Then
                        aswr.Cells(출력행, aswr.Pos("S3713960")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713970", 상대처코드, False, False))
                    ElseIf 거래처코드 > 0 Then
                        aswr.Cells(출력행, aswr.Pos("S3713980")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3713990", 거래처코드, False, False))
                    End If
                    aswr.Cells(출력행, aswr.Pos("S3714000" & util.PSTR(줄))).Text = 공급가표시
                    ' Types 5, 6 and 28 to 31 leave the tax cell blank.
                    If util.ASCAN(New Integer() {5, 6, 28, 29, 30, 31}, 거래구분) > -1 Then
                        aswr.Cells(출력행, aswr.Pos("S3714008" & util.PSTR(줄))).Text = ""
                    Else
                        aswr.Cells(출력행, aswr.Pos("S3714018" & util.PSTR(줄))).Text = aszq.TRG(세액, aszq.xxPICVAT, "S3714028") & "S3714034"
                    End If
                Else
                    aswr.Cells(출력행, aswr.Pos("S3714044" & util.PSTR(줄))).Text = F품목란(행목록, 원본행)
                    If aszs.Length = 8 And aszt.Length = 8 Then
                        aswr.Cells(출력행, aswr.Pos("S3714052" & util.PSTR(줄))).Text = util.SUBS(거래일자, 4, 5) & "S3714060" & aswr.Cells(출력행, aswr.Pos("S3714066" & util.PSTR(줄))).Text
                    End If
                    ' asxh adds an item lookup and asxi adds the secondary quantity text to the
                    ' quantity cell. Without either flag, or for a non-item line, the display text
                    ' is used as is.
                    If 품목코드 > 0 And asxh And asxi Then
                        aswr.Cells(출력행, aswr.Pos("S3714074" & util.PSTR(줄))).Text = 수량표시.Trim() & "S3714082" & ItemUT.ItemReadFast(aszq.Conn, "S3714088", 품목코드, False, False) & "S3714102" & 보조수량표시.Trim() & "S3714110"
                    ElseIf 품목코드 > 0 And asxh Then
                        aswr.Cells(출력행, aswr.Pos("S3714116" & util.PSTR(줄))).Text = 수량표시.Trim() & "S3714124" & ItemUT.ItemReadFast(aszq.Conn, "S3714130", 품목코드, False, False)
                    ElseIf 품목코드 > 0 And asxi Then
                        aswr.Cells(출력행, aswr.Pos("S3714144" & util.PSTR(줄))).Text = 수량표시.Trim() & "S3714152" & 보조수량표시.Trim() & "S3714160"
                    Else
                        aswr.Cells(출력행, aswr.Pos("S3714166" & util.PSTR(줄))).Text = 수량표시
                    End If
                    aswr.Cells(출력행, aswr.Pos("S3714174" & util.PSTR(줄))).Text = 단위
                    aswr.Cells(출력행, aswr.Pos("S3714182" & util.PSTR(줄))).Text = 공급가표시
                    aswr.Cells(출력행, aswr.Pos("S3714190" & util.PSTR(줄))).Text = 비고

                    총수량 = 총수량 + 출력수량
                    누계수량 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714200")).Text, True) + 출력수량
                    누계금액 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714212")).Text, True) + 공급가
                    누계세액 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714224")).Text, True) + 세액
                    ' The page row itself is the accumulator: each page total is parsed back from
                    ' its cell with drVAL, increased and rewritten, so the formatted text must
                    ' stay parseable. 총수량 instead runs over all pages.
                    aswr.Cells(출력행, aswr.Pos("S3714238")).Text = aszq.TRA(누계수량, aszq.xxPICEA, "S3714250")
                    aswr.Cells(출력행, aswr.Pos("S3714256")).Text = aszq.TRG(누계금액, aszq.xxPICGUM, "S3714268")
                    aswr.Cells(출력행, aswr.Pos("S3714274")).Text = aszq.TRG(누계세액, aszq.xxPICGUM, "S3714288")

                    ' With one asws value, the box count sums 보조수량 directly. With any other
                    ' non-empty value, Ea2Box splits the quantity into boxes and loose units using
                    ' the item's 입수 lookup, and both are summed per page.
                    If asws <> "" Then
                        If asws = "S3714294" Then
                            누계박스 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714302")).Text, True) + 보조수량
                            aswr.Cells(출력행, aswr.Pos("S3714322")).Text = aszq.TRA(누계박스, "S3714342", "S3714358")
                        Else
                            입수 = CDec(ItemUT.ItemReadFast(aszq.Conn, "S3714364", 품목코드, False, False))
                            MainUt.Ea2Box(aszq, 입수, 출력수량, False, 박스수, 낱개수)
                            누계박스 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714374")).Text, True) + 박스수
                            누계낱개 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714394")).Text, True) + 낱개수
                            aswr.Cells(출력행, aswr.Pos("S3714410")).Text = aszq.TRA(누계박스, "S3714430", "S3714446")
                            aswr.Cells(출력행, aswr.Pos("S3714452")).Text = aszq.TRA(누계낱개, "S3714468", "S3714484")
                        End If
                    End If
                End If

                ' The note takes the next line slot, which the filler check above reserved when
                ' the page was nearly full.
                If 적요.Trim().Length > 0 AndAlso asxb = 1 Then
                    줄 += 1
                    aswr.Cells(출력행, aswr.Pos("S3714490" & util.PSTR(줄))).Text = "S3714498" & 적요
                End If

                ' Items listed in config.x특수목적_매출할인품목코드 add to 할인금액 instead of the page sums. The
                ' discount is subtracted from the supply total in the footer.
                If Array.IndexOf(config.x특수목적_매출할인품목코드, 품목코드) > -1 Then
                    할인금액 = 할인금액 + (공급가 + 세액)
                Else
                    합계수량 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714506")).Text, True) + 출력수량
                    합계금액 = util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714526")).Text, True) + 공급가 + 세액
                    aswr.Cells(출력행, aswr.Pos("S3714546")).Text = aszq.TRA(합계수량, aszq.xxPICEA, "S3714566")
                    aswr.Cells(출력행, aswr.Pos("S3714572")).Text = aszq.TRG(합계금액, aszq.xxPICGUM, "S3714592")
                End If
            End If
        Next

        ' Page-count fields need the final 페이지, so they are filled only after paging ends.
        ' util.STRT swaps a marker in each row's text for the total page count.
        If Not asvf AndAlso aswr.RowCount > 0 Then
            For 행번호 = 0 To aswr.RowCount - 1
                aswr.Cells(행번호, aswr.Pos("S3714598")).Text = util.STRT(aswr.Cells(행번호, aswr.Pos("S3714608")).Text, "S3714618", "S3714626" & util.PSTR(페이지))
                aswr.Cells(행번호, aswr.Pos("S3714632")).Text = CStr(페이지)
                aswr.Cells(행번호, aswr.Pos("S3714644")).Value = "S3714652"
                aswr.Cells(행번호, aswr.Pos("S3714664")).Text = util.YEAR4(asvi)
                aswr.Cells(행번호, aswr.Pos("S3714672")).Text = CStr(asvk)
                aswr.Cells(행번호, aswr.Pos("S3714684")).Text = aswf
                aswr.Cells(행번호, aswr.Pos("S3714694")).Text = aswe
                aswr.Cells(행번호, aswr.Pos("S3714704")).Text = aswd
                ' asxc picks the balance field: 1 the closing balance, 2 nothing, otherwise the
                ' supply total.
                Select Case asxc
                    Case 1
                        aswr.Cells(행번호, aswr.Pos("S3714712")).Text = aswd
                    Case 2
                        aswr.Cells(행번호, aswr.Pos("S3714724")).Text = ""
                    Case Else
                        aswr.Cells(행번호, aswr.Pos("S3714736")).Text = aszq.TRG(공급액합계, aszq.xxPICGUM, "S3714748")
                End Select
                aswr.Cells(행번호, aswr.Pos("S3714754")).Text = aszq.TRA(총수량, aszq.xxPICEA, "S3714764")
                If aswr.Cells(행번호, aswr.Pos("S3714770")).Text = aswr.Cells(행번호, aswr.Pos("S3714780")).Text Then
                    aswr.Cells(행번호, aswr.Pos("S3714790")).Text = "S3714798"
                Else
                    aswr.Cells(행번호, aswr.Pos("S3714806")).Text = "S3714814"
                End If
                출력일자 = util.CTOD(asvi)
                ' The print date is built from asvi's year, month, day and weekday with fixed
                ' separators.
                aswr.Cells(행번호, aswr.Pos("S3714822")).Text = 출력일자.Year & "S3714834" & 출력일자.Month & "S3714842" & 출력일자.Day & "S3714850" & util.YOIL(출력일자, False) & "S3714860"
                aswr.Cells(행번호, aswr.Pos("S3714866")).Text = aszq.TRG(할인금액, aszq.xxPICGUM, "S3714876")
                ' The net field is the supply total less 할인금액.
                aswr.Cells(행번호, aswr.Pos("S3714882")).Text = aszq.TRG(공급액합계 - 할인금액, aszq.xxPICGUM, "S3714902")
            Next
        End If

        ' Every page row is summed again in order. Mode 1 writes running totals to each page, so
        ' page sums of 10, 20 and 5 show 10, 30 and 35. Mode 2 writes grand totals only to the
        ' last page and blanks the rest. Modes 3 and 4 blank fields, mode 5 writes F금월수금누계 and
        ' mode 6 writes the supply total.
        If asww > 0 Then
            누계박스 = 0
            누계낱개 = 0
            누계수량 = 0
            누계금액 = 0
            누계세액 = 0
            합계수량 = 0
            합계금액 = 0
            For 출력행 = 0 To aswr.RowCount - 1
                누계박스 = 누계박스 + util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714908")).Text, True)
                누계낱개 = 누계낱개 + util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714928")).Text, True)
                누계수량 = 누계수량 + util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714944")).Text, True)
                누계금액 = 누계금액 + util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714956")).Text, True)
                누계세액 = 누계세액 + util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714968")).Text, True)
                합계수량 = 합계수량 + util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714982")).Text, True)
                합계금액 = 합계금액 + util.drVAL(aswr.Cells(출력행, aswr.Pos("S3714526")).Text, True)
                Select Case asww
                    Case 1
                        aswr.Cells(출력행, aswr.Pos("S3715002")).Text = aszq.TRA(누계박스, aszq.xxPICEA, "S3715022")
                        aswr.Cells(출력행, aswr.Pos("S3715028")).Text = aszq.TRG(누계낱개, aszq.xxPICGUM, "S3715044")
                        aswr.Cells(출력행, aswr.Pos("S3715050")).Text = aszq.TRA(누계수량, aszq.xxPICEA, "S3715062")
                        aswr.Cells(출력행, aswr.Pos("S3715068")).Text = aszq.TRG(누계금액, aszq.xxPICGUM, "S3715080")
                        aswr.Cells(출력행, aswr.Pos("S3715086")).Text = aszq.TRG(누계세액, aszq.xxPICGUM, "S3715100")
                        aswr.Cells(출력행, aswr.Pos("S3715106")).Text = aszq.TRA(합계수량, aszq.xxPICEA, "S3715126")
                        aswr.Cells(출력행, aswr.Pos("S3715132")).Text = aszq.TRG(합계금액, aszq.xxPICGUM, "S3715152")
                    Case 2
                        If 출력행 = aswr.RowCount - 1 Then
                            aswr.Cells(출력행, aswr.Pos("S3715158")).Text = aszq.TRA(누계박스, aszq.xxPICEA, "S3715178")
                            aswr.Cells(출력행, aswr.Pos("S3715184")).Text = aszq.TRG(누계낱개, aszq.xxPICGUM, "S3715200")
                            aswr.Cells(출력행, aswr.Pos("S3715206")).Text = aszq.TRA(누계수량, aszq.xxPICEA, "S3715218")
                            aswr.Cells(출력행, aswr.Pos("S3715224")).Text = aszq.TRA(합계수량, aszq.xxPICEA, "S3715244")
                            aswr.Cells(출력행, aswr.Pos("S3715250")).Text = aszq.TRG(합계금액, aszq.xxPICGUM, "S3715270")
                            ' For aszq.F특수업종(55), the last page shows the ready-made aswg and aswc
                            ' texts instead of the summed supply and tax.
                            If aszq.F특수업종(55) Then
                                aswr.Cells(출력행, aswr.Pos("S3715276")).Text = aswg
                                aswr.Cells(출력행, aswr.Pos("S3715288")).Text = aswc
                            Else
                                aswr.Cells(출력행, aswr.Pos("S3715302")).Text = aszq.TRG(누계금액, aszq.xxPICGUM, "S3715314")
                                aswr.Cells(출력행, aswr.Pos("S3715320")).Text = aszq.TRG(누계세액, aszq.xxPICGUM, "S3715334")
                            End If
                        Else
                            aswr.Cells(출력행, aswr.Pos("S3715340")).Text = ""
                            aswr.Cells(출력행, aswr.Pos("S3715360")).Text = ""
                            aswr.Cells(출력행, aswr.Pos("S3715376")).Text = ""
                            aswr.Cells(출력행, aswr.Pos("S3715388")).Text = ""
                            aswr.Cells(출력행, aswr.Pos("S3715400")).Text = ""
                            aswr.Cells(출력행, aswr.Pos("S3715414")).Text = ""
                            aswr.Cells(출력행, aswr.Pos("S3715434")).Text = ""
                        End If
                    Case 3
                        aswr.Cells(출력행, aswr.Pos("S3715454")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715464")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715484")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715500")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715512")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715524")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715538")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715558")).Text = ""
                    Case 4
                        aswr.Cells(출력행, aswr.Pos("S3715578")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715588")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715608")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715624")).Text = ""
                        aswr.Cells(출력행, aswr.Pos("S3715636")).Text = ""
                    Case 5
                        aswr.Cells(출력행, aswr.Pos("S3715656")).Text = F금월수금누계(asvn, asvi, asvk)
                    Case 6
                        aswr.Cells(출력행, aswr.Pos("S3715666")).Text = aszq.TRG(공급액합계, aszq.xxPICGUM, "S3715676")
                End Select
            Next
        End If

        ' And binds tighter than OrElse, so this summary row is built when asvf is set, or when no
        ' page rows exist and aswf is not blank. Its type and party codes come from the first
        ' sheet row.
        If asvf OrElse aswr.RowCount = 0 And Not (aswf.Trim() = "") Then
            페이지 = 1
            aswr.RowCount += 1
            출력행 = aswr.RowCount - 1
            aswr.Cells(출력행, aswr.Pos("S3715682")).Value = "S3715690"
            aswr.Cells(출력행, aswr.Pos("S3715702")).Text = asvi
            aswr.Cells(출력행, aswr.Pos("S3715710")).Text = CStr(asvk)
            aswr.Cells(출력행, aswr.Pos("S3715722")).Text = "S3715734"
            기본일자 = util.CTOD(asvi)
            aswr.Cells(출력행, aswr.Pos("S3715746")).Text = 기본일자.Year & "S3715758" & 기본일자.Month & "S3715766" & 기본일자.Day & "S3715774" & util.YOIL(기본일자, False) & "S3715784"
            거래구분 = CInt(aszp.Cells(0, aszp.Pos("S3715790")).Value)
            상대처코드 = CInt(aszp.Cells(0, aszp.Pos("S3715802")).Value)
            거래처코드 = CInt(aszp.Cells(0, aszp.Pos("S3715812")).Value)
            If 거래구분 = 22 Or 거래구분 = 23 Or 거래구분 = 28 Or 거래구분 = 31 Then
                If 상대처코드 > 0 Then
                    aswr.Cells(출력행, aswr.Pos("S3715824")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715834", 상대처코드, False, False))
                    aswr.Cells(출력행, aswr.Pos("S3715846")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715860", 상대처코드, False, False))
                    aswr.Cells(출력행, aswr.Pos("S3715872")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715880", 상대처코드, False, False))
                    aswr.Cells(출력행, aswr.Pos("S3715892")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715900", 상대처코드, False, False))
                    aswr.Cells(출력행, aswr.Pos("S3715908")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715916", 상대처코드, False, False))
                    aswr.Cells(출력행, aswr.Pos("S3715928")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715938", 상대처코드, False, False))
                End If
            ElseIf 거래처코드 > 0 Then
                aswr.Cells(출력행, aswr.Pos("S3715948")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715958", 거래처코드, False, False))
                aswr.Cells(출력행, aswr.Pos("S3715970")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3715984", 거래처코드, False, False))
                aswr.Cells(출력행, aswr.Pos("S3715996")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3716004", 거래처코드, False, False))
                aswr.Cells(출력행, aswr.Pos("S3716016")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3716024", 거래처코드, False, False))
                aswr.Cells(출력행, aswr.Pos("S3716032")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3716040", 거래처코드, False, False))
                aswr.Cells(출력행, aswr.Pos("S3716052")).Text = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3716062", 거래처코드, False, False))
            End If
            aswr.Cells(출력행, aswr.Pos("S3716072")).Text = aswf
            aswr.Cells(출력행, aswr.Pos("S3716082")).Text = aswe
            aswr.Cells(출력행, aswr.Pos("S3716092")).Text = aswd
            ' 과세구분 here still holds the value left by the last line processed.
            aswr.Cells(출력행, aswr.Pos("S3716100")).Text = ataf(페이지, 거래구분, 거래처코드, 상대처코드, 과세구분)
            aswr.Cells(출력행, aswr.Pos("S3716110")).Text = util.STRT(aswr.Cells(출력행, aswr.Pos("S3716120")).Text, "S3716130", "S3716138" & util.PSTR(1))

            적요표시 = False
            ' Notes are shown only if some entry in the first column of aswl contains a marker;
            ' the scan stops at the first match.
            For 행번호 = 0 To aswl.GetUpperBound(0)
                If util.drAT("S3716144", aswl(행번호, 0).ToString(), False) > 0 Then
                    적요표시 = True
                    Exit For
                End If
            Next

            ' Each aswo entry fills its own numbered cell, counting from 1, with the date part,
            ' type name, counterpart and optional note. Its amount goes in a matching numbered
            ' cell.
            For 행번호 = 0 To aswo.Count - 1
                거래구분 = CInt(aswo(행번호)(0))
                상대처코드 = CInt(aswo(행번호)(1))
                공급가 = CDec(aswo(행번호)(2))
                세액 = CDec(aswo(행번호)(3))
                적요 = CStr(aswo(행번호)(4))
                거래일자 = CStr(aswo(행번호)(5))
                If 상대처코드 > 0 Then
                    상대처명 = CStr(DBUtil.GuraeReadFast(aszq.Conn, "S3716156", 상대처코드, False, False))
                Else
                    상대처명 = ""
                End If
                aswr.Cells(출력행, aswr.Pos("S3716168" & (행번호 + 1))).Text = util.SUBS(거래일자, 4, 5) & "S3716176" & MainUt.KSTR2(거래구분, 0) & "S3716182" & 상대처명 & "S3716190" & util.StrIF(적요표시, 적요, "")
                ' With aswt 1, the amount is appended to the entry text as well.
                If aswt = 1 Then
                    aswr.Cells(출력행, aswr.Pos("S3716196" & (행번호 + 1))).Text &= "S3716204" & aszq.TRA(공급가 + 세액, aszq.xxPICGUM, "S3716210").Trim()
                End If
                aswr.Cells(출력행, aswr.Pos("S3716216" & (행번호 + 1))).Text = aszq.TRA(공급가 + 세액, aszq.xxPICGUM, "S3716224")
                ' The entry is also appended to a running summary cell when it has a counterpart
                ' name or note, or when more than one entry exists. A marker in the name strips
                ' the same marker from the note first.
                If Not (상대처명.Trim() = "") Or Not (적요.Trim() = "") Or aswo.Count > 1 Then
                    If util.drAT("S3716230", 상대처명, False) > 0 Then
                        적요 = util.STRT(적요, "S3716238", "")
                    End If
                    aswr.Cells(출력행, aswr.Pos("S3716244")).Text &= "S3716256" & MainUt.KSTR2(거래구분, 0) & "S3716262" & (상대처명 & "S3716268" & 적요).Trim() & "S3716274" & aszq.TRA(공급가 + 세액, aszq.xxPICGUM, "S3716280").Trim() & "S3716286"
                End If
            Next
        End If

        ' The result is carried by aswr and the shared fields, and callers get a fixed text.
        Return "S3716292"

    End Function


End Class
