Option Explicit On

Imports System.Data.OleDb
Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에 의해 생성된 코드 "

#End Region

    ''' <summary>
    ''' Holds the 진료과코드 cell text from position 3 onward. The filter for print condition 2 matches
    ''' it against GB_DEPT.
    ''' </summary>
    Private vjv As String
    Private vjw As Integer
    ''' <summary>
    ''' arJUSA through arUTGROUP are parallel arrays with one slot per distinct barcode key. The same index
    ''' refers to the same item in every array. FpRead empties and refills them on each call, then
    ''' rewrites them in sorted order before FP_WRITE reads them.
    ''' </summary>
    Private arJUSA() As String
    Private ar사유() As String
    Private ar접수일() As String
    Private arETC1() As String
    Private arETC2() As String
    Private ar수량() As Decimal
    Private arXCODE() As Decimal
    Private ar단가() As Decimal
    Private ar금액() As Decimal
    Private arECODE() As Decimal
    Private vlb() As Integer
    Private ar구분() As Integer
    Private arDELDATE() As Integer
    Private ar품목코드() As Integer
    Private arUTGROUP() As Integer
    ''' <summary>
    ''' FpRead resets both totals to zero. d수량합계 then sums the quantities of printed items whose code
    ''' is not in config.x특수목적_비품목코드.
    ''' </summary>
    Private vlg As Decimal
    Private d수량합계 As Decimal

    Private Sub FpRead(cnDB As OleDbConnection, i As Integer)

        vjv = util.SUBS(FpS.Cells(i, fp검색창유틸.pos("진료과코드", True, True)).Text, 3, 10000000)

        vjw = util.drVAL(FpS.Cells(i, fp검색창유틸.pos("직종", True, True)).Text, True)
        vjx = util.drVAL(FpS.Cells(i, fp검색창유틸.pos("사번", True, True)).Text, True)

        vjz = util.drVAL(FpS.Cells(i, fp검색창유틸.pos("부서", True, True)).Text, True)
        Dim nTmp As Integer = util.drVAL(FpS.Cells(i, fp검색창유틸.pos("구분", True, True)).Text, True)

        Select Case cb출력조건.SelectedIndex + 1
            Case 1 '사번순 출력
                dv판매.RowFilter = "GB_SABUN=" & vjx
            Case 2
                ' Condition 2 narrows the items by the row's 사번 plus vjv and vjw. Condition 3
                ' narrows them by 사번 and the 부서 value vjz.
                dv판매.RowFilter = "GB_SABUN=" & vjx & " and GB_JIKJONG=" & vjw & " and GB_DEPT='" & vjv & "'"
            Case 3
                dv판매.RowFilter = "GB_SABUN=" & vjx & " and GB_DEPT=" & vjz
        End Select

        Dim SS As Integer
        Dim i1 As Integer
        Dim LDOT As Integer
        Dim sGuBun As Integer
        Dim sGuSab As Integer
        Dim sA1 As Integer
        Dim sA2 As Decimal
        Dim sA3 As Decimal
        Dim sA4 As Integer
        Dim sA5 As Decimal
        Dim sA6 As Integer
        Dim sA7 As Decimal
        Dim sPart As Integer
        Dim sMidon As Integer
        Dim sUtGROUP As Integer
        Dim sE_CODE As Decimal
        Dim sJuSa As String
        Dim sBRSAYU As String
        Dim sJEPSU_DATE As String
        Dim sETC1 As String
        Dim sETC2 As String
        Dim stQ As String
        Dim sBarocd As String
        Dim nBarocd As Decimal
        Dim nJunso As Integer
        Dim ssHEAD() As String

        ' Resetting every array to zero length makes the append helpers start from index 0.
        ' Without it, a previous row's items would still be there when FP_WRITE runs.
        ReDim ssHEAD(-1)
        ReDim arJUSA(-1)
        ReDim ar사유(-1)
        ReDim ar접수일(-1)
        ReDim arETC1(-1)
        ReDim arETC2(-1)
        ReDim vlb(-1)
        ReDim ar구분(-1)
        ReDim ar품목코드(-1)
        ReDim arDELDATE(-1)
        ReDim ar수량(-1)
        ReDim arXCODE(-1)
        ReDim ar단가(-1)
        ReDim ar금액(-1)
        ReDim arECODE(-1)
        ReDim arUTGROUP(-1)

        vlg = 0
        d수량합계 = 0

        Dim SumQty As Decimal
        Dim SumTot As Decimal
        Dim SumDan As Decimal
        Dim SumECode As Decimal

        Dim bBuji이기능 As Boolean
        Dim syDat As ArrayList
        Dim syRv As ArrayList

        bBuji이기능 = False
        syDat = New ArrayList
        syRv = New ArrayList
        '조제실,간호부이기능 체크
        If config.cfgPR_PART = 1 Then
            For SS = 0 To dv판매.Count - 1
                sA1 = CInt(util.NullToNum(dv판매(SS).Item("GB_SABUN")))

                If sA1 > 0 Then
                    nJunso = ItemUT.ItemReadFast(cnDB, "SELECT count(*) FROM INSACM where junso = '9' and sabun=", sA1, True, False)
                    If nJunso = 1 Then
                        bBuji이기능 = True
                        Exit For
                    End If
                End If
            Next
        End If
        al결제행 = New ArrayList

        For SS = 0 To dv판매.Count - 1
            sJuSa = dv판매(SS).Item("GB_JUSA")
            sGuBun = dv판매(SS).Item("GB_GUBUN")
            sGuSab = dv판매(SS).Item("GB_SABUN")
            sA4 = dv판매(SS).Item("GB_DOCCODE")
            sA6 = dv판매(SS).Item("GB_DELDATE")
            sA1 = CInt(util.NullToNum(dv판매(SS).Item("GB_GBN")))
            sPart = CInt(util.NullToNum(dv판매(SS).Item("GB_PART")))
            sA7 = dv판매(SS).Item("GB_CNT")
            sA5 = dv판매(SS).Item("GB_XCODE")
            sA3 = dv판매(SS).Item("GB_UPRICE")
            sA2 = dv판매(SS).Item("GB_GOKIN")
            sE_CODE = dv판매(SS).Item("GB_ECODE")
            sUtGROUP = CInt(util.NullToNum(dv판매(SS).Item("GB_UTGROUP")))
            sMidon = dv판매(SS).Item("GB_MIDON")
            sBRSAYU = dv판매(SS).Item("GB_BRSAYU")
            sJEPSU_DATE = dv판매(SS).Item("GB_JEPSU_DATE")
            sETC1 = util.NullToStr(dv판매(SS).Item("GB_ETC1"))
            sETC2 = util.NullToStr(dv판매(SS).Item("GB_ETC2"))

            stQ = sBRSAYU
            If util.ASCAN(New Integer() {5, 6, 11, 12, 28, 31}, sGuBun) > -1 AndAlso sA2 + sE_CODE <> 0 Then
                al결제행.Add(New Object() {sGuBun, sA4, sA2, sE_CODE, sBRSAYU, sJuSa})
            End If

            Dim bFound As Boolean = True '조제실,간호부이기능 체크
            ' Because bFound starts True, the item passes this step when PART_FOUND accepts its
            ' GB_GBN and GB_PART, or when vlo is non-empty.
            If (bFound AndAlso (MainUt.PART_FOUND(sA1, sPart) OrElse vlo.Count > 0)) Then bFound = True Else bFound = False

            ' The further exclusions below only apply when cfgPR_PART is 1, GB_GBN is positive,
            ' and GB_GOKIN plus GB_ECODE is zero.
            If bFound AndAlso config.cfgPR_PART = 1 AndAlso sA1 > 0 AndAlso sA2 + sE_CODE = 0 Then

                ' The item's GB_SABUN value is used as the sabun key for the junso lookup.
                nJunso = ItemUT.ItemReadFast(cnDB, "select junso from insacm where sabun=", sGuSab, True, False)

                If sGuBun = 98 Or sGuBun = 99 Then '전산작업 건
                    bFound = False
                End If

                ' When the flag is set, items with GB_GUBUN up to 4, or equal to 22 or 23, are
                ' dropped if the looked-up junso is 2 or more.
                If bBuji이기능 AndAlso (sGuBun <= 4 Or sGuBun = 22 Or sGuBun = 23) AndAlso nJunso >= 2 Then
                    bFound = False
                End If
            End If

            If bFound Then
                '1007start ==============================
                If b부가세분리 And sE_CODE = 0 Then
                    SumQty = sA7
                    SumTot = util.ROUND(sA2 / 1.1, 0) '창간첫날 디폴트 할인적용 1/11

                    SumDan = SumTot / sA7

                    SumECode = sA2 - SumTot
                Else
                    SumQty = sA7
                    SumDan = sA3
                    SumTot = sA2
                    SumECode = sE_CODE
                End If
                '1007end ==============================

                If sA1 > 0 Then '8/13쌍포
                    If System.Array.IndexOf(config.x특수목적_비품목코드, sA1) = -1 Then
                        d수량합계 = d수량합계 + SumQty
                    End If
                    sBarocd = ""
                    ' The configured mode chooses the merge key. 0 gives an empty key, 1 uses
                    ' ITEMCOD from BAS_ITEM, 2 uses the code as text, 3 uses JAEGOCODE, 4 uses
                    ' INCODE, and 5 uses the code followed by GB_BRSAYU. Any other value leaves
                    ' the key empty.
                    nBarocd = util.cfg숫자("처방전에 삽입바코드 y/N", "처방전에 삽입바코드", "")
                    If nBarocd = 0 Then
                        sBarocd = ""
                    ElseIf nBarocd = 1 Then
                        sBarocd = ItemUT.ItemReadFast(cnDB, "SELECT ITEMCOD FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False)
                    ElseIf nBarocd = 2 Then
                        sBarocd = sA1.ToString
                    ElseIf nBarocd = 3 Then
                        sBarocd = ItemUT.ItemReadFast(cnDB, "SELECT JAEGOCODE FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) '기능추가 요 물품은 통합물품코드를 가지고있다.
                    ElseIf nBarocd = 4 Then
                        sBarocd = ItemUT.ItemReadFast(cnDB, "SELECT INCODE FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) '기능추가 요 물품은 통합물품코드를 가지고있다.
                    ElseIf nBarocd = 5 Then
                        sBarocd = sA1.ToString & stQ
                    End If

                    ' Items with the same key share one slot. Example: in mode 2, two items with
                    ' code 1234 and quantities 1 and 2 become one slot with quantity 3.
                    LDOT = System.Array.IndexOf(ssHEAD, sBarocd)

                    ' An empty key never merges, so every such item gets its own slot. When a new
                    ' slot is made, the unit price, dates, remarks and other non-summed fields
                    ' come from the first item that created it.
                    If LDOT = -1 Or sBarocd.Length = 0 Then
                        util.arrStrADD(ssHEAD, sBarocd)
                        util.arrStrADD(arJUSA, sJuSa)
                        util.AADD(ar구분, sGuBun)
                        util.AADD(ar품목코드, sA1)
                        util.arrDecADD(ar수량, SumQty)
                        util.arrDecADD(arXCODE, sA5)
                        util.arrDecADD(ar단가, SumDan)
                        util.arrDecADD(ar금액, SumTot)
                        util.arrDecADD(arECODE, SumECode)
                        util.AADD(arUTGROUP, sUtGROUP)
                        util.AADD(arDELDATE, sA6)
                        util.AADD(vlb, sMidon)
                        util.arrStrADD(ar사유, sBRSAYU)
                        util.arrStrADD(ar접수일, sJEPSU_DATE)
                        util.arrStrADD(arETC1, sETC1)
                        util.arrStrADD(arETC2, sETC2)
                    Else
                        ' A merge only adds quantity, GB_XCODE, total and discount. The slot's
                        ' unit price in ar단가 stays that of its first item.
                        ar수량(LDOT) = ar수량(LDOT) + SumQty
                        arXCODE(LDOT) = arXCODE(LDOT) + sA5
                        ar금액(LDOT) = ar금액(LDOT) + SumTot
                        arECODE(LDOT) = arECODE(LDOT) + SumECode
                    End If
                End If

            End If
        Next SS

        Dim LDOT1 As Integer

        ' This setting decides which category names prefix each sort key. Values outside 1 to 6
        ' sort by the index alone.
        LDOT1 = CInt(util.cfg숫자("소분류별 분류문구", "소분류별 분류문구", ""))

        For SS = 0 To arJUSA.GetUpperBound(0)
            ' Takes a snapshot of each slot in its original order. The arrays below are
            ' overwritten in place, and without this copy entries would be read after being
            ' replaced. arETC2 is not in the snapshot.
            syDat.Add(New Object() {arJUSA(SS), ar구분(SS), ar품목코드(SS), ar수량(SS), arXCODE(SS), ar단가(SS), ar금액(SS), arECODE(SS), arDELDATE(SS), vlb(SS), ar사유(SS), ar접수일(SS), arETC1(SS), arUTGROUP(SS)})

            sA1 = ar품목코드(SS)

            ' Each sort key is name text followed by the slot index as a five-character suffix.
            ' Codes that are not positive, or are in x특수목적품목코드, get only the suffix, so their
            ' order depends on the suffix alone. Cases 3 to 5 build the same three-name prefix,
            ' and case 6 pads the 대분류명 to 20 characters.
            Select Case LDOT1
                Case 1
                    If sA1 > 0 And System.Array.IndexOf(config.x특수목적품목코드, sA1) = -1 Then
                        syRv.Add(ItemUT.ItemReadFast(cnDB, "SELECT JUB1NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB2NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & util.drSTR(SS, 5))
                    Else
                        syRv.Add("" & util.drSTR(SS, 5))
                    End If
                Case 2
                    If sA1 > 0 And System.Array.IndexOf(config.x특수목적품목코드, sA1) = -1 Then
                        syRv.Add(ItemUT.ItemReadFast(cnDB, "SELECT JUB1NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & util.drSTR(SS, 5))
                    Else
                        syRv.Add("" & util.drSTR(SS, 5))
                    End If
                Case 3
                    If sA1 > 0 And System.Array.IndexOf(config.x특수목적품목코드, sA1) = -1 Then
                        syRv.Add(ItemUT.ItemReadFast(cnDB, "SELECT JUB1NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB2NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB3NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & util.drSTR(SS, 5))
                    Else
                        syRv.Add("" & util.drSTR(SS, 5))
                    End If
                Case 4
                    If sA1 > 0 And System.Array.IndexOf(config.x특수목적품목코드, sA1) = -1 Then
                        syRv.Add(ItemUT.ItemReadFast(cnDB, "SELECT JUB1NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB2NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB3NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & util.drSTR(SS, 5))
                    Else
                        syRv.Add("" & util.drSTR(SS, 5))
                    End If
                Case 5
                    If sA1 > 0 And System.Array.IndexOf(config.x특수목적품목코드, sA1) = -1 Then
                        syRv.Add(ItemUT.ItemReadFast(cnDB, "SELECT JUB1NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB2NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB3NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & util.drSTR(SS, 5))
                    Else
                        syRv.Add("" & util.drSTR(SS, 5))
                    End If
                Case 6
                    If sA1 > 0 And System.Array.IndexOf(config.x특수목적품목코드, sA1) = -1 Then
                        syRv.Add(util.ASPACE(ItemUT.F대분류명(cnDB, 0, sA1), 20) & ItemUT.ItemReadFast(cnDB, "SELECT JUB2NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & ItemUT.ItemReadFast(cnDB, "SELECT JUB3NM FROM BAS_ITEM WHERE ITEMCOD=", sA1, False, False) & util.drSTR(SS, 5))
                    Else
                        syRv.Add("" & util.drSTR(SS, 5))
                    End If
                Case Else
                    syRv.Add(util.drSTR(SS, 5))

            End Select
        Next

        ' Ordinary string sort. Items whose name parts are equal are then ordered by the index
        ' suffix.
        syRv.Sort()

        For SS = 0 To syDat.Count - 1

            ' The last five characters of the sorted key give back the slot's original index,
            ' which is used to copy that slot from syDat into position SS.
            i1 = util.drVAL(util.drRIGHT(syRv(SS), 5), True)

            arJUSA(SS) = syDat(i1)(0)
            ar구분(SS) = syDat(i1)(1)
            ar품목코드(SS) = syDat(i1)(2)
            ar수량(SS) = syDat(i1)(3)
            arXCODE(SS) = syDat(i1)(4)
            ar단가(SS) = syDat(i1)(5)
            ar금액(SS) = syDat(i1)(6)
            arECODE(SS) = syDat(i1)(7)
            arDELDATE(SS) = syDat(i1)(8)
            vlb(SS) = syDat(i1)(9)
            ar사유(SS) = syDat(i1)(10)
            ar접수일(SS) = syDat(i1)(11)
            arETC1(SS) = syDat(i1)(12)
            arUTGROUP(SS) = syDat(i1)(13)
            ' arETC2 gets the trimmed first 20 characters of the sort key, which is the category text
            ' for that slot, in place of the GB_ETC2 value stored earlier.
            arETC2(SS) = util.drLEFT(syRv(SS), 20).Trim

        Next

        ' The page counter is reset so that FP_WRITE starts numbering again for this staff row,
        ' using the sorted arrays.
        config.TotalPage = 0

        FP_WRITE(cnDB, i)
    End Sub
End Class
