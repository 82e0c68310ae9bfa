Imports dznet, System.Data.SqlClient
Imports System.Data.OleDb

Partial Module util

    '글자수만큼 잘라냄
    Public Function prtSUBS(ByVal pTEM As String, ByVal pSTART As Integer, Optional ByVal pEA As Integer = 1000) As String
        ' Walks the text measuring printed width. A character in the Unicode OtherLetter category,
        ' such as a Hangul syllable, counts as two columns, and anything else counts as one. nST
        ' holds the width skipped so far, and pSTART is a column position, not a character index.
        Dim nST, CNT, TMP As Integer

        nST = 0 : CNT = 0 : TMP = 0 : prtSUBS = ""

        For i As Integer = 0 To LEN(pTEM) - 1
            If Char.GetUnicodeCategory(CChar(pTEM.Substring(i, 1))) = Globalization.UnicodeCategory.OtherLetter Then
                CNT = 2
            Else
                CNT = 1
            End If

            ' Once a character reaches pSTART, nST stops growing, so every later character also
            ' passes this test and is collected. Example: "가나abc" with pSTART 3 and pEA 3 skips
            ' "가" (nST 2), then "나" brings TMP to 2, then "a" brings it to 3, and "나a" is
            ' returned.
            If nST + CNT >= pSTART Then
                TMP += CNT

                ' When the width passes pEA, the crossing character is left out and the text
                ' collected before it is returned. If the text ends first, whatever has been
                ' collected is returned, possibly "".
                If TMP > pEA Then
                    Return prtSUBS
                ElseIf TMP = pEA Then
                    prtSUBS &= pTEM.Substring(i, 1)
                    Return prtSUBS
                Else
                    prtSUBS &= pTEM.Substring(i, 1)
                End If
            Else
                nST += CNT
            End If
        Next
    End Function

    '1. 전체 크기가 지정된 크기보다 작을 경우 앞과 뒤에 "공백(SPACE)"을 삽입
    '2. pWork값이 "A"이면, 뒤에 공백 pWork값이 "B"이면, 앞,뒤에 공백
    <System.Runtime.CompilerServices.Extension()> Public Function prtASPACE(ByVal pTEM As String, ByVal pNUM As Integer, Optional ByVal pWork As String = "A") As String
        ' Width here comes from Asc: a character whose Asc code is negative counts as two columns,
        ' and any other counts as one.
        Dim CNT, TMP, REC As Integer

        CNT = 0 : TMP = 0 : prtASPACE = ""

        For i As Integer = 0 To LEN(pTEM) - 1

            If Asc(pTEM.Substring(i, 1)) >= 0 Then
                CNT = 1
            Else
                CNT = 2
            End If

            ' A character that would overflow pNUM is skipped but the loop goes on, so a later
            ' narrower character can still fill the space: "ab가c" with pNUM 3 gives "abc".
            If TMP + CNT <= pNUM Then
                TMP += CNT
            Else
                Continue For
            End If

            prtASPACE &= pTEM.Substring(i, 1)
        Next

        ' Mode A pads the right with the leftover columns. Mode B centres the text and puts the
        ' odd extra space on the left, so 3 spare columns become 2 before and 1 after. Any other
        ' mode returns a fixed marker text instead of the data.
        If pWork = "A" Then
            Return prtASPACE & SPACE(pNUM - TMP)
        ElseIf pWork = "B" Then
            REC = (pNUM - TMP)

            If drMOD(REC, 2) = 0 Then
                Return SPACE(INT(REC / 2)) & prtASPACE & SPACE(INT(REC / 2))
            Else
                Return SPACE(INT(REC / 2) + 1) & prtASPACE & SPACE(INT(REC / 2))
            End If
        Else
            Return "[변환할 수 없음]"
        End If
    End Function

    '1. 문자와 숫자가 혼용된 자료에 최 우측에 숫자위치 결정(문자로 표현)
    <System.Runtime.CompilerServices.Extension()> Public Function prtRSPACE(ByVal pTEM As String, ByVal pNUM As Integer) As String
        Dim CNT, TMP As Integer, REC As String = ""

        CNT = 0 : TMP = 0 : prtRSPACE = ""

        ' Scans from the last character backwards, prepending each one while the accumulated
        ' Asc-based width stays within pNUM.
        For i As Integer = LEN(pTEM) - 1 To 0 Step -1
            If Asc(pTEM.Substring(i, 1)) >= 0 Then
                CNT = 1
            Else
                CNT = 2
            End If

            If TMP + CNT <= pNUM Then
                TMP += CNT
                prtRSPACE = pTEM.Substring(i, 1) & prtRSPACE
            Else
                ' When a character no longer fits, the collected tail is returned without padding,
                ' so it can be narrower than pNUM: "가나" with pNUM 3 keeps only "나" (2 columns).
                If CNT = 2 And TMP + CNT = pNUM + 1 Then
                    Return LTRIM(REC) & prtRSPACE
                Else
                    Return prtRSPACE
                End If
            End If
        Next

        ' Reached only when the whole text fits; left spaces right-align it, so "abc" in 5 columns
        ' becomes "  abc".
        Return SPACE(pNUM - TMP) & prtRSPACE
    End Function

    '-------------------------------------------------------------------
    ' 입력한 자릿수만큼 글자를 추출(앞, 뒤에 공간을 줌)
    '-------------------------------------------------------------------
    Public Function prtMSPACE(ByVal pTEM As String, ByVal pNUM As Integer) As String
        Return prtASPACE(pTEM, pNUM, "B")
    End Function

    Public Function sosuEA(ByVal cPIC As String) As Integer
        ' Counts the characters after the first dot of a picture mask: "#,##0.00" has its dot at
        ' position 6 of 8, giving 2. A mask with no dot gives 0.
        Dim nAT As Integer = drAT(".", cPIC)
        Return If(nAT > 0, LEN(cPIC) - nAT, 0)
    End Function

    '------------------------------------------------------------------
    ' DB에서 읽어온 Data를 Null 일경우 값을 변환 처리 함.
    '------------------------------------------------------------------
    Public Function chkNull(ByVal oData As Object, Optional ByVal mType As String = "C") As Object
        Dim TmpData As Object

        ' Only DBNull is replaced, while Nothing and every other value pass through unchanged.
        ' Type "N" yields the Integer 0, and any other type yields an empty string.
        If IsDBNull(oData) Then
            Select Case mType
                Case "N"
                    TmpData = 0
                Case Else
                    TmpData = ""
            End Select
        Else
            TmpData = oData
        End If

        Return TmpData
    End Function

    '------------------------------------------------------------------
    ' DB에서 읽어온 Data를 Null 일경우 숫자로 변환
    '------------------------------------------------------------------
    Public Function NullToNum(ByVal oData As Object) As Decimal
        If IsDBNull(oData) OrElse oData Is Nothing Then
            Return 0
        Else
            ' String values are handed to drVAL. Any other non-null value goes through CType,
            ' which throws if it cannot become a Decimal.
            If drAT("System.String", oData.GetType().ToString) Then
                Return drVAL(oData, True)
            Else
                Return CType(oData, Decimal)
            End If
        End If
    End Function

    '------------------------------------------------------------------
    ' DB에서 읽어온 Data를 Null 일경우 문자열로 변환
    '------------------------------------------------------------------
    Public Function NullToStr(ByVal oData As Object) As String
        If IsDBNull(oData) Then
            Return ""
        Else
            ' A non-string value is converted to String on return, because Object data leaves
            ' through a String result.
            Return oData
        End If
    End Function

    Public Function LEN(ByVal cText As String) As Integer
        ' Nothing counts as empty, so callers get 0 instead of an exception. The count is of
        ' characters, not printed width.
        If cText Is Nothing Then cText = ""
        Return cText.Length
    End Function

    Public Function drLEN(ByVal cText As String) As Integer
        If cText Is Nothing Then cText = ""
        Return cText.Length
    End Function

    '----------------------------------------------------
    ' Parameter의 값의 type을 알려준다.
    '----------------------------------------------------
    Public Function drTYPE(ByVal ALLTYPE) As String
        Dim [cTYPE] As String

        ' Matching is by substring of the full type name, so "System.Int" covers Int16, Int32 and
        ' Int64. Double, Single, Byte and other types fall through to "". ALLTYPE must not be
        ' Nothing, or GetType throws.
        [cTYPE] = ALLTYPE.GetType().ToString

        If drAT("System.Int", [cTYPE]) Then Return "N"
        If drAT("System.Dec", [cTYPE]) Then Return "N"
        If drAT("System.Char", [cTYPE]) Then Return "C"
        If drAT("System.String", [cTYPE]) Then Return "C"
        If drAT("System.DateTime", [cTYPE]) Then Return "D"
        If drAT("System.Boolean", [cTYPE]) Then Return "L"

        Return ""
    End Function

    '------------------------------------------------------------
    '문자열이 널이거나 길이가 0인 문자열인지 검사합니다.
    '------------------------------------------------------------
    Public Function EMPTY(ByVal cTEXT As String) As Boolean
        ' Text made only of whitespace also counts as empty.
        If cTEXT Is Nothing OrElse cTEXT.Trim().Length = 0 Then Return True

        Return False
    End Function

    '-------------------------------------------------------------------
    '문자열에 찾을찾을 문자열이 있는지 검사합니다.
    '입력 : cSEAR : 찾을 문자열
    '       cTEXT : 원래문자열 
    '출력 : Integer : 찾을문자열이 존재하지않으면 0 존재하면 문자열이 존재하는 위치
    '                 우측부터 검사일경우 좌측에서의 문자열위치.
    '-------------------------------------------------------------------
    Public Function drAT(ByVal cSEAR As String, ByVal cTEXT As String, Optional ByVal is우측부터검사 As Boolean = False) As Integer
        If cTEXT Is Nothing Then cTEXT = ""

        ' The result is 1-based: IndexOf's -1 for "not found" becomes 0, so callers test for > 0.
        ' With the right-to-left option, the last occurrence is still counted from the left.
        If is우측부터검사 Then Return cTEXT.LastIndexOf(cSEAR) + 1
        Return cTEXT.IndexOf(cSEAR) + 1
    End Function

    ''' <summary>
    ''' Returns True as soon as any one of the search strings occurs in the text; an empty list
    ''' gives False.
    ''' </summary>
    Public Function drAT존재(ByVal cTEXT As String, ByVal ParamArray cSEAR As String()) As Boolean
        If cTEXT Is Nothing Then cTEXT = ""
        For i As Integer = 0 To cSEAR.Length - 1
            If cTEXT.IndexOf(cSEAR(i)) > -1 Then Return True
        Next
        Return False
    End Function

    Public Function drAT입금(ByVal 입금자 As String, ByVal 예금주 As String) As Boolean
        Dim 입금자SPLIT() As String, 예금주SPLIT() As String
        Dim i, j As Integer, cTEMP As String
        입금자 = F순상호(입금자) : 예금주 = F순상호(예금주)
        cTEMP = STRT(입금자, "(", "") : 입금자SPLIT = drSPLIT(cTEMP, ")", 0, 1000)
        cTEMP = STRT(예금주, "(", "") : 예금주SPLIT = drSPLIT(cTEMP, ")", 0, 1000)

        For i = 0 To 예금주SPLIT.Length - 1
            For j = 0 To 입금자SPLIT.Length - 1
                ' Matches when the first three characters of any non-empty account-holder piece
                ' occur inside any non-empty depositor piece. For example, holder "ABCD" and
                ' depositor "XABC" match on "ABC". Holder pieces shorter than three characters are
                ' searched whole.
                If 예금주SPLIT(i) <> "" And 입금자SPLIT(j) <> "" And drAT(drLEFT(예금주SPLIT(i), 3), 입금자SPLIT(j)) > 0 Then
                    Return True
                End If
            Next
        Next

        Return False
    End Function

    Public Function SQL대표자_상호(ByVal field As String, ByVal 대표자_상호 As String) As String
        Dim IMSI As String
        Dim xxA() As String, xxB() As String

        IMSI = ""
        대표자_상호 = F순상호(대표자_상호)
        ' Underscores are dropped and the name is split at spaces. Exactly two pieces with a
        ' non-empty first piece are treated as two names to filter on.
        IMSI = STRT(대표자_상호, "_", "")
        xxA = drSPLIT(IMSI, " ", 0, 1000)

        ' Example: "A B" gives " ((field ='A' or field='B')". Single quotes inside the values are
        ' doubled. The fallback uses the whole normalised name, underscores included.
        If xxA.Length = 2 And xxA(0).Length > 0 Then
            xxB = New String() {" ((" & field & " ='", STRT(xxA(0), "'", "''"), "' or " & field & "='", STRT(xxA(1), "'", "''"), "')"}
        Else
            xxB = New String() {" ((" & field & " ='", STRT(대표자_상호, "'", "''"), "')"}
        End If

        IMSI = String.Concat(xxB)

        Return IMSI
    End Function

    '영역내에 찾아야하는 문자열이 있는 갯수를 알려준다.
    Public Function ATCOUNT(ByVal cSEAR As String, ByVal cTEXT As String) As Integer
        Dim nCNT As Integer

        ' Compares one character at a time, so only a single-character cSEAR can be counted; cTEXT
        ' must not be Nothing.
        For i As Integer = 1 To cTEXT.Length
            If SUBS(cTEXT, i, 1) = cSEAR Then nCNT += 1
        Next

        Return nCNT
    End Function

    Public Function REPL(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Dim TMP As String

        TMP = ""
        ' A count of zero or less returns an empty string.
        For i As Integer = 1 To nEA
            TMP += cTEXT
        Next

        Return TMP
    End Function

    Public Function TRIM(ByVal cTEXT As String) As String
        ' Removes only trailing whitespace, unlike String.Trim. ALLTRIM trims both ends and LTRIM
        ' only the start.
        Return cTEXT.TrimEnd
    End Function

    Public Function ALLTRIM(ByVal cTEXT As String) As String
        Return cTEXT.Trim
    End Function

    Public Function LTRIM(ByVal cTEXT As String) As String
        Return cTEXT.TrimStart()
    End Function

    '글자수만큼 잘라냄
    <System.Runtime.CompilerServices.Extension()> Public Function SUBS(ByVal cTEXT As String, ByVal nPOSI As Integer, Optional ByVal nEA As Integer = 10000000) As String
        ' Positions are 1-based and out-of-range requests are clamped instead of throwing. A start
        ' below 1 becomes 1, a start past the end returns "", and a count reaching past the end is
        ' cut, so SUBS("abcdef", 5, 10) gives "ef".
        If nEA < 1 Then Return ""
        If nPOSI < 1 Then nPOSI = 1
        If cTEXT Is Nothing OrElse cTEXT.Length < nPOSI Then Return ""
        If cTEXT.Length < (nPOSI - 1 + nEA) Then nEA = cTEXT.Length - nPOSI + 1

        Return cTEXT.Substring(nPOSI - 1, nEA)
    End Function

    Public Function STRT(ByVal cTEXT As String, Optional ByVal cSEAR As String = " ", Optional ByVal cREPLACE As String = "") As String
        ' String.Replace rejects an empty search string, so that case and a Nothing text both
        ' return the input unchanged.
        If cSEAR.Length = 0 OrElse cTEXT Is Nothing Then Return cTEXT
        Return cTEXT.Replace(cSEAR, cREPLACE)
    End Function

    Public Function SPACE(ByVal nEA As Integer) As String
        Return REPL(" ", nEA)
    End Function

    Public Function ASPACE(ByVal cTEXT As String, ByVal nEA As Integer) As String
        ' Forces exactly nEA characters: a text that is too long keeps its left part, and one that
        ' is too short is padded on the right. RSPACE mirrors this, keeping the rightmost
        ' characters or padding on the left.
        If LEN(cTEXT) > nEA Then Return drLEFT(cTEXT, nEA)
        Return cTEXT.PadRight(nEA)
    End Function

    Public Function RSPACE(ByVal cTEXT As String, ByVal nEA As Integer) As String
        If LEN(cTEXT) > nEA Then Return drRIGHT(cTEXT, nEA)
        Return cTEXT.PadLeft(nEA)
    End Function

    Public Function MSPACE(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Dim LENS As Integer

        LENS = LEN(cTEXT)
        If LENS = 0 Then Return SPACE(nEA)
        ' The left padding is half the spare room, rounded down; then a run of spaces is added and
        ' the result is cut to nEA, so "ab" in 5 gives " ab  ". Text longer than nEA keeps its
        ' leftmost characters.
        Return Left(SPACE(Int((nEA - LENS) / 2)) & cTEXT & SPACE(nEA), nEA)
    End Function

    <System.Runtime.CompilerServices.Extension()> Public Function drLEFT(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Return SUBS(cTEXT, 1, nEA)
    End Function

    Public Function drRIGHT(ByVal cTEXT As String, ByVal nEA As Integer) As String
        ' When nEA is at least the text length, the whole text is returned.
        If LEN(cTEXT) - nEA + 1 < 1 Then Return SUBS(cTEXT, 1)

        Return SUBS(cTEXT, LEN(cTEXT) - nEA + 1)
    End Function

    Public Function drSTR(ByVal nNUM As Decimal, ByVal nEA As Integer) As String
        ' Str puts a leading space before non-negative numbers, hence the Trim. Digits after the
        ' dot are dropped without rounding, and the result is right-aligned in nEA columns,
        ' keeping only the rightmost digits when too long. Example: 123.45 with nEA 6 becomes
        ' "123" and then "   123".
        Dim nAT As Integer = drAT(".", Str(nNUM))

        If nAT > 0 Then Return RSPACE(SPACE(nEA) & SUBS(Str(nNUM), 1, nAT - 1).Trim(), nEA)
        Return RSPACE(SPACE(nEA) & Str(nNUM).Trim(), nEA)
    End Function

    Public Function STRZERO(ByVal nNUM As Decimal, ByVal nEA As Integer) As String
        Dim nAT As Integer = drAT(".", Str(nNUM))

        ' Works like drSTR but pads with zeros: 42 with nEA 5 gives "00042".
        If nAT > 0 Then Return RSPACE(REPL("0", nEA) & SUBS(Str(nNUM), 1, nAT - 1).Trim, nEA)
        Return RSPACE(REPL("0", nEA) & Str(nNUM).Trim, nEA)
    End Function

    Public Function PSTR(ByVal nNUM As Decimal) As String
        Dim nAT As Integer = drAT(".", Str(nNUM))

        ' Returns the truncated whole-number part with no padding, so 7.9 gives "7".
        If nAT > 0 Then Return SUBS(Str(nNUM), 1, nAT - 1).Trim()
        Return Str(nNUM).Trim()
    End Function

    Public Function TRANS(ByVal nNUM As Decimal, ByVal cPICT As String) As String
        Dim cRIGHT As String = ""
        Dim cRETRUN As String
        Dim LENS As Integer, nPOS As Integer, nSPOS As Integer, rPOS As Integer, i As Integer

        LENS = cPICT.Length

        ' The mask core runs from the first to the last '9', 'X' or '?'. Text before it is kept as
        ' a literal prefix and text after it as a literal suffix. If the picture has none of these
        ' characters, the whole picture is the core.
        nSPOS = 1
        nPOS = LENS
        For i = 1 To LENS
            If SUBS(cPICT, i, 1) = "9" Or SUBS(cPICT, i, 1) = "X" Or SUBS(cPICT, i, 1) = "?" Then
                nSPOS = i
                Exit For
            End If
        Next

        For i = LENS To 1 Step -1
            If SUBS(cPICT, i, 1) = "9" Or SUBS(cPICT, i, 1) = "X" Or SUBS(cPICT, i, 1) = "?" Then
                nPOS = i
                Exit For
            End If
        Next

        cRETRUN = ""

        cRIGHT = ""

        If nSPOS <> 1 Then cRETRUN = SUBS(cPICT, 1, nSPOS - 1)
        If nPOS <> LENS Then cRIGHT = SUBS(cPICT, nPOS + 1)

        cPICT = SUBS(cPICT, nSPOS, nPOS - nSPOS + 1)
        cPICT = STRT(cPICT, ".", ".")

        LENS = cPICT.Length
        rPOS = drAT(".", cPICT)
        ' Format takes "#" and "0" for digits, not the picture's "9": nines before the dot become "#" (a zero whole
        ' part stays blank, which TRA fills), nines after it "0" (TRA's zero option reworks those zeros).
        If rPOS = 0 Then cPICT = STRT(cPICT, "9", "#") Else cPICT = STRT(SUBS(cPICT, 1, rPOS), "9", "#") & STRT(SUBS(cPICT, rPOS + 1), "9", "0")

        ' Without a dot, the core's last character is replaced by ".". With a dot, any "-" is
        ' removed from the character before the dot onward, so "99.-9" becomes "99.9".
        If rPOS = 0 Then
            cPICT = SUBS(cPICT, 1, LENS - 1) & "."
        Else
            cPICT = SUBS(cPICT, 1, rPOS - 2) & STRT(SUBS(cPICT, rPOS - 1), "-", "")
        End If

        ' Format applies the adjusted core. RSPACE then fits the result to the core length
        ' measured before the adjustment, padding on the left or keeping the rightmost characters.
        TRANS = cRETRUN & RSPACE(Format(nNUM, cPICT), LENS) & cRIGHT
    End Function

End Module
