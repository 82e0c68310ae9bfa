Partial Module util

    '///////////////////////////////////////////////////////////
    ' 기능  : String 에서 <tag와 /tag 포함 그사이의 문자열 제거
    Public Function DelTag(ByRef pSTR As String) As String
        ' Cuts from the first "<" through the end of the first "/>", but only
        ' when that "<" comes before it. Positions are used as 1-based, with 0 meaning not found.
        ' The cut then repeats until no such ordered pair is left.
        Dim nStar1, nStar2 As Integer

        nStar1 = drAT("<", pSTR, False)
        nStar2 = drAT("/>", pSTR, False)

        If nStar1 > 0 And nStar2 > 0 And nStar2 > nStar1 Then
            pSTR = SUBS(pSTR, 1, (nStar1 - 1)) + SUBS(pSTR, nStar2 + 2, 10000000)
            ' The recursive call's return value is not used. This works only because pSTR is
            ' ByRef, so each pass rewrites the caller's string and the final Return hands back the
            ' fully cut text.
            DelTag(pSTR)
        End If
        Return pSTR
    End Function

    '컬럼 문자열에서 중괄호 앞 문자열 제거
    Public Function DelTag중괄호(ByVal pSTR As String) As String
        ' Makes a single pass that keeps only the trimmed text after the first "}" when a "{"
        ' comes before it. For example, "{abc} Name" has "{" at 1 and "}" at 5, so text from
        ' position 6 is kept and trimmed to "Name". Input without such a pair comes back
        ' unchanged.
        Dim nStar1, nStar2 As Integer

        nStar1 = drAT("{", pSTR, False)
        nStar2 = drAT("}", pSTR, False)

        If nStar1 > 0 And nStar2 > 0 And nStar2 > nStar1 Then
            pSTR = SUBS(pSTR, nStar2 + 1, 10000000).Trim()
        End If

        Return pSTR
    End Function


    '20141024 추가
    '20141121 리치텍스트 체크
    Public Function TextToRtf(ByVal pl문자 As ArrayList, ByVal pl컬러 As ArrayList, ByVal pl폰트 As ArrayList, ByVal p리치텍스트 As Boolean, ByRef isRTF필요 As Boolean) As String
        ' The three lists are parallel, so piece i uses colour pl컬러(i) and font descriptor
        ' pl폰트(i). A descriptor is fixed-width: name in columns 1–20, size in 21–23, attribute
        ' letters in 24–30. isRTF필요 reports whether real RTF was returned.
        Dim i As Integer
        Dim Arg, Bgn, End1, vFont, Rtf문자열 As String
        Dim Start방법 As Boolean
        Dim is폰트적용 As Boolean

        ' An empty list returns before isRTF필요 is assigned, so the caller's flag keeps its old
        ' value.
        If pl문자.Count = 0 Then Return ""
        Bgn = "{\rtf1\ansi\ansicpg949 {\fonttbl {\f0 \fnil\fcharset0 " 'Default
        Arg = ""
        End1 = ""
        isRTF필요 = False '일단 다른폰트 존재안하면 RTF 필요없음
        Dim font_Default As System.Drawing.Font
        ' This font only feeds vFont, a 30-character descriptor in the same layout as pl폰트
        ' entries. A piece whose descriptor equals it therefore counts as using the default font.
        font_Default = New System.Drawing.Font("MS Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))

        vFont = ""
        With font_Default
            vFont += ASPACE(.Name, 20)
            vFont += drSTR(.Size, 3)
            vFont += StrIF(.Underline, "u", "")
            vFont += StrIF(.Italic, "i", "")
            vFont += StrIF(.Bold, "b", "")
            vFont += StrIF(.Strikeout, "s", "")
        End With
        font_Default.Dispose()
        ' The padding to 30 lets vFont be compared as a whole string with the padded pl폰트 entries.
        vFont = ASPACE(vFont, 30)

        Start방법 = False 'False는 지정폰트로 등록, True는 RTF폰트로 등록
        '/////////////////////////////////////////////////////////////////////////////////////
        '혼합되어있는문자열을 비교해서 RTF문자로 만드는 부분
        '/////////////////////////////////////////////////////////////////////////////////////

        For i = 0 To pl문자.Count - 1
            ' Piece i gets font number i + 1, because \f0 is already the default entry written
            ' into Bgn. Its name comes from the "prt" mode of RTF폰트변환.
            Arg = Arg + "{\f" & i + 1 & " " & RTF폰트변환(pl폰트(i), "prt", 0) & ";}"
            is폰트적용 = False '폰트적용
            If drAT("}", pl문자(i), False) > 0 Then Start방법 = True
            ' Every piece adds exactly one colour entry, even unknown colours (as black), so entry
            ' k stays tied to piece k. Matching ignores case. For example, "FF2120" gives red 255,
            ' green 33, blue 32.
            Select Case pl컬러(i).ToUpper
                Case "000000"
                    End1 = End1 + "\red0\green0\blue0;"
                    is폰트적용 = True

                Case "FF0000"
                    End1 = End1 + "\red" & HexToDec("FF") & "\green" & HexToDec("00") & "\blue" & HexToDec("00") & ";"
                    is폰트적용 = True

                Case "FFFF00"
                    End1 = End1 + "\red255\green255\blue0;"
                    is폰트적용 = True

                Case "800080"
                    End1 = End1 + "\red128\green0\blue128;"
                    is폰트적용 = True

                Case "C0C0C0"
                    End1 = End1 + "\red" & HexToDec("C0") & "\green" & HexToDec("C0") & "\blue" & HexToDec("C0") & ";"
                    is폰트적용 = True

                Case "008000"
                    End1 = End1 + "\red" & HexToDec("00") & "\green" & HexToDec("80") & "\blue" & HexToDec("00") & ";"
                    is폰트적용 = True

                Case "FFFFFF"
                    End1 = End1 + "\red" & HexToDec("FF") & "\green" & HexToDec("FF") & "\blue" & HexToDec("FF") & ";"
                    is폰트적용 = True

                Case "FF2120"
                    End1 = End1 + "\red255\green33\blue32;"
                    is폰트적용 = True

                Case "0000FF"
                    End1 = End1 + "\red" & HexToDec("00") & "\green" & HexToDec("00") & "\blue" & HexToDec("FF") & ";"
                    is폰트적용 = True

                Case "00FFFF"
                    End1 = End1 + "\red" & HexToDec("00") & "\green" & HexToDec("FF") & "\blue" & HexToDec("FF") & ";"
                    is폰트적용 = True

                Case "808080"
                    End1 = End1 + "\red" & HexToDec("80") & "\green" & HexToDec("80") & "\blue" & HexToDec("80") & ";"
                    is폰트적용 = True

                Case Else
                    End1 = End1 + "\red0\green0\blue0;"
                    is폰트적용 = False
            End Select

            ' A recognised colour, or a non-blank font descriptor that differs from the default,
            ' is enough to require RTF for the whole result.
            If is폰트적용 = True Or (pl폰트(i).ToString.Trim.Length > 0 And vFont <> pl폰트(i).ToString) Then '폰트적용
                isRTF필요 = True
            End If

        Next i


        '/////////////////////////////////////////////////////////////////////////////////////
        '만들어진 혼합되어있는문자열을 RTF문자로 변환
        '/////////////////////////////////////////////////////////////////////////////////////
        Dim Temp2 As Object

        Rtf문자열 = ""
        ' The plain path joins the pieces unformatted and forces the flag to False, so a caller
        ' sees True only when RTF markup is returned.
        If isRTF필요 = False Or p리치텍스트 = False Then
            For i = 0 To pl문자.Count - 1
                Rtf문자열 = Rtf문자열 & pl문자(i) & ""
            Next i
            isRTF필요 = False
            Return Rtf문자열
        End If

        Arg = Arg & vbCrLf

        Bgn = Bgn & Arg & End1 & vbCrLf

        ' A hidden RichTextBox generates the RTF for each piece, which keeps the control's own
        ' escaping of the text. Only the part between "\viewkind4" and the first "\cf" is kept.
        Dim oTextBox As New System.Windows.Forms.RichTextBox
        Dim s1, s2 As String
        Dim nStar, nEnd As Integer
        s1 = "\viewkind4"
        s2 = "\cf"

        For i = 0 To pl문자.Count - 1
            oTextBox.Text = "[" & pl문자(i) & "]" & ""
            Temp2 = oTextBox.Rtf
            nStar = drAT(s1, CStr(Temp2), False)
            Temp2 = SUBS(CStr(Temp2), nStar, 10000000)
            Temp2 = STRT(CStr(Temp2), s1, "")
            nEnd = drAT(s2, CStr(Temp2), False)
            Temp2 = SUBS(CStr(Temp2), 1, nEnd - 1)

            ' The extracted body is read in one of three layouts. Depending on its opening
            ' characters, a bracketed piece marker and font group is inserted after the first 6 or
            ' 19 characters, or placed in front.
            If SUBS(CStr(Temp2), 3, 1) = "0" Then
                Rtf문자열 = Rtf문자열 & "[" & PSTR(i + 1) & "]" & SUBS(CStr(Temp2), 1, 6) & "[" & PSTR(i + 1) & RTF폰트변환(pl폰트(i), "Rtf", i + 1) & "]" & SUBS(CStr(Temp2), 7, 10000000)
            ElseIf SUBS(CStr(Temp2), 1, 18) = "{\cf1\pard\f0\b\fs17" Then
                Rtf문자열 = Rtf문자열 & "[" & PSTR(i + 1) & "]" & SUBS(CStr(Temp2), 1, 19) & "[" & PSTR(i + 1) & RTF폰트변환(pl폰트(i), "Rtf", i + 1) & "]" & SUBS(CStr(Temp2), 20, 10000000)
            Else
                Rtf문자열 = Rtf문자열 & "[" & PSTR(i + 1) & RTF폰트변환(pl폰트(i), "Rtf", i + 1) & "]" & Temp2
            End If
        Next i

        ' The control exists only on this RTF path, so it is disposed here once all pieces are
        ' converted.
        oTextBox.Dispose() '20160920 메모리해제

        ' The result is the header with its font and colour entries, then the converted pieces,
        ' closed by the single "}" that ends the document group.
        Return Bgn & Rtf문자열 & "}"
    End Function

    ''' <summary>
    ''' The descriptor is parsed by fixed columns. "prt" returns the font name, while "Rtf" returns
    ''' an unclosed group "{\fN\fsS" plus attribute flags. A blank name returns 바탕체 in both modes.
    ''' pWork is trimmed but compared with case intact.
    ''' </summary>
    Public Function RTF폰트변환(ByVal nStr As String, ByVal pWork As String, Optional ByVal pNum As Integer = 0) As String
        ' RTF용 폰트 문자열 추출
        Dim Ret중괄호, FName, FAttr, TmpS As String
        Dim FSize As Integer

        Ret중괄호 = ""
        FName = SUBS(nStr, 1, 20).Trim
        FSize = drVAL(SUBS(nStr, 21, 3), True)
        FAttr = SUBS(nStr, 24, 7).ToLower

        Select Case pWork.Trim
            Case "prt"
                If FName = "" Then
                    Return "바탕체"
                Else
                    Return SUBS(nStr, 1, 20).Trim
                End If

            Case "Rtf"
                If FName = "" Then
                    Return "바탕체"
                Else
                    ' Size is doubled because RTF \fs counts half-points. For example, size "  9"
                    ' with pNum 2 gives "{\f2\fs18".
                    Ret중괄호 = "{\f" & pNum & "\fs" & (FSize * 2)
                End If
            Case Else
                Return TmpS
        End Select


        ' The attribute columns were lowercased, so "B" or "b" anywhere in columns 24–30 both add
        ' bold.
        If drAT("b", FAttr, False) > 0 Then Ret중괄호 = Ret중괄호 + "\b"
        If drAT("i", FAttr, False) > 0 Then Ret중괄호 = Ret중괄호 + "\i"
        If drAT("u", FAttr, False) > 0 Then Ret중괄호 = Ret중괄호 + "\ul"
        If drAT("s", FAttr, False) > 0 Then Ret중괄호 = Ret중괄호 + "\strike"
        Return Ret중괄호
    End Function

    '// Hex to Dec 컬러값 변환
    Public Function HexToDec(ByVal cHex As String) As Integer
        ' The text is parsed as base 16, so "C0" gives 192. Non-hex characters make Convert throw
        ' a FormatException.
        Return Convert.ToInt32(cHex, 16)
    End Function

    '//RcvID Hex로 변환
    Public Function DecToHex(ByVal p문자열 As String, ByVal p오른쪽추출자릿수 As Integer) As String
        ' The Asc codes of all characters are summed, written as uppercase hex, zero-padded on the
        ' left, and cut to the rightmost p오른쪽추출자릿수 digits. For example, "AB" sums 65 + 66 = 131,
        ' which is hex "83", and with 4 digits gives "0083".
        Dim i, iSum As Integer

        For i = 1 To p문자열.Length
            iSum = iSum + Asc(SUBS(p문자열, i, 1))
        Next
        Dim rtn As String = String.Format("{0:X}", iSum)
        Return drRIGHT(REPL("0", p오른쪽추출자릿수) & rtn, p오른쪽추출자릿수)
    End Function

    '// Dec를 Hex변환
    Public Function DecToHex(ByVal nDec As Integer) As String
        ' A negative input is formatted as its 32-bit two's complement, so -1 gives "FFFFFFFF".
        Return String.Format("{0:X}", nDec)
    End Function


    '===============================================================================================================
    '=== 2011-12-28 음력변환 프로그램 추가
    '===============================================================================================================
    Public Function SunToMoon(ByVal solarDate As DateTime) As String
        ' The shared ConvertFromSolarDate does the conversion. If any exception is thrown, the
        ' returned text is DTOC4 of config.x가상시계 instead of a lunar date.
        Dim vRETMOON As String

        Try
            Dim lunarDate As New LunisolarDate
            vRETMOON = LunisolarDate.ConvertFromSolarDate(solarDate).LunaDate   '음력
        Catch ex As Exception
            vRETMOON = DTOC4(config.x가상시계, False)
        End Try
        Return vRETMOON
    End Function


End Module
