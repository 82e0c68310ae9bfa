Imports System.Data.OleDb
Imports VelnoLia.dz_library
Imports FarPoint.Win.Spread

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the key of the saved INVCMD record, or -1 when a check fails or the user cancels.
    ''' All field checks run before the connection opens, so their early returns have nothing to
    ''' close. Once CNN is open, every abort path closes it before returning.
    ''' </summary>
    Private Function F계산서저장() As Integer

        Dim i, jjk As Integer
        Dim temp(), temp1, temp2, k As String
        Dim 받는자번호, 받는자사업자번호, 받는자이메일 As String
        Dim CMD As OleDbCommand
        Dim CNN As OleDbConnection
        ' The active row of fpS is captured once at the start. The update branch later reads the
        ' existing record key from this same row.
        Dim ar현재행 As Integer = fpS.ActiveRowIndex

        i재선택행 = ar현재행

        ' The issuer number is passed through util.STRT with "-" and "" before its length is
        ' tested. The business number and trade name are only trimmed.
        temp1 = util.STRT(FpS매출.Cells(2, 4).Text, "-", "") '작성자번호
        temp2 = FpS매출.Cells(3, 4).Text.Trim    '작성자 사업자 번호
        k = FpS매출.Cells(3, 11).Text.Trim
        받는자번호 = FpS매출.Cells(2, 20).Text.Trim    '공급받는자번호
        받는자사업자번호 = FpS매출.Cells(3, 20).Text.Trim    '공급받는자 사업자 번호
        받는자이메일 = FpS매출.Cells(3, 27).Text.Trim    '공급받는자 이메일

        ' The checks run in a fixed order and the first failure ends the save. For example, a
        ' number shorter than 12 characters is reported even when the business number is also
        ' blank.
        If temp1.Trim.Length < 12 Then
            util.SIGN("거래당사자 주민번호를 꼭 확인하세요", 2, "오류", True, False, True)
            Return -1
        ElseIf temp2.Trim.Length = 0 Then
            util.SIGN("거래당사자 사업자번호를 꼭 입력하세요", 2, "오류", True, False, True)
            Return -1
        ElseIf k.Trim.Length = 0 Then
            util.SIGN("거래당사자 상호를 꼭 입력하세요", 2, "오류", True, False, True)
            Return -1
        End If

        ' Both branches apply the same three checks to the same three cells. Only the wording of
        ' the message changes with rd매출.
        If rd매출.Checked Then
            If 받는자번호.Trim.Length < 12 Then
                util.SIGN("공급받는자 주민번호를 꼭 확인하세요", 2, "오류", True, False, True)
                Return -1
            ElseIf 받는자사업자번호.Trim.Length = 0 Then
                util.SIGN("공급받는자 사업자번호를 꼭 입력하세요", 2, "오류", True, False, True)
                Return -1
            ElseIf 받는자이메일.Trim.Length = 0 Then
                util.SIGN("공급받는자 전자우편주소를 꼭 입력하세요", 2, "오류", True, False, True)
                Return -1
            End If
        Else
            If 받는자번호.Trim.Length < 12 Then
                util.SIGN("공급자 주민번호를 꼭 확인하세요", 2, "오류", True, False, True)
                Return -1
            ElseIf 받는자사업자번호.Trim.Length = 0 Then
                util.SIGN("공급자 사업자번호를 꼭 입력하세요", 2, "오류", True, False, True)
                Return -1
            ElseIf 받는자이메일.Trim.Length = 0 Then
                util.SIGN("공급자 전자우편주소를 꼭 입력하세요", 2, "오류", True, False, True)
                Return -1
            End If
        End If

        ' When the issuer and counterpart numbers match, the user is asked to confirm. No cancels
        ' with -1; Yes lets the save continue.
        If temp1 = 받는자번호 Then
            If MsgBox("작성자번호를 공급받는자번호로 입력하였습니다.", MsgBoxStyle.YesNo, temp1) = MsgBoxResult.No Then Return -1
        End If

        Dim txw As Integer
        ' The tax-class checks run only when config.xTaxWay is 1 or more; otherwise the values go
        ' through unchecked.
        If config.xTaxWay >= 1 Then
            ' The class comes from cell (10,25): util.drLEFT takes length 1, then util.drVAL
            ' converts it. If the cell yields 3, only the 2/3/4 branch runs.
            txw = CInt(util.drVAL(util.drLEFT(FpS매출.Cells(10, 25).Text, 1), True))
            If txw = 0 Then
                If d공급가합계 < 0 Or d세액합계 < 0 Then
                    MsgBox("과세구분이 '0'일 경우 세액은 음수가 될수 없습니다!!!", MsgBoxStyle.Critical, "오류") : Return -1
                End If
            ElseIf txw = 2 Or txw = 3 Or txw = 4 Then
                ' For class 3 or 4, a positive d공급가합계 or d세액합계 stops the save. For class 2 that test
                ' is skipped, but the business number in cell (11,4) must still be at least 10
                ' characters.
                If txw <> 2 And (d공급가합계 > 0 Or d세액합계 > 0) Then
                    MsgBox("과세구분이 2,3,4번일 경우 세액에 양수가 입력되어야 한다.", MsgBoxStyle.Critical, FpS매출.Cells(10, 25).Text) : Return -1
                ElseIf FpS매출.Cells(11, 4).Text.Length < 10 Then
                    MsgBox("과세구분 2,3,4번일 경우 사업자번호를 정확하게 입력해야 합니다!!!", MsgBoxStyle.Critical, FpS매출.Cells(11, 4).Text) : Return -1
                End If
            End If
        End If

        ' F시트합계 runs only after every field check has passed, and before any value is read into the
        ' command.
        F시트합계(FpS매출)

        ' avjo is rebuilt from empty each save: a two-digit receipt code, then a two-digit
        ' tax-type code, then three util.DTOC date strings. For example, rd영수 with rd과세 checked
        ' starts it with "0101".
        avjo = ""

        If rd영수.Checked = True Then
            avjo = avjo & "01"
        ElseIf rd청구.Checked = True Then
            avjo = avjo & "02"
        ElseIf rd공란.Checked = True Then
            avjo = avjo & "03"
        End If

        If rd과세.Checked = True Then
            avjo = avjo & "01"
        ElseIf rd면세.Checked = True Then
            avjo = avjo & "02"
        ElseIf rd비과세.Checked = True Then
            avjo = avjo & "03"
        ElseIf rd영세.Checked = True Then
            avjo = avjo & "04"
        End If

        avjo = avjo & util.DTOC(dt작성.Value, False, 0)
        avjo = avjo & util.DTOC(dt거래검색1.Value, False, 0)
        avjo = avjo & util.DTOC(dt거래검색2.Value, False, 0)


        '01. CNN, CMD 생성
        CNN = New OleDbConnection(config.ConnStr)
        ' The connection stays open across both the save and the later @@IDENTITY read and log
        ' write. These later steps rely on running on this same connection.
        CNN.Open()
        CMD = CNN.CreateCommand
        '02. Parameter를 추가
        CMD.Parameters.Add("@INVCMD_MGTKEY", Data.OleDb.OleDbType.VarChar, 10)
        CMD.Parameters.Add("@INVCMD_TAXGBN", Data.OleDb.OleDbType.Integer)
        CMD.Parameters.Add("@INVCMD_TRADEGBN", Data.OleDb.OleDbType.Integer)
        CMD.Parameters.Add("@INVCMD_SUPPLYAMT", Data.OleDb.OleDbType.Decimal)
        CMD.Parameters.Add("@INVCMD_TAXAMT", Data.OleDb.OleDbType.Decimal)
        CMD.Parameters.Add("@INVCMD_S_CORPSERIAL", Data.OleDb.OleDbType.VarChar, 5)      '작성자 상호번호
        CMD.Parameters.Add("@INVCMD_R_CORPSERIAL", Data.OleDb.OleDbType.VarChar, 5)      '공급받는자 상호번호
        CMD.Parameters.Add("@INVCMD_REMARK", Data.OleDb.OleDbType.VarChar, 13)       '발행

        '세금계산서
        CMD.Parameters.Add("@INVCMD_ITEMNUM", Data.OleDb.OleDbType.Integer)
        CMD.Parameters.Add("@INVCMD_ITEM_01", Data.OleDb.OleDbType.VarChar, 70)
        CMD.Parameters.Add("@INVCMD_ITEMDT_01", Data.OleDb.OleDbType.VarChar, 20)
        CMD.Parameters.Add("@INVCMD_ITEMUNIT_01", Data.OleDb.OleDbType.VarChar, 40)
        CMD.Parameters.Add("@INVCMD_ITEM_02", Data.OleDb.OleDbType.VarChar, 40)
        CMD.Parameters.Add("@INVCMD_ITEM_03", Data.OleDb.OleDbType.VarChar, 150)
        CMD.Parameters.Add("@INVCMD_ITEM_04", Data.OleDb.OleDbType.VarChar, 40)
        CMD.Parameters.Add("@INVCMD_REQUEST_SPEC", Data.OleDb.OleDbType.Integer)

        CMD.Parameters.Add("@INVCMD_S_VALUE_01", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_02", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_03", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_04", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_05", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_06", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_07", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_08", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_09", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_10", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_11", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_S_VALUE_13", Data.OleDb.OleDbType.VarChar, 255)
        ' Each pass adds eight parameters for one item row, so rows 1 to 4 add 32 in all. The
        ' names come from util.PSTR(i), and the item loop below looks them up with the same call.
        For i = 1 To 4
            CMD.Parameters.Add("@INVCMD_ITEMDT_" & util.PSTR(i), Data.OleDb.OleDbType.VarChar, 10)
            CMD.Parameters.Add("@INVCMD_ITEM_" & util.PSTR(i), Data.OleDb.OleDbType.VarChar, 50)
            CMD.Parameters.Add("@INVCMD_ITEMUNIT_" & util.PSTR(i), Data.OleDb.OleDbType.VarChar, 30)
            CMD.Parameters.Add("@INVCMD_ITEMQTY_" & util.PSTR(i), Data.OleDb.OleDbType.Decimal)
            CMD.Parameters.Add("@INVCMD_ITEMUPRICE_" & util.PSTR(i), Data.OleDb.OleDbType.Decimal)
            CMD.Parameters.Add("@INVCMD_ITEMSUPPLYAMT_" & util.PSTR(i), Data.OleDb.OleDbType.Decimal)
            CMD.Parameters.Add("@INVCMD_ITEMTAXAMT_" & util.PSTR(i), Data.OleDb.OleDbType.Decimal)
            CMD.Parameters.Add("@INVCMD_ITEMREMARK_" & util.PSTR(i), Data.OleDb.OleDbType.VarChar, 50)
        Next i

        CMD.Parameters.Add("@INVCMD_TOTAMT", Data.OleDb.OleDbType.VarChar)
        CMD.Parameters.Add("@INVCMD_TOTTAXAMT", Data.OleDb.OleDbType.VarChar)
        CMD.Parameters.Add("@INVCMD_CASH1", Data.OleDb.OleDbType.VarChar)
        CMD.Parameters.Add("@INVCMD_CASH2", Data.OleDb.OleDbType.VarChar)
        CMD.Parameters.Add("@INVCMD_TERMSPEC", Data.OleDb.OleDbType.Integer)
        CMD.Parameters.Add("@INVCMD_TERM", Data.OleDb.OleDbType.VarChar, 255)
        CMD.Parameters.Add("@INVCMD_PNCODE", Data.OleDb.OleDbType.VarChar, 50)
        ' The three extra parameters exist only while is위탁 is True. The update statement appends
        ' the matching SET clauses under the same condition, through d.
        If is위탁 = True Then     ' 위탁인경우
            CMD.Parameters.Add("@INVCMD_INVAMDKEY", Data.OleDb.OleDbType.VarChar, 50).Value = ""
            CMD.Parameters.Add("@INVCMD_INVAMDDT", Data.OleDb.OleDbType.VarChar, 50).Value = util.DTOC4(dt작성.Value, False)
            CMD.Parameters.Add("@INVCMD_INVAMDSPEC", Data.OleDb.OleDbType.Integer).Value = Nothing
        End If

        ' The key written to INVCMD_MGTKEY is derived from dt작성 through util.DTOC4.
        CMD.Parameters("@INVCMD_MGTKEY").Value = util.DTOC4(dt작성.Value, False)
        CMD.Parameters("@INVCMD_TAXGBN").Value = i거래처코드
        CMD.Parameters("@INVCMD_TRADEGBN").Value = WORK

        CMD.Parameters("@INVCMD_SUPPLYAMT").Value = d공급가합계        '세금계산서 금액
        CMD.Parameters("@INVCMD_TAXAMT").Value = d세액합계        '세금계산서 세액
        CMD.Parameters("@INVCMD_S_CORPSERIAL").Value = FpS매출.Cells(0, 26).Text
        CMD.Parameters("@INVCMD_R_CORPSERIAL").Value = FpS매출.Cells(0, 29).Text

        CMD.Parameters("@INVCMD_REMARK").Value = FpS매출.Cells(1, 26).Text

        Dim ktytu As String = FpS매출.Cells(17, 29).Text
        ' The request code comes from the text in cell (17,29), not from the rd영수/rd청구/rd공란
        ' buttons. Any text other than 영수 or 청구, including an empty cell, maps to 2.
        If ktytu = "영수" Then
            CMD.Parameters("@INVCMD_REQUEST_SPEC").Value = 0
        ElseIf ktytu = "청구" Then
            CMD.Parameters("@INVCMD_REQUEST_SPEC").Value = 1
        Else '//공란
            CMD.Parameters("@INVCMD_REQUEST_SPEC").Value = 2
        End If

        CMD.Parameters("@INVCMD_ITEMNUM").Value = FpS매출.Cells(3, 20).Text                  '물품건수
        CMD.Parameters("@INVCMD_ITEM_01").Value = 받는자번호                  '공급받는자 주민번호
        CMD.Parameters("@INVCMD_ITEMDT_01").Value = FpS매출.Cells(5, 20).Text                  '담당자명
        CMD.Parameters("@INVCMD_ITEMUNIT_01").Value = FpS매출.Cells(5, 27).Text                  '전화
        CMD.Parameters("@INVCMD_ITEM_02").Value = FpS매출.Cells(4, 20).Text                  '주   소
        CMD.Parameters("@INVCMD_ITEM_03").Value = FpS매출.Cells(3, 27).Text                  '이메일

        ' The codes follow the same order as in avjo: 과세 1, 면세 2, 영세 4. Anything else, which
        ' includes rd비과세, becomes 3.
        If rd과세.Checked = True Then
            CMD.Parameters("@INVCMD_ITEM_04").Value = 1
        ElseIf rd면세.Checked = True Then
            CMD.Parameters("@INVCMD_ITEM_04").Value = 2
        ElseIf rd영세.Checked = True Then
            CMD.Parameters("@INVCMD_ITEM_04").Value = 4
        Else
            CMD.Parameters("@INVCMD_ITEM_04").Value = 3
        End If

        CMD.Parameters("@INVCMD_REMARK").Value = FpS매출.Cells(11, 4).Text
        ' S_VALUE_13 holds util.drLEFT of cell (10,25) with length 1, the same input the tax-class
        ' check read.
        CMD.Parameters("@INVCMD_S_VALUE_13").Value = util.drLEFT(FpS매출.Cells(10, 25).Text, 1)
        ' Both branches fill the same ten S_VALUE parameters from the same cells. The two date
        ' cells, (7,4) and (7,20), go through util.STRT with "-".
        If WORK = 1 Then
            CMD.Parameters("@INVCMD_S_VALUE_01").Value = FpS매출.Cells(2, 11).Text     '공급자 업체명
            CMD.Parameters("@INVCMD_S_VALUE_07").Value = FpS매출.Cells(6, 4).Text     '양도방법
            CMD.Parameters("@INVCMD_S_VALUE_08").Value = FpS매출.Cells(6, 11).Text     '양도방법(과세구분명)
            CMD.Parameters("@INVCMD_S_VALUE_09").Value = util.STRT(FpS매출.Cells(7, 4).Text, "-", "")     '양도일자
            CMD.Parameters("@INVCMD_S_VALUE_10").Value = FpS매출.Cells(8, 4).Text     '배정번호
            CMD.Parameters("@INVCMD_S_VALUE_02").Value = FpS매출.Cells(2, 27).Text   '대표자명
            CMD.Parameters("@INVCMD_S_VALUE_03").Value = FpS매출.Cells(6, 20).Text     '양수방법
            CMD.Parameters("@INVCMD_S_VALUE_04").Value = FpS매출.Cells(6, 27).Text     '양수방법(과세구분명)
            CMD.Parameters("@INVCMD_S_VALUE_05").Value = util.STRT(FpS매출.Cells(7, 20).Text, "-", "")  '양수일자
            CMD.Parameters("@INVCMD_S_VALUE_06").Value = FpS매출.Cells(8, 20).Text     '배정번호
        Else
            CMD.Parameters("@INVCMD_S_VALUE_02").Value = FpS매출.Cells(2, 27).Text   '대표자명
            CMD.Parameters("@INVCMD_S_VALUE_03").Value = FpS매출.Cells(6, 20).Text     '양수방법
            CMD.Parameters("@INVCMD_S_VALUE_04").Value = FpS매출.Cells(6, 27).Text     '양수방법(과세구분명)
            CMD.Parameters("@INVCMD_S_VALUE_05").Value = util.STRT(FpS매출.Cells(7, 20).Text, "-", "")  '양수일자
            CMD.Parameters("@INVCMD_S_VALUE_06").Value = FpS매출.Cells(8, 20).Text     '배정번호
            CMD.Parameters("@INVCMD_S_VALUE_01").Value = FpS매출.Cells(2, 11).Text     '공급자 업체명
            CMD.Parameters("@INVCMD_S_VALUE_07").Value = FpS매출.Cells(6, 4).Text     '양도방법
            CMD.Parameters("@INVCMD_S_VALUE_08").Value = FpS매출.Cells(6, 11).Text     '양도방법(과세구분명)
            CMD.Parameters("@INVCMD_S_VALUE_09").Value = util.STRT(FpS매출.Cells(7, 4).Text, "-", "")     '양도일자
            CMD.Parameters("@INVCMD_S_VALUE_10").Value = FpS매출.Cells(8, 4).Text     '배정번호
        End If

        ' Item rows sit at sheet rows 13 to 16; i = 1 reads row 13. Quantity, price, amount and
        ' tax come from the columns held in i수량열 to i세액열.
        For i = 1 To 4
            temp2 = FpS매출.Cells(13 + i - 1, 0).Text & FpS매출.Cells(13 + i - 1, 1).Text   '품목 담당자
            d수량 = util.drVAL(FpS매출.Cells(13 + i - 1, i수량열).Text(), True) '품목 수량
            d단가 = util.drVAL(FpS매출.Cells(13 + i - 1, i단가열).Text(), True) '품목 단가
            avhw = util.drVAL(FpS매출.Cells(13 + i - 1, i공급가열).Text(), True) '품목 금액
            d세액 = util.drVAL(FpS매출.Cells(13 + i - 1, i세액열).Text(), True) '품목 세액
            ' A row counts as filled when columns 0 and 1 hold text or any of the four amounts is
            ' nonzero. Only a filled row, with date printing left on, gets its date from F날짜변환.
            ' Every other row stores an empty date.
            If (temp2.Trim <> "" Or d수량 <> 0 Or d단가 <> 0 Or avhw <> 0 Or d세액 <> 0) And ck작성일자인쇄생략.Checked = False Then
                temp = F날짜변환(i)
                ' F날짜변환 returns a string array; 품목입력 in element 1 aborts the whole save, and the
                ' connection is closed first.
                If temp(1) = "품목입력" Then
                    CNN.Close() : Return -1
                Else
                    CMD.Parameters("@INVCMD_ITEMDT_" & util.PSTR(i)).Value = temp(0)                '물품월일
                End If
            Else
                CMD.Parameters("@INVCMD_ITEMDT_" & util.PSTR(i)).Value = ""                  '물품월일
            End If
            temp1 = FpS매출.Cells(13 + i - 1, 2).Text                                   '물품 규격/품명
            CMD.Parameters("@INVCMD_ITEM_" & util.PSTR(i)).Value = temp1
            CMD.Parameters("@INVCMD_ITEMUNIT_" & util.PSTR(i)).Value = FpS매출.Cells(13 + i - 1, 8).Text                 '물품 정보/동, 차종
            CMD.Parameters("@INVCMD_ITEMQTY_" & util.PSTR(i)).Value = d수량                                           '물품 수량
            CMD.Parameters("@INVCMD_ITEMUPRICE_" & util.PSTR(i)).Value = d단가                                        '물품 단가
            CMD.Parameters("@INVCMD_ITEMSUPPLYAMT_" & util.PSTR(i)).Value = avhw                                     '물품 금액
            CMD.Parameters("@INVCMD_ITEMTAXAMT_" & util.PSTR(i)).Value = d세액                                        '물품 세액
            CMD.Parameters("@INVCMD_ITEMREMARK_" & util.PSTR(i)).Value = FpS매출.Cells(13 + i - 1, 30).Text             '적요/담당번호

            ' A row with a blank name and no amounts passes. A blank name with a nonzero amount or
            ' tax stops the save, even though earlier rows were already loaded into the command.
            If temp1.Trim.Length = 0 Then
                If avhw <> 0 Or d세액 <> 0 Then
                    MsgBox("품목에 금액이 입력되어있으나 품목명이 공란입니다. 확인후 다시 작업하세요!!!", MsgBoxStyle.Critical, "작업중단")
                    CNN.Close()
                    Return -1
                End If
            End If
        Next i

        ' The four totals come from row 18, columns 5, 10, 15 and 20. Each is converted with
        ' util.drVAL and stored in a VarChar parameter.
        CMD.Parameters("@INVCMD_TOTAMT").Value = util.drVAL(FpS매출.Cells(18, 5).Text, True)  '합계
        CMD.Parameters("@INVCMD_TOTTAXAMT").Value = util.drVAL(FpS매출.Cells(18, 10).Text, True) '합계(세액)
        CMD.Parameters("@INVCMD_CASH1").Value = util.drVAL(FpS매출.Cells(18, 15).Text, True)    '입금액
        CMD.Parameters("@INVCMD_CASH2").Value = util.drVAL(FpS매출.Cells(18, 20).Text, True)    '입금액
        ' The flag matches the row test above: 2 when date printing is skipped, so the item dates
        ' stay empty; 1 otherwise.
        If ck작성일자인쇄생략.Checked = True Then
            CMD.Parameters("@INVCMD_TERMSPEC").Value = 2     '작성일 인쇄하지 않기
        Else
            CMD.Parameters("@INVCMD_TERMSPEC").Value = 1
        End If

        CMD.Parameters("@INVCMD_PNCODE").Value = util.STRT(FpS매출.Cells(2, 4).Text, "-", "")          '주민번호
        If is위탁 = True Then CMD.Parameters("@INVCMD_INVAMDKEY").Value = tb당초승인번호.Text.Trim

        ' avis "5" or "6" inserts a new INVCMD row. Any other value updates the record whose key
        ' sits in the grid's active row.
        If avis = "5" Or avis = "6" Then
            ' The insert names no columns, so its markers map positionally onto the parameters in
            ' the order they were added.
            CMD.CommandText = "INSERT INTO INVCMD VALUES(" & util.REPL("?", 66) & ")"
        Else
            ' The key is read from the row captured at the start, in the column that f.pos
            ' returns. It is then concatenated into the SQL text as a number.
            jjk = fpS.Cells(ar현재행, f.pos("대금전송번호", True, True)).Value
            ' The copy statement runs through ExecuteScalar. A non-empty result stops the update
            ' and puts the screen back on the first tab, the same way a finished save does.
            CMD.CommandText = "INSERT INTO INVCMD1 SELECT * FROM INVCMD WHERE INVCMD_MGTKEY=" & jjk
            Dim mgtkey As String = util.NullToStr(CMD.ExecuteScalar)
            If mgtkey <> "" Then
                CNN.Close()
                MsgBox("해당 대금청구서는 이미 입력이 되어있으므로 진행이 불가능합니다!!!", MsgBoxStyle.Critical, "작업중단!!!")
                TabControl1.SelectedIndex = 0
                TabPage1.Enabled = True
                F입력설정(True)
                TabPage2.Enabled = False
                Return -1
            End If

            Dim d As String = ""
            ' These clauses are added only when is위탁 is True, matching the three parameters
            ' created under the same condition.
            If is위탁 = True Then
                d = ",INVCMD_INVAMDKEY=@INVCMD_INVAMDKEY,INVCMD_INVAMDDT=@INVCMD_INVAMDDT,INVCMD_INVAMDSPEC=@INVCMD_INVAMDSPEC"
            End If
            CMD.CommandText = "UPDATE INVCMD SET INVCMD_MGTKEY=@INVCMD_MGTKEY,INVCMD_TAXGBN=@INVCMD_TAXGBN," & _
                                "INVCMD_TRADEGBN=@INVCMD_TRADEGBN,INVCMD_SUPPLYAMT=@INVCMD_SUPPLYAMT,INVCMD_TAXAMT=@INVCMD_TAXAMT," & _
                                "INVCMD_S_CORPSERIAL=@INVCMD_S_CORPSERIAL,INVCMD_R_CORPSERIAL=@INVCMD_R_CORPSERIAL," & _
                                "INVCMD_REMARK=@INVCMD_REMARK,INVCMD_REQUEST_SPEC=@INVCMD_REQUEST_SPEC," & _
                                "INVCMD_ITEMNUM=@INVCMD_ITEMNUM,INVCMD_ITEM_01=@INVCMD_ITEM_01,INVCMD_ITEMDT_01=@INVCMD_ITEMDT_01," & _
                                "INVCMD_ITEMUNIT_01=@INVCMD_ITEMUNIT_01,INVCMD_ITEM_02=@INVCMD_ITEM_02,INVCMD_ITEM_03=@INVCMD_ITEM_03," & _
                                "INVCMD_ITEM_04=@INVCMD_ITEM_04," & _
                                "INVCMD_S_VALUE_01=@INVCMD_S_VALUE_01,INVCMD_S_VALUE_02=@INVCMD_S_VALUE_02," & _
                                "INVCMD_S_VALUE_03=@INVCMD_S_VALUE_03,INVCMD_S_VALUE_04=@INVCMD_S_VALUE_04," & _
                                "INVCMD_S_VALUE_05=@INVCMD_S_VALUE_05,INVCMD_S_VALUE_06=@INVCMD_S_VALUE_06," & _
                                "INVCMD_S_VALUE_07=@INVCMD_S_VALUE_07,INVCMD_S_VALUE_08=@INVCMD_S_VALUE_08," & _
                                "INVCMD_S_VALUE_09=@INVCMD_S_VALUE_09,INVCMD_S_VALUE_10=@INVCMD_S_VALUE_10," & _
                                "INVCMD_S_VALUE_11=@INVCMD_S_VALUE_11,INVCMD_S_VALUE_12=@INVCMD_S_VALUE_12," & _
                                "INVCMD_S_VALUE_13=@INVCMD_S_VALUE_13,"

            CMD.CommandText = CMD.CommandText & _
                                 "INVCMD_ITEMDT_01=@INVCMD_ITEMDT_01,INVCMD_ITEM_01=@INVCMD_ITEM_01," & _
                                 "INVCMD_ITEMUNIT_01=@INVCMD_ITEMUNIT_01,INVCMD_ITEMQTY_01=@INVCMD_ITEMQTY_01," & _
                                 "INVCMD_ITEMUPRICE_01=@INVCMD_ITEMUPRICE_01,INVCMD_ITEMSUPPLYAMT_01=@INVCMD_ITEMSUPPLYAMT_01," & _
                                 "INVCMD_ITEMTAXAMT_01=@INVCMD_ITEMTAXAMT_01,INVCMD_ITEMREMARK_01=@INVCMD_ITEMREMARK_01 ," & _
                                 "INVCMD_ITEMDT_02=@INVCMD_ITEMDT_02,INVCMD_ITEM_02=@INVCMD_ITEM_02," & _
                                 "INVCMD_ITEMUNIT_02=@INVCMD_ITEMUNIT_02,INVCMD_ITEMQTY_02=@INVCMD_ITEMQTY_02," & _
                                 "INVCMD_ITEMUPRICE_02=@INVCMD_ITEMUPRICE_02,INVCMD_ITEMSUPPLYAMT_02=@INVCMD_ITEMSUPPLYAMT_02," & _
                                 "INVCMD_ITEMTAXAMT_02=@INVCMD_ITEMTAXAMT_02,INVCMD_ITEMREMARK_02=@INVCMD_ITEMREMARK_02 ," & _
                                 "INVCMD_ITEMDT_03=@INVCMD_ITEMDT_03,INVCMD_ITEM_03=@INVCMD_ITEM_03," & _
                                 "INVCMD_ITEMUNIT_03=@INVCMD_ITEMUNIT_03,INVCMD_ITEMQTY_03=@INVCMD_ITEMQTY_03," & _
                                 "INVCMD_ITEMUPRICE_03=@INVCMD_ITEMUPRICE_03,INVCMD_ITEMSUPPLYAMT_03=@INVCMD_ITEMSUPPLYAMT_03," & _
                                 "INVCMD_ITEMTAXAMT_03=@INVCMD_ITEMTAXAMT_03,INVCMD_ITEMREMARK_03=@INVCMD_ITEMREMARK_03 ," & _
                                 "INVCMD_ITEMDT_04=@INVCMD_ITEMDT_04,INVCMD_ITEM_04=@INVCMD_ITEM_04," & _
                                 "INVCMD_ITEMUNIT_04=@INVCMD_ITEMUNIT_04,INVCMD_ITEMQTY_04=@INVCMD_ITEMQTY_04," & _
                                 "INVCMD_ITEMUPRICE_04=@INVCMD_ITEMUPRICE_04,INVCMD_ITEMSUPPLYAMT_04=@INVCMD_ITEMSUPPLYAMT_04," & _
                                 "INVCMD_ITEMTAXAMT_04=@INVCMD_ITEMTAXAMT_04,INVCMD_ITEMREMARK_04=@INVCMD_ITEMREMARK_04," & _
                                 "INVCMD_TOTAMT=@INVCMD_TOTAMT,INVCMD_TOTTAXAMT=@INVCMD_TOTTAXAMT," & _
                                 "INVCMD_CASH1=@INVCMD_CASH1,INVCMD_CASH2=@INVCMD_CASH2," & _
                                 "INVCMD_TERMSPEC=@INVCMD_TERMSPEC,INVCMD_TERM=@INVCMD_TERM,INVCMD_PNCODE=@INVCMD_PNCODE,INVCMD_BUYSELLCAPTION=@INVCMD_BUYSELLCAPTION" &
                                 d & " WHERE INVCMD_MGTKEY=" & jjk
        End If

        ' A failed execute shows the exception text and the method carries on to the steps below.
        Try
            i저장건수 = CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' SELECT @@IDENTITY is read on the same open connection right after the insert, so it
        ' returns the identity that insert produced. i재선택행 becomes -1, and the new value goes to
        ' both i재선택계산서키 and the return value.
        If avis = "5" Or avis = "6" Then
            CMD.CommandText = "SELECT @@IDENTITY"
            i재선택행 = -1   ' 새로운 대금전송번호 발생
            i재선택계산서키 = CInt(CMD.ExecuteScalar)
            jjk = i재선택계산서키
        End If

        ' The log write takes the open CNN, so it has to stay ahead of the Close below. It runs
        ' only for avis "6".
        If avis = "6" Then
            MainUt.F작업로그기록(CNN, avit, "", False, "", 0, "대금전송번호 순번(INVHOMETAX의 대금전송번호) 입니다.")
        End If

        CNN.Close()
        ' is위탁 is cleared, so the next save builds neither the three extra parameters nor their
        ' SET clauses unless it is set again.
        is위탁 = False
        ' F읽기 runs before the tabs switch back.
        F읽기("")

        ' The list tab is reselected and enabled and the entry tab disabled. This matches the
        ' reset done when the duplicate check stops the update.
        TabControl1.SelectedIndex = 0
        TabPage1.Enabled = True
        F입력설정(True)
        TabPage2.Enabled = False

        ' On update this is the key read from the grid. On insert it is the new identity value.
        Return jjk
    End Function

End Class
