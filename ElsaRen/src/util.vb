Imports ElsaRen.util

''' <summary>
''' Every member of this module can be called without qualification from anywhere in the namespace,
''' and the helpers call each other freely. For example, the padding routines build on SUBS, REPL
''' and LEN. The date helpers format through DTOC and STRZERO.
''' </summary>
Module util

    ''' <summary>
    ''' Gives a 1-based position, or 0 when cSEAR does not occur, so callers test "= 0" for absence.
    ''' With the flag set, the last occurrence is reported instead of the first; for "abab" and "b"
    ''' that is 4 rather than 2.
    ''' </summary>
    Public Function drAT(ByVal cSEAR As String, ByVal cTEXT As String, Optional ByVal is우측부터검사 As Boolean = False) As Integer
        If is우측부터검사 Then
            Return cTEXT.LastIndexOf(cSEAR) + 1
        Else
            Return cTEXT.IndexOf(cSEAR) + 1
        End If
    End Function

    ''' <summary>
    ''' Picks one hardware address by walking every network interface and keeping only adapters that
    ''' pass the filter below. The result is the 12-character hexadecimal form with no separators.
    ''' </summary>
    Public Function MacAddress2008() As String
        Dim array As ArrayList
        Dim array2 As ArrayList
        Dim szMacTot As String
        Dim macAddr As String = ""
        szMacTot = ""
        array = New ArrayList
        array2 = New ArrayList
        Dim adapter As System.Net.NetworkInformation.NetworkInterface
        Dim adapters() As System.Net.NetworkInformation.NetworkInterface
        ' GetAllNetworkInterfaces also returns loopback, tunnel and virtual adapters, which is why
        ' the description filter further down is needed.
        adapters = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        For Each adapter In adapters
            ' An adapter with no physical address yields an empty string here, and the length test
            ' below rejects it.
            macAddr = adapter.GetPhysicalAddress().ToString()
            szMacTot += String.Format("맥주소 {0},{1},{2},{3}", adapter.Description,
                                      adapter.GetPhysicalAddress(),
                                      adapter.NetworkInterfaceType,
                                      adapter.OperationalStatus) & vbCrLf
            ' An address qualifies only when it is exactly 12 characters, is not all zeros, is not
            ' blank, and the description contains none of the listed markers. drAT matching is
            ' case-sensitive, so "virtual" in lower case would not be excluded by "Virtual".
            If macAddr.Length = 12 AndAlso
               drLEFT(macAddr, 12) <> REPL("0", 12) AndAlso
               drLEFT(macAddr, 12) <> SPACE(12) AndAlso
               drAT("Loopback", adapter.Description) = 0 AndAlso
               drAT("Teredo Tunneling", adapter.Description) = 0 AndAlso
               drAT("TAP-Win32 Adapter", adapter.Description) = 0 AndAlso
               drAT("Mobile", adapter.Description) = 0 AndAlso
               drAT("Virtual", adapter.Description) = 0 AndAlso
               drAT("Nortel IPSECSHM", adapter.Description) = 0 AndAlso
               drAT("Tlogin Network Adapter", adapter.Description) = 0 AndAlso
               drAT("SECUREWORKS", adapter.Description) = 0 AndAlso
               drAT("Android", adapter.Description) = 0 AndAlso
               drAT("VPN", adapter.Description) = 0 AndAlso
               drAT("tgsvpn", adapter.Description) = 0 AndAlso
               drAT("Disklab", adapter.Description) = 0 AndAlso
               drAT("Bluetooth", adapter.Description) = 0 Then
                ' Matches are collected in enumeration order, and array2 keeps the same address
                ' paired with its description.
                array.Add(macAddr)
                array2.Add(macAddr & " - " & adapter.Description)
            End If
        Next
        ' The first qualifying adapter in the order Windows reports them is the one returned.
        Return array(0)

    End Function

    ''' <summary>
    ''' Keeps the last two digits of a year. For 123, STRZERO gives "0123" and SUBS from position 3
    ''' gives "23".
    ''' </summary>
    Public Function cYY(ByVal nYYYY As Integer) As String
        Return SUBS(STRZERO(nYYYY, 4), 3, 2)
    End Function

    '품목코드 문자 or 숫자 ->  숫자
    Public Function ItemCode(ByRef citemcode) As Integer
        ' Val reads the leading numeric part of the text, so a code with letters after its digits
        ' still yields those digits, and DBNull becomes 0.
        Dim nRtn As Integer = Val(NullToStr(citemcode))
        ' Codes from 99001 to 99999 fold down to 1..999. For example, 99005 becomes 5, while 98999
        ' and 100000 pass through unchanged.
        If nRtn >= 99001 And nRtn <= 99999 Then nRtn = nRtn - 99000
        Return nRtn
    End Function

    ''' <summary>
    ''' Because nNum is ByRef, the caller's variable is increased and its new value is returned,
    ''' like a pre-increment. A counter at 4 becomes 5 and the call yields 5.
    ''' </summary>
    Public Function PLUS(ByRef nNum As Integer) As Integer
        nNum = nNum + 1
        Return nNum
    End Function

    Public Function Macro(ByVal this As Object, ByVal VariableName As String) As Object
        Dim myMember As Reflection.MemberInfo

        ' Looks the field up by name on the object's runtime type, ignoring case and visibility
        ' and covering both static and instance fields. Properties are not searched.
        myMember = this.GetType.GetField(VariableName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
        ' If no field matches, GetField yields Nothing and the GetValue call then fails with a
        ' NullReferenceException.
        Return DirectCast(myMember, Reflection.FieldInfo).GetValue(this)
    End Function

    '---------------------------------------------------------------------------
    '  Function Name : qout                                                        
    '  Function Way  : [안내] 메세지 박스 보여줌  
    '  Sample        : qout("[사업자등록오류] " & cError)
    '---------------------------------------------------------------------------
    Public Function QOUT(ByVal cText As String, Optional ByVal cCaption As String = "[안내]")
        ' Information icon with OK only; nothing is returned to the caller.
        MessageBox.Show(cText, cCaption,
                             MessageBoxButtons.OK,
                             MessageBoxIcon.Information)
    End Function
    ''' <summary>
    ''' Shows every element of a one-dimensional array on one line, each preceded by a space.
    ''' </summary>
    Public Function QOUT(ByVal aVALUE As Array)
        Dim nXXX As Object
        Dim cST As String = ""
        ' LEN here resolves to the Array overload, which returns the upper bound plus one.
        For nXXX = 0 To LEN(aVALUE) - 1
            cST += " " & aVALUE(nXXX)
        Next
        MessageBox.Show(cST)
    End Function

    '---------------------------------------------------------------------------
    '  Function Name : msginfo                                                        
    '  Function Way  :  [안내] 메세지 박스 보여줌  
    '  Sample        :  msginfo("[사업자등록오류] " & cError)
    '---------------------------------------------------------------------------
    Public Function MSGINFO(ByVal cText As String, Optional ByVal cCaption As String = "[안내]")
        MessageBox.Show(cText, cCaption,
                             MessageBoxButtons.OK,
                             MessageBoxIcon.Information)
    End Function

    '---------------------------------------------------------------------------
    '  Function Name : qstop                                                        
    '  Function Way  : [주의] 메세지 박스 보여줌                                    
    '  Sample        :  msgstop("[사업자등록오류] " & cError)
    '---------------------------------------------------------------------------                                                        
    Public Function MSGSTOP(ByVal cText As String, Optional ByVal cCaption As String = "[주의]")
        MessageBox.Show(cText, cCaption,
                             MessageBoxButtons.OK,
                             MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' The No button is the default, so pressing Enter answers No. The result is True only when Yes
    ''' is clicked.
    ''' </summary>
    Public Function MSGNOYES(ByVal cText As String, Optional ByVal cCaption As String = "[선택하세요]") As Boolean
        Dim nRtn As DialogResult = MessageBox.Show(cText, cCaption, _
                                                   MessageBoxButtons.YesNo, _
                                                   MessageBoxIcon.Question, _
                                                   MessageBoxDefaultButton.Button2)
        Return nRtn = DialogResult.Yes
    End Function

    ''' <summary>
    ''' Same question box as MSGNOYES except that Yes is the default button.
    ''' </summary>
    Public Function MSGYESNO(ByVal cText As String, Optional ByVal cCaption As String = "[선택하세요]") As Boolean
        Dim nRtn As DialogResult = MessageBox.Show(cText, cCaption, _
                                                   MessageBoxButtons.YesNo, _
                                                   MessageBoxIcon.Question, _
                                                   MessageBoxDefaultButton.Button1)
        Return nRtn = DialogResult.Yes
    End Function


    '하나의 문자의 길이가 1인 영문 하나는 LEN=1 / 한글은 2

    ' 문자열의 길이
    Public Function prtLEN(ByVal pTEM As String) As Integer
        ' Counts display columns rather than characters. "A한" gives 3, because characters for
        ' which Asc returns a negative value count as two columns.
        Dim nLen As Integer
        Dim nASCII As Integer
        Dim nTem As Integer = 0

        For nLen = 0 To LEN(pTEM) - 1
            ' Asc works through the system ANSI code page, so the one-versus-two decision depends
            ' on that code page.
            nASCII = Asc(pTEM.Substring(nLen, 1))
            If nASCII >= 0 Then
                nTem += 1      '영문이나 숫자 한글자는 1만큼 
            Else
                nTem += 2      '한글은 2만큼
            End If
        Next nLen

        Return nTem
    End Function

    ' 문자열을 특정길이만큼 뽑기
    Public Function prtASPACE(ByVal pTEM As String, ByVal pNUM As Integer, _
                  Optional ByVal pWork As String = "A") As String
        Dim nLoopLen As Integer '문자열의 길이
        Dim nNowLen As Integer '요번에 입력될 문자의 길이
        Dim nTotLen As Integer = 0 '한글자 이상일 경우 제대로 안되는 것을 방지
        Dim nASCII As Integer '아스키값
        Dim nBRP As Integer '출력수
        Dim cPrtTem As String = "" '출력물
        Dim cRtn As String

        ' Builds the output in display columns, so a fixed-width print line stays aligned when it
        ' mixes Korean and Latin text.
        For nLoopLen = 0 To LEN(pTEM) - 1
            '그룹의 길이(한글자 이상일 경우 제대로 안되는 것을 방지)
            nASCII = Asc(pTEM.Substring(nLoopLen, 1))
            If nASCII >= 0 Then
                nNowLen = 1
            Else
                nNowLen = 2
            End If
            ' A character that would overflow pNUM is skipped, but the loop keeps going, so a
            ' later narrow character can still fit. With pNUM 5, "가나다a" keeps "가나" (4 columns),
            ' drops "다", and then adds "a" to reach 5.
            If (nTotLen + nNowLen) <= pNUM Then
                nTotLen = nTotLen + nNowLen
                cPrtTem = cPrtTem & pTEM.Substring(nLoopLen, 1) '출력물에 추가
            End If
        Next nLoopLen

        ' "A" pads on the right, "R" pads on the left, and "M" centres the text. Any other mode
        ' code falls to the last branch.
        If pWork = "A" Then
            Return cPrtTem & SPACE(pNUM - nTotLen)
        ElseIf pWork = "R" Then
            Return SPACE(pNUM - nTotLen) & cPrtTem
        ElseIf pWork = "M" Then
            ' nBRP is the number of unused columns. An odd remainder puts the extra space on the
            ' left: 3 spare columns give 2 spaces before and 1 after.
            nBRP = pNUM - nTotLen '나머지 빈 칸
            If drMOD(nBRP, 2) = 0 Then
                Return SPACE(INT(nBRP / 2)) & cPrtTem & SPACE(INT(nBRP / 2))
            Else
                Return SPACE(INT(nBRP / 2) + 1) & cPrtTem & SPACE(INT(nBRP / 2))
            End If
        Else
            Return cRtn
        End If
    End Function
    ''' <summary>
    ''' Leading blanks are removed first so they do not use up width before the text is pushed to
    ''' the right.
    ''' </summary>
    Public Function prtRSPACE(ByVal pTEM As String, ByVal pNUM As Integer) As String
        Return prtASPACE(pTEM.TrimStart, pNUM, "R")
    End Function
    Public Function prtMSPACE(ByVal pTEM As String, ByVal pNUM As Integer) As String
        Return prtASPACE(pTEM, pNUM, "M")
    End Function

    ' 수량 소숫점 몇째자리 사용
    Public Function sosuEA(ByVal cPIC As String) As Integer
        Dim nLoop As Integer
        nLoop = AT(".", cPIC)      ' 소숫점이면 위치
        ' Counts the digits after the first dot in a picture string. "999.99" has the dot at 4 of
        ' 6, giving 2, and a picture with no dot gives 0.
        If nLoop > 0 Then return LEN(cPIC) - nLoop
        Return 0
    End Function

    ''' <summary>
    ''' Only DBNull is replaced: "N" yields 0 and any other code yields "". Every other value,
    ''' including Nothing, is passed back as it came.
    ''' </summary>
    Public Function chkNull(ByVal oData As Object, Optional ByVal mType As String = "C") As Object
        If IsDBNull(oData) Then
            Select Case mType
                Case "N" : Return 0
                Case Else : Return ""
            End Select
        Else
            Return oData
        End If
    End Function

    ''' <summary>
    ''' A non-null value goes through implicit conversion to Decimal, so text that is not numeric
    ''' raises a conversion error.
    ''' </summary>
    Public Function NullToNum(ByVal oData As Object) As Decimal
        If IsDBNull(oData) Then
            Return 0
        Else
            Return oData
        End If
    End Function

    ''' <summary>
    ''' Non-string values are converted to their string form by the implicit conversion on return.
    ''' </summary>
    Public Function NullToStr(ByVal oData As Object) As String
        If IsDBNull(oData) Then
            Return ""
        Else
            Return oData
        End If
    End Function

    ''' <summary>
    ''' Widens a two-digit-year string to four digits through YEAR4; DBNull gives "".
    ''' </summary>
    Public Function NullToStr4(ByVal oData As Object) As String
        If IsDBNull(oData) Then
            Return ""
        Else
            Return YEAR4(oData)
        End If
    End Function


    ''' <summary>
    ''' The value is converted to Date for DTOC, so the result is in "yy.MM.dd" form.
    ''' </summary>
    Public Function NullDateToStr(ByVal oData As Object) As String
        If IsDBNull(oData) Then
            Return ""
        Else
            Return DTOC(oData)
        End If
    End Function

    Public Function NullDate4ToStr(ByVal oData As Object) As String
        If IsDBNull(oData) Then
            Return ""
        Else
            Return DTOC4(oData)
        End If
    End Function

    ' 문자열의 길이
    Public Function LEN(ByVal cText As String) As Integer
        Return cText.Length
    End Function

    ''' <summary>
    ''' Classifies a value by searching its runtime type name, and the order of the tests matters.
    ''' Any array, even String[], contains "[" and so gives "A" before the String test is reached.
    ''' </summary>
    Public Function [TYPE](ByVal ALLTYPE As Object) As String
        Dim nType As String = ALLTYPE.GetType.ToString
        ' "Int" also matches Int16, Int64 and IntPtr, and "Date" matches System.DateTime.
        If AT("[", nType) <> 0 Then  ' ? byte 배열이다..
            Return "A"
        ElseIf AT("String", nType) <> 0 Then
            Return "C"
        ElseIf AT("Int", nType) <> 0 Then
            Return "N"
        ElseIf AT("Decimal", nType) <> 0 Then
            Return "N"
        ElseIf AT("Boolean", nType) <> 0 Then
            Return "L"
        ElseIf AT("Date", nType) <> 0 Then
            Return "D"
        End If
    End Function
    ' 빈문자열
    Public Function EMPTY(ByVal cTEXT As String) As Boolean
        ' Whitespace-only text counts as empty as well as "".
        If cTEXT.Trim.Length = 0 Then Return True
        Return False
    End Function

    ' 빈숫자
    Public Function EMPTY(ByVal nNUM As Integer) As Boolean
        If nNUM = 0 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' An array with a single element also counts as empty, not only one with no elements.
    ''' </summary>
    Public Function EMPTY(ByVal ARR As Array) As Boolean
        If ARR.Length <= 1 Then Return True
        Return False
    End Function

    ' 문자열의 왼쪽부터 ?번째
    Public Function AT(ByVal cSEAR As String, ByVal cTEXT As String) As Integer
        ' A 1-based position with 0 for absent, unlike the 0-based and -1 results of the array
        ' search helpers further down.
        Return cTEXT.IndexOf(cSEAR) + 1
    End Function

    ' 문자열의 오른쪽부터 ?번째
    Public Function RAT(ByVal cSEAR As String, ByVal cTEXT As String) As Integer
        ' The position of the last occurrence, 1-based, with 0 when the text is absent.
        Return cTEXT.LastIndexOf(cSEAR) + 1
    End Function

    ' 문자열 반복
    Public Function REPL(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Dim cRtn As String = ""
        ' A count of zero or less skips the loop and returns "", which SPACE relies on when a
        ' width calculation turns negative.
        For nXXX As Integer = 1 To nEA
            cRtn &= cTEXT
        Next nXXX
        Return cRtn
    End Function

    ''' <summary>
    ''' Removes only trailing whitespace, unlike the VB library Trim; ALLTRIM removes it from both
    ''' ends.
    ''' </summary>
    Public Function TRIM(ByVal cTEXT As String) As String
        Return cTEXT.TrimEnd
    End Function

    Public Function ALLTRIM(ByVal cTEXT As String) As String
        Return cTEXT.Trim
    End Function

    Public Function LTRIM(ByVal cTEXT As String) As String
        Return cTEXT.TrimStart
    End Function

    '문자열 부분
    Public Function SUBS(ByVal cTEXT As String, ByVal nPOSI As Integer, Optional ByVal nEA As Integer = 1000000) As String
        ' SUBS is 1-based and forgiving: a start past the end returns "" instead of throwing.
        If LEN(cTEXT) < nPOSI Then Return ""
        ' A count that runs past the end is cut to what remains. SUBS("ABCDE", 2, 10) trims the
        ' count to 4 and returns "BCDE", while SUBS("ABCDE", 2, 3) returns "BCD".
        If LEN(cTEXT) < (nPOSI - 1) + nEA Then nEA = LEN(cTEXT) - nPOSI + 1
        Return cTEXT.Substring(nPOSI - 1, nEA)
    End Function

    Public Function drLOWER(ByVal cTEXT As String) As String
        Return cTEXT.ToLower 
    End Function
    ' 문자열 변환 소문자 UPPER  대문자
    Public Function UPPER(ByVal cTEXT As String) As String
        Return cTEXT.ToUpper
    End Function
    Public Function LOWER(ByVal cTEXT As String) As String
        Return cTEXT.ToLower
    End Function

    ' 문자열 변환
    Public Function STRT(ByVal cTEXT As String, ByVal cSEAR As String, Optional ByVal cREPLACE As String = "") As String
        Return cTEXT.Replace(cSEAR, cREPLACE)
    End Function
    ''' <summary>
    ''' Identical to STRT. Leaving out the replacement deletes every occurrence of cSEAR.
    ''' </summary>
    Public Function STRTRAN(ByVal cTEXT As String, ByVal cSEAR As String, Optional ByVal cREPLACE As String = "") As String
        Return cTEXT.Replace(cSEAR, cREPLACE)
    End Function


    '-----------------------------------------------------------------------------------------------
    ' SPACE 문자열 공백 길이
    Public Function SPACE(ByVal nEA As Integer) As String
        Return REPL(" ", nEA)
    End Function

    ' PADR 문자열을 치우치지 않게 해주면 빈자리는 공백으로 채워서 전체 길이를 채운다.
    Public Function ASPACE(ByVal cTEXT As String, ByVal nEA As Integer) As String
        ' Text longer than the width is cut from the right end, keeping the first nEA characters.
        ' This works in characters, not in the display columns used by prtASPACE.
        If LEN(cTEXT) > nEA Then Return drLEFT(cTEXT, nEA)
        Return cTEXT.PadRight(nEA)
    End Function
    Public Function PADR(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Return ASPACE(cTEXT, nEA)
    End Function

    ' PADL 문자열을 오른쪽으로 붙여주고 빈자리는 왼쪽에 공백으로 채워서 길이를 채운다.
    Public Function RSPACE(ByVal cTEXT As String, ByVal nEA As Integer) As String
        ' When the text is too long, the rightmost nEA characters are kept; that is how drSTR and
        ' STRZERO drop their excess padding.
        If LEN(cTEXT) > nEA Then Return drRIGHT(cTEXT, nEA)
        Return cTEXT.PadLeft(nEA)
    End Function
    Public Function PADL(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Return RSPACE(cTEXT, nEA)
    End Function

    ' PADC 문자열을 중앙으로 붙여주면 빈자리는 양쪽에 공백을 채워서 길이를 채운다.
    Public Function MSPACE(ByVal cTEXT As String, ByVal nEA As Integer) As String
        ' The left pad is half the free space, rounded down, and the line is then cut to nEA. "AB"
        ' in 5 becomes " AB  ".
        Dim nLen As Integer = LEN(cTEXT)
        If nLen = 0 Then Return SPACE(nEA)
        ' With text longer than nEA, the half-difference is negative, so SPACE yields "" and the
        ' text is simply cut to its first nEA characters.
        Return Left(SPACE(Int((nEA - nLen) / 2)) + cTEXT + SPACE(nEA), nEA)
    End Function
    Public Function PADC(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Return MSPACE(cTEXT, nEA)
    End Function

    ' 문자열 왼쪽부터 문자열의 길이만큼
    Public Function drLEFT(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Return SUBS(cTEXT, 1, nEA)
    End Function

    ' 문자열 오른쪽부터 문자열의 길이만큼
    Public Function drRIGHT(ByVal cTEXT As String, ByVal nEA As Integer) As String
        ' If nEA reaches or exceeds the length, the whole string comes back. drRIGHT("ABCDE", 2)
        ' starts at 4 and returns "DE".
        If LEN(cTEXT) - nEA + 1 < 1 Then Return SUBS(cTEXT, 1, 1000000)
        Return SUBS(cTEXT, LEN(cTEXT) - nEA + 1, 1000000)
    End Function

    ' ?자리로 오른쪽정렬 숫자로 문자열로 (STR은 앞에 부호가 하나더 주어진다.)
    Public Function drSTR(ByVal nNUM As Integer, ByVal nEA As Integer) As String
        ' Str puts a leading blank before non-negative numbers, so it is trimmed and then
        ' right-justified in nEA columns with spaces.
        Return RSPACE(SPACE(nEA) & Microsoft.VisualBasic.Str(nNUM).Trim, nEA)
    End Function

    ' ?자리로 오른쪽 정렬 숫자를 문자열로 (STRZERO는 앞에 부호없이 0으로)
    Public Function STRZERO(ByVal nNUM As Integer, ByVal nEA As Integer) As String
        ' Zeros are prefixed and the rightmost nEA characters kept. STRZERO(7, 3) gives "007", and
        ' STRZERO(1234, 2) gives "34" because the excess digits are dropped.
        Return RSPACE(REPL("0", nEA) & Microsoft.VisualBasic.Str(nNUM).Trim, nEA)
    End Function

    ''' <summary>
    ''' Str always uses "." as the decimal point regardless of culture; the leading sign blank is
    ''' trimmed off.
    ''' </summary>
    Public Function PSTR(ByVal nNUM) As String
        Return Microsoft.VisualBasic.Str(nNUM).Trim
    End Function

    ' 숫자 포멧으로 부터 문자열
    Public Function TRANS(ByVal nNUM As Decimal, ByVal cPICT As String) As String
        ' The picture's original length is kept as the output width before any characters are
        ' rewritten.
        Dim nCLen As Integer = cPICT.Length
        ' Both 9 and # act as digit placeholders in this picture syntax, and they become # so the
        ' Format call can use them.
        cPICT = STRT(cPICT, "9", "#")
        Dim nPOINT As Integer = AT(".", cPICT)
        If nPOINT = 0 Then
            ' Without a dot, the last placeholder becomes 0 so that zero prints as "0" instead of
            ' nothing. "999,999" becomes "###,##0".
            cPICT = SUBS(cPICT, 1, nCLen - 1) & "0"                ' 소숫점이 없는 경우 소숫점 앞이 0으로 나오게
        Else
            ' With a dot, every placeholder after it becomes 0 to force fixed decimals. "999.99"
            ' becomes "###.00", so 0.5 formats as ".50" and is padded to "   .50".
            cPICT = SUBS(cPICT, 1, nPOINT - 1) & STRT(SUBS(cPICT, nPOINT), "#", "0") ' 소숫점이 있는 경우
        End If

        ' RSPACE keeps the rightmost nCLen characters, so a number too wide for the picture loses
        ' its leading digits.
        Return RSPACE(Microsoft.VisualBasic.Format(nNUM, cPICT), nCLen)
    End Function

    ''---------------------------------------------------------------------------
    ''  Function Name : tra                                                        
    ''  Function Way  : 금액숫자 테드리 쳐주는 함수                               
    ''  Sample        :  ?vsfile1(4) === 금액을 "*"로 처리  with vsFile1        
    ''                  vsFile1(1).EditMask = trf(vsFile1(1).tag, "999,999,999") 
    ''---------------------------------------------------------------------------
    Public Function TRA(ByVal NUM, ByVal PIC, Optional ByVal STAR = "N")

        '*-- 테드리 존재확인...
        Dim TST As Object, ASTR As Object, TT2 As Object

        ' With a blank fill code, a zero amount prints as blanks the full width of the picture.
        If STAR = " " And NUM = 0 Then     '?  공백테드리로 쳐주고 금액이 0이면 공백으로 출력
            Return REPL(STAR, LEN(PIC))
        End If

        ' TRANS supplies the right-justified text, and the rest of the function only rewrites its
        ' fractional part.
        Dim TEMP As Object = TRANS(NUM, PIC)          '?  숫자를 포맷에 맞게 바꾸어라
        TST = AT(".", TEMP)           '?  포맷에 맞게 바꾼 후 "."이 존재하나요

        If TST = 0 Then
            Return TEMP               '?  소숫점이 없으면 그냥 돌려주세요
        Else

            '?  소숫점이 존재하는 경우
            ASTR = SUBS(TEMP, 1, TST)        '?  소숫점 이전....
            ' With "*", the padding blanks before the decimal point become asterisks.
            If STAR = "*" Then
                ASTR = STRTRAN(ASTR, " ", "*")  '?  *을 ""으로 바꾸세요.
            End If

            ' TT2 is the digit run after the point, and the point itself stays at the end of ASTR.
            TT2 = SUBS(TEMP, TST + 1)

            Dim t3 As Object = LEN(TT2)

            Dim k As Integer
            Dim APOIN As Object = ""   '?  소숫점 이후 공백

            ' Trailing-zero suppression runs only when the picture has no "%" and the Config
            ' setting is 1 or more.
            If AT("%", PIC) = 0 And t3 > 0 And _
               (Config.cfgTRA_ZERO >= 1) Then '? 소숫점이 있는 경우 이후 "0"있을 경우 
                ' Each trailing zero removed from TT2 adds one blank to APOIN, so the total width
                ' never changes. "  12.50" becomes "  12.5 ".
                For k = t3 To 1 Step -1
                    If SUBS(TT2, k, 1) <> "0" Then Exit For
                    TT2 = SUBS(TT2, 1, k - 1)
                    APOIN = APOIN + " "
                Next k
                ' In mode 2 an all-zero fraction also blanks the point. "  12.00" becomes "  12"
                ' followed by three spaces, still the same width.
                If Config.cfgTRA_ZERO = 2 And Val(TT2) = 0 Then
                    ASTR = Left(ASTR, LEN(ASTR) - 1) & " "
                End If

            End If

            ' The integer part, the remaining decimals and the compensating blanks are joined back
            ' together.
            Return ASTR + TT2 + APOIN    '?  소숫점 이후.....
        End If

    End Function

    '----------------------------------------------------------------------------
    '  Function Name : trg                                                         
    '  Function Way  : 금액숫자 테드리 쳐주는 함수                                
    '  Sample        :  ?vsfile1(4) === 금액을 "*"로 처리  with vsFile1         
    '                   vsFile1(1).EditMask = trf(vsFile1(1).tag, "999,999,999")  
    '  RETURN TYPE   : Object  
    '-----------------------------------------------------------------------------
    Public Function TRG(ByVal NUM, ByVal PIC, Optional ByVal STAR = "N")
        ' A Config value of 0 means amounts have no decimals, so the picture is used as given.
        If Config.svGUMSOSU = 0 Then
            Return TRA(NUM, PIC, STAR)
        End If
        ' Appending ".99" and then taking the rightmost LEN(PIC) characters adds two decimals
        ' without widening the field, by dropping three characters from the left.
        Dim gTEMP As String = PIC + ".99"   ' 소숫점둘째자리
        Dim cGPIC
        cGPIC = Right(gTEMP, LEN(PIC))
        ' A leading comma left behind by that cut becomes a digit. "999,999,999" becomes
        ' ",999,999.99" and then "9999,999.99".
        If Left(cGPIC, 1) = "," Then   ' 처음 ,일 경우
            cGPIC = "9" & SUBS(cGPIC, 2)
        End If
        Return TRA(NUM, cGPIC, STAR)

    End Function

    ' 금액소숫점나타별로 바꾸어 주기
    Public Function GUMPIC(ByVal PIC)
        Dim gTEMP As String
        Dim cGPIC

        ' Returns the same amount picture TRG would pass to TRA, so input masks and printed output
        ' agree.
        If Config.svGUMSOSU = 0 Then
            Return PIC
        End If

        gTEMP = PIC + ".99"   ' 소숫점둘째자리
        ' The same width-preserving cut as TRG: three leading characters give way to ".99".
        cGPIC = Right(gTEMP, LEN(PIC))
        If Left(cGPIC, 1) = "," Then   ' 처음 ,일 경우
            cGPIC = "9" & SUBS(cGPIC, 2)
        End If
        Return cGPIC

    End Function
    '-----------------------------------------------------------------------------------------------
    '배열관련
    ' 배열길이
    Public Function LEN(ByVal array As Array) As Integer
        ' GetUpperBound(0)+1 is the size of the first dimension, that is, the row count of a
        ' two-dimensional array.
        Return array.GetUpperBound(0) + 1
    End Function

    ''' <summary>
    ''' Appends one element to a one-dimensional array, or one row of values to a two-dimensional
    ''' array. The caller's variable is replaced through ByRef.
    ''' </summary>
    Public Function AADD(ByRef mArray As Object, ByVal ParamArray Args() As Object)
        Dim nIdx1Len As Object
        Dim nXXX As Object
        Dim nYYY As Object
        Dim nLenX As Object
        Dim nLenY As Object
        Dim cTT1(,) As Object
        ' A single argument means a one-dimensional append; two or more mean a new row. A rank
        ' mismatch shows a message and then End terminates the whole application.
        If Args.Length = 1 Then       ' 1차원
            If mArray.rank <> 1 Then
                util.QOUT("2차원배열에 맞는 인수갯수:" & Args.Length & "가 아닙니다")
                End
            End If
            nIdx1Len = mArray.length
            ' ReDim Preserve grows the array by one slot, so each call reallocates and copies.
            ReDim Preserve mArray(nIdx1Len)
            mArray(nIdx1Len) = Args(0)
        Else
            If mArray.rank <> 2 Then
                util.QOUT("1차원배열 맞는 인수갯수:" & Args.Length & "가 아닙니다")
                End
            End If

            ' Rows run along dimension 0, which ReDim Preserve cannot enlarge, so a new array is
            ' built and filled by hand.
            nLenX = mArray.GetUpperBound(0)
            nLenY = mArray.GetUpperBound(1)
            ' An upper bound of -1 marks an array with no rows yet, and the column count is then
            ' taken from the argument count.
            If nLenX = -1 Then      ' 최초인 경우
                nLenY = Args.Length - 1
            End If
            ' Every later row must supply exactly one value per existing column; otherwise the
            ' application ends.
            If nLenY > 0 And (nLenY + 1 <> Args.Length) Then
                util.QOUT("2차원배열의 열수:" & (nLenY + 1) & " 와 인수갯수:" & (Args.Length) & "가 다름")
                End
            End If

            nLenX += 1
            ' Allocates one more row than before. For example, 2 rows by 3 columns become 3 rows
            ' by 3 columns, with the old rows copied in first.
            ReDim cTT1(nLenX, nLenY)
            For nXXX = 0 To nLenX - 1
                For nYYY = 0 To nLenY
                    cTT1(nXXX, nYYY) = mArray(nXXX, nYYY)
                Next nYYY
            Next nXXX
            For nYYY = 0 To nLenY
                cTT1(nLenX, nYYY) = Args((nYYY))
            Next nYYY

            ' The new array replaces the caller's reference, and the old one is left behind.
            mArray = cTT1

        End If
    End Function

    ''' <summary>
    ''' Creates nEA+1 slots, indices 0 to nEA, each holding Nothing; the elements are themselves of
    ''' type Array.
    ''' </summary>
    Public Function drARRAY(ByVal nEA As Integer) As Array
        Dim nAry(nEA) As Array
        Return nAry
    End Function

    ''' <summary>
    ''' Two dimensions sized nEA+1 by nEA2+1, with every slot Nothing.
    ''' </summary>
    Public Function drARRAY(ByVal nEA As Integer, ByVal nEA2 As Integer) As Array
        Dim nAry(nEA, nEA2) As Array
        Return nAry
    End Function

    ''' <summary>
    ''' The ParamArray is returned as it is, so MakeArray(1, 2, 3) is a three-element Object array.
    ''' </summary>
    Public Function MakeArray(ByVal ParamArray mArray() As Object) As Array
        Return mArray
    End Function

    Public Function ACLONE(ByRef mArray As Array) As Array
        ' Array.Clone is shallow, so reference elements are shared between the original and the
        ' copy.
        Dim cRtn As Array = mArray.Clone
        Return cRtn
    End Function

    ' 배열 찾기 일반배열
    Public Function PSCAN(ByVal cSEAR As Object, ByVal ParamArray mArray As Object()) As Integer
        ' A 0-based index, -1 when absent, and matching uses Equals; this differs from the 1-based
        ' AT.
        Dim nRtn As Integer = Array.IndexOf(mArray, cSEAR)
        Return nRtn
    End Function
    ''' <summary>
    ''' Same search as PSCAN, but on an existing array passed in rather than a list of arguments.
    ''' </summary>
    Public Function ASCAN(ByRef mArray As Object, ByVal cSEAR As Object) As Integer
        Dim nRtn As Integer = Array.IndexOf(mArray, cSEAR)
        Return nRtn
    End Function

    Public Function StrASCAN(ByVal mArray As String(), ByVal cSEAR As String) As Integer
        Dim nRtn As Integer = Array.IndexOf(mArray, cSEAR)
        Return nRtn
    End Function
    ' 배열 정렬
    Public Function ASORT(ByRef mArray As Array)
        Array.Sort(mArray)
    End Function

    ' 배열 desc 정렬
    Public Function ZSORT(ByRef mArray As Array)
        Dim mAS As Array
        ' Sorts ascending in place, then writes the elements back in reverse from a copy. {3,1,2}
        ' becomes {1,2,3} and then {3,2,1}.
        Array.Sort(mArray)
        ' The copy is needed because overwriting in place would read slots already rewritten.
        mAS = mArray.Clone

        Dim XXX As Integer
        Dim nLEN As Integer = LEN(mArray)
        For XXX = 0 To nLEN - 1
            mArray(XXX) = mAS(nLEN - XXX - 1)
        Next XXX
    End Function

    ' 배열수 조정
    Public Function ASIZE(ByRef mArray, ByVal nEA)
        ' nEA is the new upper bound, so the array ends up with nEA+1 elements and keeps the old
        ' contents that still fit.
        ReDim Preserve mArray(nEA)
    End Function

    ' 배열에 주어진 위치의 데이타를 삭제하면 그 다음단계의 데이타를 끌어올려주어야 하며, 그리고 전체배열크기를 1감소
    Public Function ADEL(ByRef mArray, ByVal nPOSI)
        ' Positions are 0-based, and removing one shifts the later elements down. Deleting 1 from
        ' {a,b,c} gives {a,c}.
        Dim nLen As Integer = LEN(mArray)
        Dim nXXX As Integer
        For nXXX = nPOSI To nLen - 2
            mArray(nXXX) = mArray(nXXX + 1)
        Next nXXX
        ' Shrinks to nLen-1 elements, dropping the duplicate that the shift leaves in the last
        ' slot.
        ReDim Preserve mArray(nLen - 2)
    End Function

    ' 배열에 주어진 위치에서 전체배열 크기를 하나 증가시킨 다음 그 이하의 행의 데이타를 한정씩 이동
    Public Function AINS(ByRef mArray, ByVal nPOSI)
        Dim nLen As Integer = LEN(mArray)
        Dim nXXX As Integer

        ' Grows by one slot first so that the shift loses nothing.
        ReDim Preserve mArray(nLen)
        ' Walks from the end back to nPOSI so no element is overwritten before it is moved.
        ' Inserting at 1 in {a,b,c} gives {a,Nothing,b,c}.
        For nXXX = nLen - 1 To nPOSI Step -1
            mArray(nXXX + 1) = mArray(nXXX)
        Next nXXX
        mArray(nPOSI) = Nothing
    End Function

    ' 배열요소를 한꺼번에 채우기
    Public Function AFILL(ByRef mArray, ByVal VALUE)
        ' Overwrites every slot with the same value; reference types end up sharing one object.
        Dim nLen As Integer = LEN(mArray)
        Dim nXXX As Integer
        For nXXX = 0 To nLen - 1
            mArray(nXXX) = VALUE
        Next nXXX
    End Function


    '-----------------------------------------------------------------------------------------------
    ' FILE관련
    ' dir()함수 유사
    Public Function ADIR(ByVal cPathFile As String, Optional apFILE As System.IO.FileInfo = Nothing) As Integer
        ' Counts the files that match a path with wildcards, such as "dir\*.txt", by splitting at
        ' the last backslash.
        Dim cPATH As String = ""
        Dim nPOSI As Integer = RAT("\", cPathFile)
        Dim cFILE As String = ""
        Dim cR As System.IO.FileInfo()
        ' Without a backslash, the pattern is searched in a fixed default folder.
        If nPOSI = 0 Then
            cPATH = "c:\dr"
        Else
            cPATH = SUBS(cPATHFILE, 1, nPOSI - 1)
        End If
        cFILE = SUBS(cPATHFILE, nPOSI + 1, 1000000)

        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(cPATH)

        ' GetFiles treats cFILE as a search pattern; a folder that does not exist raises
        ' DirectoryNotFoundException.
        cR = di.GetFiles(cFILE)
        Return LEN(cR)
    End Function

    ' 절대값
    Public Function ABS(ByVal value) As Decimal
        ' Math.Abs is picked at run time from the argument's type, and the result is returned as
        ' Decimal.
        Return System.Math.Abs(value)
    End Function

    ' 숫자로만 되어 있나 확인
    Public Function ISDIGIT(ByVal value As String) As Boolean
        ' IsNumeric also accepts signs, a decimal point and surrounding spaces, so "-1.5" returns
        ' True.
        Return IsNumeric(value)
    End Function

    Public Function ROUND(ByVal nNUM As Decimal, ByVal nPOSI As Integer) As Decimal
        ' Math.Round with no mode rounds midpoints to the even digit, so ROUND(2.5, 0) is 2 and
        ' ROUND(3.5, 0) is 4.
        Return System.Math.Round(nNUM, nPOSI)
    End Function

    Public Function drMOD(ByVal nNUM1, ByVal nNUM2) As Integer
        ' A zero divisor returns 0 instead of raising DivideByZeroException.
        If nNUM2 = 0 Then
            Return 0
        End If
        ' The sign of the result follows the dividend, so -7 Mod 3 is -1.
        Return nNUM1 Mod nNUM2
    End Function

    ' 오늘날짜 알고 싶으면 sysdate() 사용    Now => oracle에서 시간까지..
    Public Function drDATE() As Date           ' DATE()값리턴
        ' Today carries no time part: the value is midnight of the current date.
        Return Today
    End Function

    ' 몇일
    Public Function DAY(ByVal mDATE As Date) As Integer
        Return mDATE.Day
    End Function

    ' 몇개월
    Public Function MONTH(ByVal mDATE As Date) As Integer
        Return mDATE.Month
    End Function

    ' 몇년
    Public Function YEAR(ByVal mDATE As Date) As Integer
        Return mDATE.Year
    End Function

    ' 현재 시간(문자열)
    Public Function TIME() As String
        ' The format returns the hour, minutes and seconds of the current moment as text.
        Return Microsoft.VisualBasic.Format(Now(), "HH:mm:ss")
    End Function

    ' 시간문자열을 리턴
    Public Function ToTIME(ByVal nSEC As Integer) As String
        ' The division gives a fraction and Int floors it. 3725 seconds gives 1 hour with 125
        ' remaining, then 2 minutes and 5 seconds, shown as " 1:02:05".
        Dim nHOUR As Integer = INT(nSEC / 3600)
        nSEC = nSEC - nHOUR * 3600
        Dim nMIN As Integer = INT(nSEC / 60)
        nSEC = nSEC - nMIN * 60
        Return drSTR(nHOUR, 2) & ":" & STRZERO(nMIN, 2) & ":" & STRZERO(nSEC, 2)
    End Function

    'DATE -> DATE의 초(seconds)로 변환후 초를 리턴, DATE의 요일리턴.
    Public Function ToSECOND(ByVal mDATE As Date) As Integer
        ' Seconds since midnight, with the date part ignored, in the range 0 to 86399.
        Return (mDATE.Hour * 3600) + (mDATE.Minute * 60) + mDATE.Second
    End Function

    ' DATE->날짜문자열  (10) "05-09-01" "05.09.01" "050901"
    Public Function DTOC(ByVal mDATE As Date) As String
        ' Two-digit year with dots; CTOC and CTOC4 turn the dots into dashes.
        Return mDATE.ToString("yy.MM.dd")
    End Function

    Public Function DTOC4(ByVal mDATE As Date) As String
        Return Microsoft.VisualBasic.Format(mDATE, "yyyy.MM.dd")
    End Function
    Public Function DTOS(ByVal mDATE As Date) As String
        Return Microsoft.VisualBasic.Format(mDATE, "yyyyMMdd")
    End Function

    ' "05-09-01" --> DATE
    Public Function CTOC(ByVal mDATE As String) As String
        Dim cRtn As String
        Dim mRDate As Date
        ' The conversion follows the current culture's date parsing.
        Try
            mRDate = CType(mDATE, Date)
        Catch ex As Exception
            ' An unparsable string does not raise an error; it yields a fixed fallback in the same
            ' dashed layout.
            cRtn = "90-01-01"
            Return cRtn
        End Try

        ' A parsed date comes back in "yy-MM-dd" form.
        Return STRTRAN(DTOC(mRDate), ".", "-")
    End Function

    Public Function CTOC4(ByVal mDATE As String) As String
        Dim cRtn As String
        Dim mRDate As Date
        Try
            mRDate = CType(mDATE, Date)
        Catch ex As Exception
            ' The four-digit counterpart of the CTOC fallback, returned when parsing fails.
            cRtn = "1900-01-01"
            Return cRtn
        End Try
        Return STRTRAN(DTOC4(mRDate), ".", "-")
    End Function

    ' "05-09-01" --> DATE
    Public Function CTOD(ByVal mDATE As String) As Date
        ' Unlike CTOC, a string that cannot be parsed raises InvalidCastException here.
        Return CType(mDATE, Date)
    End Function

    '문자날짜의 달의 말일을 출력    eEND_DAY = ENDDAY(FIDATE)
    Public Function ENDDAY(ByVal pDATE As String) As String
        Dim gFI_DATE As Date = CDate(pDATE)
        ' Rebuilds the date on the last day of its own month, with LASTDAY allowing for leap
        ' years.
        gFI_DATE = New Date(YEAR(gFI_DATE), MONTH(gFI_DATE), LASTDAY(gFI_DATE))
        Return DTOC(gFI_DATE)
    End Function

    ' 월의 마지막날 : LASTDAY(DATE) --> 31
    Public Function LASTDAY(ByVal pDATE As Date) As Integer
        ' DaysInMonth handles leap years, so February gives 28 or 29.
        Return DateTime.DaysInMonth(pDATE.Year, pDATE.Month)
    End Function

    ' -- 요일리턴 CDOW(DATE)
    Public Function YOIL(ByVal dDAY As Date) As String
        ' DayOfWeek counts Sunday as 0, so the +1 converts it to the 1-based SUBS position within
        ' a weekday string that begins with Sunday.
        Return SUBS("일월화수목금토", dDAY.DayOfWeek + 1, 1)
    End Function

    ' -- 요일번호리턴 (일요일 = 1)
    Public Function DOW(ByVal dDAY As Date) As Integer
        ' Sunday is 1 and Saturday is 7.
        Return dDAY.DayOfWeek + 1
    End Function

    ' 년도 4자리 날짜 수정
    Public Function nYY4(ByVal cYY As String) As Integer
        ' Only the first two characters are read and compared as text, not as numbers.
        cYY = Left(cYY, 2)
        ' "90" or below is treated as the 2000s and offset by 100. "05" gives 105, while "95"
        ' stays 95.
        If cYY <= "90" Then
            Return 100 + Val(cYY)
        Else                                        ' 날자 1자리인경우
            Return Val(cYY)
        End If
    End Function
    ''' <summary>
    ''' Reverses nYY4: 105 gives "05", 95 gives "95", and a negative value is shifted up by 100.
    ''' </summary>
    Public Function cYY4(ByVal nYY As Integer) As String
        If nYY >= 100 Then
            Return STRZERO(nYY - 100, 2)
        ElseIf nYY < 0 Then
            Return STRZERO(nYY + 100, 2)
        End If
        Return STRZERO(nYY, 2)
    End Function
    Public Function YEAR4(ByVal pDATE As String) As String
        ' The two leading characters are compared as text. "91" to "99" get "19", and "00" to "90"
        ' get "20".
        If drLEFT(pDATE, 2) >= "91" And drLEFT(pDATE, 2) <= "99" Then
            Return "19" & pDATE
        ElseIf drLEFT(pDATE, 2) >= "00" And drLEFT(pDATE, 2) <= "90" Then
            Return "20" & pDATE
        ElseIf Not EMPTY(drLEFT(pDATE, 2)) Then
            Return "21" & pDATE  '?년이후부터는
        End If
        ' Blank leading characters get two spaces so the result still gains two characters.
        Return "  " & pDATE
    End Function

    Public Function MONTHCH2(ByVal MMON As String, ByVal GIHO As String) As String
        Dim dTEMP As Date
        ' The text is expected in year.month form; ".01" is added to make it a full date.
        dTEMP = CTOD(MMON & ".01")
        ' Any code other than "+" steps back one month; the result is formatted as "yy.MM".
        dTEMP = dTEMP.AddMonths(IIF(GIHO = "+", 1, -1))
        Return Microsoft.VisualBasic.Format(dTEMP, "yy.MM")
    End Function

    ' 입력되는 날자에 숫자를 더한 값
    Public Function ADDDATE(ByVal pDATE As Date, ByVal VALUE As Integer) As Date
        Return pDATE.AddDays(VALUE)
    End Function
    '--------------------------------------------------------------------------------------------------
    ' 조건에 만족하면 앞에 data선택 아니면 뒤에 data선택  
    Public Function IIF(ByVal condI, ByVal eTRUE, ByVal eFALSE)
        ' Unlike the If operator, both eTRUE and eFALSE are evaluated before the call, so neither
        ' may be an expression that fails.
        Return If(condI, eTRUE, eFALSE)
    End Function

    Public Function drFILE(ByVal cPathFile As String)
        Dim cR As New System.IO.FileInfo(cPathFile)
        If cR.Exists Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True means the file existed and was deleted; a missing file gives False without an error.
    ''' </summary>
    Public Function FERASE(ByVal cPathFile As String)
        Dim cR As New System.IO.FileInfo(cPathFile)
        If cR.Exists Then
            cR.Delete()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' "DATE" and "TIME" both return the creation time, and any other code returns the size.
    ''' </summary>
    Public Function FAT(ByVal cPathFile As String, ByVal cWORK As String)
        Dim cR As New System.IO.FileInfo(cPathFile)
        If cR.Exists Then
            If cWORK = "SIZE" Then
                Return cR.Length
            ElseIf cWORK = "DATE" Then
                Return cR.CreationTime
            ElseIf cWORK = "TIME" Then
                Return cR.CreationTime
            End If
            Return cR.Length
        Else
            ' For a missing file, size and unknown codes give 0, and the date codes give "".
            If cWORK = "SIZE" Then
                Return 0
            ElseIf cWORK = "DATE" Then
                Return ""
            ElseIf cWORK = "TIME" Then
                Return ""
            End If
            Return 0
        End If

    End Function

    '-----------------------------------------------------------------------------------------------
    'FUNCTION   :주민번호..사업자번호 체크
    'CREATE     :2010-04-29
    Public Function AUTOIDCHECK(ByVal IDSTR)
        ' A dash in position 4 selects the business-number check; anything else is checked as a
        ' resident number.
        If Not EMPTY(IDSTR) Then
            If SUBS(IDSTR, 4, 1) = "-" Then
                IDCHECK("SAUP", IDSTR)
            Else
                IDCHECK("JUMIN", IDSTR)
            End If
        End If
        ' Always returns True; a failed check is reported only through the message box.
        Return True
    End Function

    Public Function IDCHECK(ByVal WORK, ByVal IDSTR)
        ' Blank input skips checking altogether.
        If EMPTY(IDSTR) Then    ' 데이타가 없는 경우는 체크 하지 않음  
            Return True
        End If
        If WORK = "SAUP" Then
            If Not SAUPCHK(IDSTR) Then
                MSGINFO("사업자등록번호가 틀렸습니다.")
            End If
        Else
            If Not JUMINCHK(IDSTR) Then
                MSGINFO("주민등록번호가 틀렸습니다.")
            End If
        End If
        ' Always returns True whatever the check found, so callers learn nothing from the result.
        Return True
    End Function

    '-----------------------------------------------------------------------------------------------
    'FUNCTION   :주민번호 유효성 체크
    'CREATE     :2010-04-29
    '-----------------------------------------------------------------------------------------------
    '  4. 고 유 번 호 : 법적인 공식은 없고 단지 내부관리용으로 사용한다. 
    '                   주민등록의 세대주 이름을 고유번호로 사용하되 동명이인의 경우
    '                   일련번호인 네번째 항목만 다른 숫자가 사용된다.

    ' 참고) 주민등록정보의 출생연월(6)+지역코드(2)+일련번호(4)=주민등록번호(13)


    '7. 출생지 코드 : 다음의 지역별 코드로 출생지를 구분한다.
    '                   0 서울특별시      1 부 산 시      2 인 천 시
    '                   3 대 구 시      5 광 주 시      7 대 전 시
    '                   6 경 기 도      1 강 원 도      3 충 청 북 도
    '                   5 충 청 남 도      7 전 라 북 도      9 전 라 남 도
    '                   1 경 상 북 도      3 경 상 남 도      5 제       주
    '                   7 미       분 (기타 및 불확실한 경우)
    '                   ※ 부산기호는 1984년 이전 출생자에 대한 출생지역별 지역연호임
    '                      이후 출생자부터는 다음과 같다.
    '                      1 경 상 남 도      3 불확실한 경우   4 전 라 남 도
    '                      5 경 상 북 도      6 제       주      7 전 라 북 도
    '                      8 강 원 도         9 경       기      0 충 청 북 도
    '                   ※ 1990년 10.1 이후 다음과 같이 변경
    '                      1 경 상 남 도      3 불확실한 경우   4 강 원 도
    '                      5 경 상 북 도      6 제       주      7 전 라 북 도
    '                      8 전 라 남 도      9 경       기      0 충 청 북 도

    ' 주민등록, 법인등록, 외국인번호 확인
    Public Function juminchk(ByVal IDno As String) As Boolean
        Dim nCnt As Integer
        ' These are the weights applied to the first 12 digits in order.
        Dim gBUN As String = "234567892345"
        Dim nCHK As Integer = 0
        nCnt = 0
        Dim gBH As Integer
        Dim cT As String = ""
        ' 숫자만 구분해서 읽기 
        For gBH = 1 To LEN(IDno)
            ' Every non-digit is discarded, so dashes and spaces are allowed anywhere in the
            ' input.
            If IsNumeric(SUBS(IDno, gBH, 1)) Then
                cT &= SUBS(IDno, gBH, 1)
            End If
        Next gBH
        IDno = cT

        ' Exactly 13 digits must remain after stripping.
        If LEN(IDno) <> 13 Then Return False   ' 주민등록번호 길이가 13이 아니면
        For nCnt = 1 To 12
            nCHK += Val(SUBS(IDno, nCnt, 1)) * Val(SUBS(gBUN, nCnt, 1))
        Next nCnt
        ' The check value is 11 minus the weighted sum mod 11. A sum of 100 leaves 1, giving 10.
        nCHK = 11 - drMOD(nCHK, 11)
        ' Two-digit results fold to one digit: 10 becomes 0 and 11 becomes 1. The sum of 100 above
        ' therefore expects 0.
        If nCHK = 10 Then
            nCHK = 0
        ElseIf nCHK = 11 Then
            nCHK = 1
        End If
        ' The input is valid when the 13th digit equals the computed check value.
        Return Val(SUBS(IDno, 13, 1)) = nCHK
    End Function

    ' 사업자번호 체크
    Public Function SAUPCHK(ByVal cSaup)
        Dim nTot As Integer = 0
        Dim XXX As Integer
        Dim aVALUE(10)
        Dim aHOS(9)
        Dim gHO As Object
        ' Dashes are removed before the digits are read by position.
        cSaup = STRT(cSaup, "-")      ' "-" 빼고..
        Dim gREMA As Object

        '3131.31 =>  값, 배열의 수
        For XXX = 1 To 10
            ' The digits are stored 1-based in aVALUE(1..10). Missing or non-digit characters give
            ' 0 through Val.
            aVALUE(XXX) = Val(SUBS(cSaup, XXX, 1))   ' 10자리 수가 넘어오면...
        Next XXX


        aHOS(1) = 1
        aHOS(2) = 3
        aHOS(3) = 7
        aHOS(4) = 1
        aHOS(5) = 3
        aHOS(6) = 7
        aHOS(7) = 1
        aHOS(8) = 3
        aHOS(9) = 5
        ' The first nine digits are multiplied by their weights and summed.
        For XXX = 1 To 9
            nTot = nTot + aVALUE(XXX) * aHOS(XXX)
        Next XXX
        ' The ninth digit counts again through the tens of its product with 5. A ninth digit of 7
        ' gives 35, which adds 3.
        nTot = nTot + INT((aVALUE(9) * 5) / 10)

        gREMA = drMOD(nTot, 10)     ' 나머지 구하기 

        ' The check digit is 10 minus the last digit of the total, and 0 when that digit is
        ' already 0.
        If gREMA = 0 Then
            gHO = 0
        Else
            gHO = 10 - gREMA
        End If
        ' The number is valid only when the 10th digit equals the computed check digit.
        If gHO = aVALUE(10) Then Return True
        Return False
    End Function

    '-----------------------------------------------------------------------------------------------
    'FUNCTION   :숫자를... => 금액 한글로 바꾸기
    Public Function HAN_WON(ByVal pNUM As Integer) As String
        Dim hSU As String
        Dim hLEN As Object
        Dim nSignCnt As Object
        Dim nXXX As Integer
        Dim nYYY As Integer
        Dim nPOSI As Integer
        Dim nVAL As Object
        Dim hAMT As Object
        Dim nCheck As Object

        ' Positions 1 to 9 of this string hold the words for the digits 1 to 9, indexed directly
        ' by the digit's value.
        hSU = "일이삼사오육칠팔구"
        hAMT = PSTR(pNUM)
        hLEN = LEN(hAMT)
        ' The number is left-padded with zeros to 12 characters, three groups of four. An Integer
        ' has at most ten digits, so the padding always fits.
        hAMT = REPL("0", 12) + hAMT
        hAMT = drRIGHT(hAMT, 12)

        nVAL = ""
        ' Group 1 is followed by 억 and group 2 by 만. Group 3 is the units and has no group word.
        For nYYY = 1 To 3
            nCheck = False
            For nXXX = 1 To 4
                nPOSI = (nYYY - 1) * 4 + nXXX
                ' Only positions inside the original digit count are spelled out, so padding zeros
                ' never produce words.
                If 12 - nPOSI < hLEN Then
                    nSignCnt = SUBS(hAMT, nPOSI, 1)
                    If nSignCnt <> "0" Then
                        ' Zero digits are skipped entirely, and a 1 is written out as well. 12050
                        ' becomes 일만이천오십원정.
                        nSignCnt = SUBS(hSU, Val(nSignCnt), 1)
                        Select Case nXXX
                            Case 1
                                nVAL += nSignCnt + "천"
                            Case 2
                                nVAL += nSignCnt + "백"
                            Case 3
                                nVAL += nSignCnt + "십"
                            Case 4
                                nVAL += nSignCnt
                        End Select
                        nCheck = True
                    End If
                End If
            Next nXXX
            ' A group word is added only when the group held a nonzero digit, so 100000000 gives
            ' 일억 with no 만.
            If nCheck Then
                Select Case nYYY
                    Case 1
                        nVAL += "억"
                    Case 2
                        nVAL += "만"
                End Select
                nCheck = False
            End If
        Next nYYY
        ' A zero amount produces only this closing suffix.
        nVAL += "원정"
        Return nVAL
    End Function


    Public Function is64bit() As Boolean
        ' Reads the operating system's architecture text through WMI.
        Dim nArch = getWMIInfo("OSArchitecture", "Win32_OperatingSystem")
        ' Any architecture text that contains "64" counts as 64-bit.
        If drAT("64", nArch) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function getWMIInfo(ByVal wmiObjectInfo As String, ByVal wmiRelativePath As String) As String
        Try
            ' This placeholder text is what comes back when the class has no instances.
            Dim cReturn As String = "Nothing!"
            ' The class is bound to the WMI class through RelativePath before any instances are
            ' listed.
            Dim managementClass As New System.Management.ManagementClass()
            Dim managementObject As New System.Management.ManagementObject()
            Dim A As String
            managementClass.Path.RelativePath = wmiRelativePath

            ' Only the first instance is read; for Win32_OperatingSystem there is normally just
            ' one.
            For Each managementObject In managementClass.GetInstances
                A = managementObject(wmiObjectInfo)
                cReturn = A
                Exit For
            Next

            Return cReturn
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function


End Module
