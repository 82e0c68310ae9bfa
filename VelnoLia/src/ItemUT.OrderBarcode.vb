Partial Module ItemUT
    Public Function F주문바코드(ByVal c주문바코드 As String, ByVal c패턴 As String) As Object()
        Dim n시작, n끝 As Integer
        Dim c상품코드, c상품금액, c배달날짜, c상당금액 As String
        Dim c회원ID, c회원전화번호 As String
        Dim n전화값 As Decimal
        Dim 매수, n수량 As Decimal
        '원천데이타
        c회원ID = "" : c회원전화번호 = "" : n전화값 = 0 : c배달날짜 = "" : c상품코드 = ""
        매수 = 0 : c상당금액 = "" : n수량 = 0 : c상품금액 = ""

        '=============================================================
        n시작 = drAT("ID:", c패턴, False)
        n끝 = drAT(";", c패턴, True)
        If n시작 > 0 Then
            ' The barcode is cut at the same start and end positions found in the pattern, with an
            ' inclusive length of n끝 - n시작 + 1 (start 5, end 12 gives 8 characters), so the
            ' barcode must follow the pattern's layout.
            c회원ID = SUBS(c주문바코드, n시작, n끝 - n시작 + 1)
        Else
            ' When the pattern has no ID marker, the literal "ID:" is returned rather than an
            ' empty value.
            c회원ID = "ID:" '없음.
        End If

        '구.주문대기서 <ID:><,><;>
        n시작 = drAT("전화: ,", c패턴, False)
        n끝 = drAT(";", c패턴, True)
        If n시작 > 0 Then
            Dim c구전화1번호 As String
            Dim c구전화2번호 As String
            Dim n쓰1, n쓰2 As Integer '쓰레기 번호
            n쓰1 = drAT("박스/소스/비닐 ", c패턴, False)
            n쓰2 = drAT("박스/소스/비닐:", c패턴, True)
            c구전화1번호 = SUBS(c주문바코드, n시작, n끝 - n시작 + 1)

            c구전화2번호 = ""
            If n쓰1 > 0 Then
                c구전화2번호 = SUBS(c주문바코드, n쓰1, n쓰2 - n쓰1 + 1)
            End If

            ' Both phone spans are joined with " ," and read as one number; the result stays 0
            ' when the pattern has no phone marker.
            n전화값 = CDec(drVAL(c구전화1번호 & " ," & c구전화2번호, True))
        End If
        '=============================================================

        n시작 = drAT(";", c패턴.ToUpper(), False) : n끝 = drAT(";", c패턴, True)
        If n시작 > 0 Then
            c배달날짜 = SUBS(c주문바코드, n시작, n끝 - n시작 + 1)
            If drAT("D:", c패턴, False) > 0 Then
                ' The large length takes the rest of the trimmed date from position 2 onward,
                ' placed after a "D:" prefix.
                c배달날짜 = "D:" & SUBS(c배달날짜.Trim(), 2, 10000000)
            End If
        End If

        '상품코드부분
        n시작 = drAT("P:", c패턴, False) : n끝 = drAT("P:", c패턴, True)
        If n시작 > 0 Then
            c상품코드 = SUBS(c주문바코드, n시작, n끝 - n시작 + 1)
            ' When config.xxPICPR contains ".", the length of the text that config.xxPICPR holds
            ' after that position sets the decimal places: with 3 characters, 1250 becomes 1.25.
            Dim n위치 As Integer : n위치 = drAT(".", config.xxPICPR, True)
            매수 = CDec(drVAL(c상품코드, True)) : If n위치 > 0 Then c상품코드 = SUBS(config.xxPICPR, n위치 + 1, 10000000) : 매수 = 매수 / (10 ^ c상품코드.Length)
        End If

        n시작 = drAT("C:", c패턴, False) : n끝 = drAT("C:", c패턴, True)
        If n시작 > 0 Then
            c상당금액 = SUBS(c주문바코드, n시작, n끝 - n시작 + 1)
            ' The quantity is scaled likewise, with the position and the decimal places taken from config.xxPICGUM.
            Dim n위치 As Integer : n위치 = drAT(".", config.xxPICGUM, True)
            n수량 = CDec(drVAL(c상당금액, True)) : If (n위치 > 0) Then c상당금액 = SUBS(config.xxPICGUM, n위치 + 1, 10000000) : n수량 = n수량 / (10 ^ c상당금액.Length)
        End If

        n시작 = drAT("T:", c패턴.ToUpper(), False) : n끝 = drAT("T:", c패턴, True)
        If n시작 > 0 Then
            c상품금액 = SUBS(c주문바코드, n시작, n끝 - n시작 + 1)
        End If

        ' Callers read the results by index: ID, phone value, date, 매수, 수량 and the amount text.
        Return New Object() {c회원ID.Trim(), n전화값, c배달날짜.Trim(), 매수, n수량, c상품금액}
    End Function

    ''' <summary>
    ''' The lookup text is the item code, then " 지점번호:", then the branch code.
    ''' </summary>
    Public Function F지점이월재고검색문자열(ByVal p품목코드 As Integer, ByVal p지점코드 As Integer) As String
        Return PSTR(p품목코드) & " 지점번호:" & PSTR(p지점코드)
    End Function
End Module
