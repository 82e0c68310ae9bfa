Imports System.Text

''' <summary>
''' Every terminal call follows the same handle lifecycle: FDK_Creat, one FDK_Input per key/value
''' pair, FDK_Execute with a function path, FDK_OutputSimple reads, then FDK_Destroy.
''' FirstData카드승인및취소 is the main entry. It reads pCardInfo, builds parallel key and value arrays,
''' and sends them through go전송전문 or go전송전문_get_회사호출전문. Both return a two-column Key/Value
''' DataTable, which gs전문읽기 then queries to fill pCardResult and the text boxes. The 제어 helpers
''' build a message as hexadecimal text rather than raw characters, and fnData불변부생성 assembles a
''' whole message from them.
''' </summary>
Public Class FirstData


  '-----------------------------------------------------------------------------
  Dim is연결 As Boolean

  Dim s필드1 As String
  Dim s필드2 As String
  Dim s필드3 As String
  Dim s필드4 As String
  Dim s필드5 As String
  Dim s필드6 As String
  Dim s필드7 As String
  Dim s필드8 As String
  Dim s필드9 As String
  Dim s필드10 As String
  Dim s필드11 As String
  Dim s필드12 As String
  Dim s필드13 As String

  Dim is재시작 As Boolean
  Dim s상태 As String

  ''' <summary>
  ''' Input for FirstData카드승인및취소, which the caller sets before the call. That routine can rewrite
  ''' CARD_WORK in place, so the caller may read back a changed value afterwards.
  ''' </summary>
  Public pCardInfo As sCardInfo
  ''' <summary>
  ''' Filled only on the success path of FirstData카드승인및취소. The early exits return it as it stood, so
  ''' fields from before the call survive a failure.
  ''' </summary>
  Public pCardResult As sCardResult
  Public p전문 As String
  Public is테스트 As Boolean
  ''' <summary>
  ''' Chooses the work code for non-card kinds: "OK" when set, "SG" otherwise. That code is sent as
  ''' the 할부개월 value when CARD_HALBU is above zero.
  ''' </summary>
  Public is소득공제 As Boolean

  Private mdt전문 As System.Data.DataTable
  ''' <summary>
  ''' FirstData카드승인및취소 appends to tb로그 on every call and writes tb결과금액 and tb승인번호 on success, so
  ''' these must refer to live controls before it runs.
  ''' </summary>
  Private tb로그 As System.Windows.Forms.TextBox
  Private tb결과금액 As System.Windows.Forms.TextBox
  Private tb승인번호 As System.Windows.Forms.TextBox
  Private tb예비 As System.Windows.Forms.TextBox


  ''' <summary>
  ''' Sends 입력코드(i) with 입력내용(i) by index, so 입력내용 needs at least as many elements as 입력코드 or the
  ''' loop throws IndexOutOfRangeException. Returns FDK_Execute's code unchanged, where 0 means
  ''' success. Any nonzero code is shown to the user as the code plus the library's simple output.
  ''' </summary>
  Public Function 카드단말기명령실행(ByVal 입력코드() As String, ByVal 입력내용() As String, ByVal 펑션경로 As String, Optional ByVal 승인여부 As Boolean = False) As Integer
    Dim nRet, hData, i As Integer
    Dim s전문 As String

    nRet = 0
    hData = FirstDataDLL.FDK_Creat()
    i = 0
    Do While i <= 입력코드.Length - 1
      FirstDataDLL.FDK_Input(hData, 입력코드(i), 입력내용(i))
      i = i + 1
    Loop

    ' Everything staged by FDK_Input is used here. The output read below comes from the same
    ' handle, so it must happen before FDK_Destroy.
    nRet = FirstDataDLL.FDK_Execute(hData, 펑션경로)

    ' All three branches build identical text. Only the nonzero branches show it, and -1000 is
    ' treated the same as any other failure.
    If 0 = nRet Then
      s전문 = "nRet = " & nRet & vbCrLf & FirstDataDLL.FDK_OutputSimple(hData, "")
    Else
      If -1000 = nRet Then
        s전문 = "nRet = " & nRet & vbCrLf & FirstDataDLL.FDK_OutputSimple(hData, "")
        MessageBox.Show(s전문)
      Else
        s전문 = "nRet = " & nRet & vbCrLf & FirstDataDLL.FDK_OutputSimple(hData, "")
        MessageBox.Show(s전문)
      End If
    End If
    ' Released after the last FDK_OutputSimple read, because output is fetched through the handle.
    FirstDataDLL.FDK_Destroy(hData)
    Return nRet
  End Function

  ''' <summary>
  ''' Runs part_net_get_text_tag() with the single key 실거래년월일. The return code is dropped, so a
  ''' failure shows only through 카드단말기명령실행's message box.
  ''' </summary>
  Private Sub getResp(ByVal a As String)
    Dim asKey() As String = {"실거래년월일"}
    Dim asStx() As String = {a}
    Dim asFunction As String = "part_net_get_text_tag()"
    카드단말기명령실행(asKey, asStx, asFunction, False)
  End Sub

  ''' <summary>
  ''' Turns each character into the hex digits of its Asc code and joins them, at least two digits
  ''' each, with no separator. For example, "A1" gives 41 and 31, so "4131"; a tab gives "09". An
  ''' empty string returns an empty result, and Nothing throws on Data.Length.
  ''' </summary>
  Public Function 제어_변환(ByVal Data As String) As String
    Dim sm As String = ""
    Dim s1 As String
    Do While Data.Length > 0
      s1 = Hex(Asc(Data.Substring(0, 1).ToString)).PadLeft(2, "0"c)
      ' A character whose Asc value is negative comes back from Hex as eight digits starting with
      ' FFFF. Only the low four digits are kept, so every character contributes at most four hex
      ' digits.
      If s1.Length = 8 Then
        If s1.Substring(0, 4) = "FFFF" Then
          s1 = s1.Substring(4, 4)
        End If
      End If
      Data = Data.Substring(1, Data.Length - 1)
      sm = sm & s1
    Loop

    Return sm
  End Function

  ''' <summary>
  ''' Asc("#") is 35, so this always returns "23". It opens each group in the message.
  ''' </summary>
  Private Function gc제어_모임시작() As String
    Return 제어_변환("#")
  End Function

  ''' <summary>
  ''' The ASCII separators FS, GS, US and RS (0x1C, 0x1D, 0x1F, 0x1E) are returned as two-digit hex
  ''' text, matching 제어_변환's output rather than raw control characters.
  ''' </summary>
  Private Function gc제어_FS() As String
    Return "1C"
  End Function
  Private Function gc제어_GS() As String
    Return "1D"
  End Function
  Private Function gc제어_US() As String
    Return "1F"
  End Function
  Private Function gc제어_RS() As String
    Return "1E"
  End Function
  Private Function gc제어_기타1() As String
    Return ""
  End Function
  Private Function gc제어_기타2() As String
    Return ""
  End Function
  Private Function gc제어_기타3() As String
    Return ""
  End Function
  Private Function gc제어_기타4() As String
    Return ""
  End Function
  ''' <summary>
  ''' Hex-converts a, pads the result on the right to 40 characters with literal spaces (not "20"),
  ''' then prefixes "1C2". For example, "12" becomes "3132" plus 36 spaces, for 43 characters in
  ''' total. Input whose hex form is over 40 characters is not cut.
  ''' </summary>
  Private Function go제어_조합(ByVal a As String) As String
    a = 제어_변환(a).PadRight(40, " ")
    Return "1C2" & a
  End Function
  ''' <summary>
  ''' Removes every colon and trims. If the result starts with "00", the first four characters are
  ''' returned; otherwise "00" is put before the first two. For example, "00:01:05:22" becomes
  ''' "00010522" and returns "0001", while "12:30:45" returns "0012". Fewer than two characters, or
  ''' a leading "00" with fewer than four, makes Substring throw.
  ''' </summary>
  Private Function go제어_초_분_처리(ByVal a As String) As String
    '00010522 ->005222 
    Dim result As String = Replace(Replace(Replace(a, ":", ""), ":", ""), ":", "").ToString.Trim

    If result.Substring(0, 2) = "00" Then Return result.Substring(0, 4).ToString
    Return "00" & result.Substring(0, 2).ToString
  End Function
  ''' <summary>
  ''' Same steps and results as go제어_초_분_처리.
  ''' </summary>
  Private Function go제어_초_분_처리_공백제외(ByVal a As String) As String
    '00010522 ->005222 
    Dim result As String = Replace(Replace(Replace(a, ":", ""), ":", ""), ":", "").ToString.Trim

    If result.Substring(0, 2) = "00" Then Return result.Substring(0, 4).ToString
    Return "00" & result.Substring(0, 2).ToString
  End Function
  ''' <summary>
  ''' Cuts by byte count in code page 949 (ks_c_5601-1987), not by character count. The b바이트
  ''' bytes from b시작 are decoded and re-encoded. If the byte count no longer matches, the slice
  ''' takes one extra byte so that a split two-byte character is not cut. The input must hold at
  ''' least b시작 plus the returned byte count, or GetString throws. For example, "ABCDEFGHIJ" with
  ''' 0 and 8 gives "ABCDEFGH".
  ''' </summary>
  Private Function gs바이트기준자르기(ByVal a As String, ByVal b시작 As Integer, ByVal b바이트 As Integer) As String
    Dim enc As Encoding = Encoding.GetEncoding("ks_c_5601-1987")
    Dim result1() As Byte = enc.GetBytes(a)
    Dim resultStr1 As String = enc.GetString(result1, b시작, b바이트)

    Dim resultInt As Integer = enc.GetBytes(resultStr1).Length
    If b바이트 = resultInt Then
      '마지막문자가 완전한 VARCHAR2 문자일 경우
      Return enc.GetString(result1, b시작, b바이트)
    Else
      '마지막문자가 완전한VARCHAR2 문자가 아닐 경우
      '(한글이 들어오는 경우 발생)
      Return enc.GetString(result1, b시작, b바이트 + 1)
    End If
  End Function
  ''' <summary>
  ''' PadLeft never truncates, so text longer than b comes back unchanged and the field width grows.
  ''' </summary>
  Private Function gs좌측자리채우기(ByVal a As String, ByVal b As Integer) As String
    Return a.PadLeft(b, " ")
  End Function
  Private Function gs우측자리채우기(ByVal a As String, ByVal b As Integer) As String
    Return a.PadRight(b, " ")
  End Function
  ''' <summary>
  ''' With 좌우여부 True, both inner branches give the same plain formatting. Otherwise "#,###" adds
  ''' group separators and rounds away the fraction, so 1234567.5 gives "1,234,568". Zero gives an
  ''' empty string, which then pads to all spaces. Values outside the Int32 range throw in the
  ''' Convert.ToInt32 test.
  ''' </summary>
  Private Function gs숫자만(ByVal a As Decimal, ByVal b As Integer, Optional ByVal 좌우여부 As Boolean = False) As String
    If 좌우여부 = True Then
      If System.Convert.ToInt32(System.Math.Ceiling(a)) = System.Convert.ToInt32(System.Math.Truncate(a)) Then
        Return String.Format("{0}", a).PadLeft(b, " ")
      Else
        Return String.Format("{0}", a).PadLeft(b, " ")
      End If
    Else
      Return String.Format("{0:#,###}", a).PadLeft(b, " ")
    End If
  End Function
  ''' <summary>
  ''' Same formatting rules as gs숫자만, but padded on the right.
  ''' </summary>
  Private Function gs숫자만우측자리채우기(ByVal a As Decimal, ByVal b As Integer, Optional ByVal 좌우여부 As Boolean = False) As String
    If 좌우여부 = True Then
      If System.Convert.ToInt32(System.Math.Ceiling(a)) = System.Convert.ToInt32(System.Math.Truncate(a)) Then
        Return String.Format("{0}", a).PadRight(b, " ")
      Else
        Return String.Format("{0}", a).PadRight(b, " ")
      End If
    Else
      Return String.Format("{0:#,###}", a).PadRight(b, " ")
    End If
  End Function

  ''' <summary>
  ''' True rounds with Math.Round's default banker's rounding, so 2.5 gives "2". False truncates
  ''' toward zero with Fix, so -3.7 gives "-3". Results beyond the Int32 range throw
  ''' OverflowException.
  ''' </summary>
  Private Function gs숫자만문자열(ByVal a As Decimal, Optional ByVal 버림사용 As Boolean = False) As String
    If 버림사용 = True Then
      Return System.Convert.ToInt32(System.Math.Round(a)).ToString
    Else
      Return System.Convert.ToInt32(Fix(a)).ToString
    End If
  End Function
  '
  Private Function gs숫자다(ByVal a As Decimal, Optional ByVal 좌우여부 As Boolean = False) As String
    If 좌우여부 = True Then
      If System.Math.Ceiling(a) = System.Math.Truncate(a) Then
        Return String.Format("{0}", a)
      Else
        Return String.Format("{0}", a)
      End If
    Else
      Return String.Format("{0:#,###}", a)
    End If
  End Function

  Private Function gc좌측공백(ByVal a As String, ByVal b As Integer) As String
    Return gs좌측자리채우기(a, b)
  End Function
  Private Function gc우측공백(ByVal a As String, ByVal b As Integer) As String
    Return gs우측자리채우기(a, b)
  End Function
  ''' <summary>
  ''' Truncates to a whole number, then groups it. The string from gs숫자만문자열 is converted back to
  ''' Decimal on the way into gs숫자다. For example, 1234.9 gives "1234" and then "1,234", while 0
  ''' gives an empty string.
  ''' </summary>
  Private Function gc숫자자리(ByVal a As Decimal) As String
    Return gs숫자다(gs숫자만문자열(a))
  End Function
  ''' <summary>
  ''' Plain Decimal formatting keeps the fraction and any trailing scale, so 12.5 gives "12.5" with
  ''' no separators.
  ''' </summary>
  Private Function gc숫자소숫점(ByVal a As Decimal) As String
    Return gs숫자다(a, True)
  End Function
  ''' <summary>
  ''' Reads the four-row table from fnPART_NET_TRANS_1_auto by position: row 0, then 2, then 3.
  ''' Changing that table's row order changes this result. Row 2's value must be numeric text for
  ''' Hex. Hex("100") converts the string to the number 100 and yields "64". Row 0's value minus 4
  ''' is hex-converted digit by digit through 제어_변환.
  ''' </summary>
  Private Function go여신거래_자동로그_및_소득공제(Optional ByVal 금액 As String = "") As String
    Dim retDataTable As System.Data.DataTable
    Dim ret금액 As String

    If 금액 = "" Then
      retDataTable = fnPART_NET_TRANS_1_auto("로그이용")
    Else
      retDataTable = fnPART_NET_TRANS_1_auto(금액)
    End If

    ret금액 = ""
    ret금액 = ret금액 & "1858"
    ret금액 = ret금액 & "01"
    ret금액 = ret금액 & Hex(retDataTable.Rows(2)("Value")) & ""
    ret금액 = ret금액 & Hex("100") & ""
    ret금액 = ret금액 & 제어_변환(retDataTable.Rows(0)("Value") - 4)
    ret금액 = ret금액 + retDataTable.Rows(3)("Value")

    Return ret금액
  End Function

  ''' <summary>
  ''' Leading segment used by fnData불변부생성 when no 외부전문 is supplied.
  ''' </summary>
  Private Function go여신거래() As String
    Dim s1 As String

    s1 = ""
    s1 = s1 & ""
    s1 = s1 & ""
    s1 = s1 & ""
    s1 = s1 & Hex("") & ""
    s1 = s1 & 제어_변환("")
    s1 = s1 & ""
    Return s1
  End Function

  ''' <summary>
  ''' Runs part_net_trans_1 with the single input 금액 and shows a message box for every outcome,
  ''' whether success or failure. The handle's outputs go into a Key/Value table whose row order
  ''' (운영현황, 유휴시간, 호출업무, 업무진행상태) go여신거래_자동로그_및_소득공제 depends on. Exceptions are shown and then
  ''' rethrown to the caller.
  ''' </summary>
  Private Function fnPART_NET_TRANS_1_auto(ByVal 금액 As String) As System.Data.DataTable
    Dim retDataTable As System.Data.DataTable
    Dim nRET As Integer
    Dim hData As Integer

    Try
      retDataTable = New System.Data.DataTable

      nRET = 0
      hData = FirstDataDLL.FDK_Creat()

      FirstDataDLL.FDK_Input(hData, "금액", 금액)

      nRET = FirstDataDLL.FDK_Execute(hData, "part_net_trans_1")

      If nRET = 0 Then
        MsgBox("")
      ElseIf nRET = -1000 Then
        ' Within this class, -1000 is reported as the verification module failing to open or read
        ' a file.
        MsgBox("검증모듈에서 파일열기(읽기)에 실패 했습니다.")
      Else
        MsgBox("")
      End If
      retDataTable.Columns.Add(New DataColumn("Key"))
      retDataTable.Columns.Add(New DataColumn("Value"))


      retDataTable.Rows.Add(New Object() {"운영현황", FirstDataDLL.FDK_OutputSimple(hData, "going status")})
      retDataTable.Rows.Add(New Object() {"유휴시간", FirstDataDLL.FDK_OutputSimple(hData, "Freetime")})
      retDataTable.Rows.Add(New Object() {"호출업무", FirstDataDLL.FDK_OutputSimple(hData, "call down mu")})
      retDataTable.Rows.Add(New Object() {"업무진행상태", FirstDataDLL.FDK_OutputSimple(hData, "mu progress ")})

      FirstDataDLL.FDK_Destroy(hData)

      Return retDataTable

    Catch ex As Exception
      MsgBox("fnPART_NET_TRANS_1_auto" + ex.ToString())
      Throw ex
    End Try

  End Function

  ''' <summary>
  ''' Stages three integers as text plus a date string, runs part_net_trans_1, and reports the
  ''' result only through a message box. Nothing is returned, so callers cannot branch on the
  ''' outcome.
  ''' </summary>
  Private Sub 전송전문조립준비(ByVal a As Integer, ByVal a1 As Integer, ByVal a2 As Integer, ByVal a3 As String)
    Dim nRET As Integer, hData As Integer

    Try
      nRET = 0

      hData = FirstDataDLL.FDK_Creat()
      FirstDataDLL.FDK_Input(hData, "모임카드전문길이", CStr(a))
      FirstDataDLL.FDK_Input(hData, "승인취소구분", CStr(a1))
      FirstDataDLL.FDK_Input(hData, "계약번호", CStr(a2))
      FirstDataDLL.FDK_Input(hData, "카드실거래년월일조회", a3)


      nRET = FirstDataDLL.FDK_Execute(hData, "part_net_trans_1")


      Select Case nRET
        Case 0
          MsgBox("펑션 수행 성공")
        Case -1000
          MsgBox("에러 ")
        Case Else
          MsgBox("")
      End Select

      FirstDataDLL.FDK_Destroy(hData)
    Catch ex As Exception
      MsgBox("전송전문셋업(승인/취소)" + ex.ToString())
      Throw ex
    End Try


  End Sub

  ''' <summary>
  ''' Sends each 입력코드(i)/입력값(i) pair, executes 실행코드, and returns a Key/Value table whose first row
  ''' holds "nRet = " plus the return code. The table is built even when execution fails, so callers
  ''' must check the rows rather than rely on an exception.
  ''' </summary>
  Private Function go전송전문(ByVal 입력코드() As String, ByVal 입력값() As String, ByVal 실행코드 As String) As System.Data.DataTable
    Dim retDatatable As System.Data.DataTable
    Dim nRet, hData, i As Integer
    Dim 에러내용 As String

    retDatatable = New System.Data.DataTable

    nRet = 0
    hData = FirstDataDLL.FDK_Creat()

    입력값(0) = util.STRT(VatUtil.sv공급자대체("", "", "", True, 0), "사업자번호", "")

    i = 0
    Do While i <= 입력코드.Length - 1
      FirstDataDLL.FDK_Input(hData, 입력코드(i), 입력값(i))
      i = i + 1
    Loop
    nRet = FirstDataDLL.FDK_Execute(hData, 실행코드)

    If 0 = nRet Then
      에러내용 = "nRet = " & nRet
    Else
      If -1000 = nRet Then
        에러내용 = "nRet = " & nRet
      Else
        에러내용 = "nRet = " & nRet
      End If
    End If


    retDatatable.Columns.Add(New DataColumn("Key"))
    retDatatable.Columns.Add(New DataColumn("Value"))


    ' Rows are read by their Key text through gs전문읽기, so these key names are the lookup contract
    ' for callers.
    retDatatable.Rows.Add(New Object() {"에러내용", 에러내용})
    retDatatable.Rows.Add(New Object() {"응답코드", FirstDataDLL.FDK_OutputSimple(hData, "응답코드")})
    retDatatable.Rows.Add(New Object() {"전문코드", FirstDataDLL.FDK_OutputSimple(hData, "part_code")})
    retDatatable.Rows.Add(New Object() {"전송전문", FirstDataDLL.FDK_OutputSimple(hData, "data_setup_etc_part")})
    retDatatable.Rows.Add(New Object() {"약식응답전문", FirstDataDLL.FDK_OutputSimple(hData, "briefformatresponse")})
    retDatatable.Rows.Add(New Object() {"정식응답전문", FirstDataDLL.FDK_OutputSimple(hData, "formatresponse")})
    retDatatable.Rows.Add(New Object() {"제어응답전문RESPDATA", FirstDataDLL.FDK_OutputSimple(hData, "제어응답전문RESPDATA")})
    retDatatable.Rows.Add(New Object() {"전처리결과RESPDATA", FirstDataDLL.FDK_OutputSimple(hData, "전처리결과RESPDATA")})
    retDatatable.Rows.Add(New Object() {"자동로그", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})

    FirstDataDLL.FDK_Destroy(hData)

    Return retDatatable
  End Function
  '
  Private Function go전송전문_get_회사호출전문(ByVal 입력코드() As String, ByVal 입력값() As String, ByVal 실행코드 As String) As System.Data.DataTable
    ' Works like go전송전문 but leaves 입력값 untouched and reads a different set of outputs. Its key
    ' names (전문, 거래일자, 총금액, 카드번호 and so on) are what a caller can look up.
    Dim retDatatable As System.Data.DataTable
    Dim nRet, hData, i As Integer

    Dim 에러내용 As String

    retDatatable = New System.Data.DataTable


    nRet = 0
    hData = FirstDataDLL.FDK_Creat()


    i = 0
    Do While i <= 입력코드.Length - 1
      FirstDataDLL.FDK_Input(hData, 입력코드(i), 입력값(i))
      i = i + 1
    Loop

    nRet = FirstDataDLL.FDK_Execute(hData, 실행코드)

    If 0 = nRet Then
      에러내용 = "nRet = " & nRet
    Else
      If -1000 = nRet Then
        에러내용 = "nRet = " & nRet
      Else
        에러내용 = "nRet = " & nRet
      End If
    End If


    retDatatable.Columns.Add(New DataColumn("Key"))
    retDatatable.Columns.Add(New DataColumn("Value"))


    retDatatable.Rows.Add(New Object() {"에러내용", 에러내용})
    retDatatable.Rows.Add(New Object() {"전문", FirstDataDLL.FDK_OutputSimple(hData, "회사호출전문")})
    retDatatable.Rows.Add(New Object() {"거래일자", FirstDataDLL.FDK_OutputSimple(hData, "거래일자")})
    retDatatable.Rows.Add(New Object() {"총금액", FirstDataDLL.FDK_OutputSimple(hData, "총금액")})
    retDatatable.Rows.Add(New Object() {"업체매핑번호", FirstDataDLL.FDK_OutputSimple(hData, "업체매핑번호")})
    retDatatable.Rows.Add(New Object() {"카드번호길이", FirstDataDLL.FDK_OutputSimple(hData, "카드번호길이")})
    retDatatable.Rows.Add(New Object() {"카드번호", FirstDataDLL.FDK_OutputSimple(hData, "카드번호")})
    retDatatable.Rows.Add(New Object() {"유효기간MMYY", FirstDataDLL.FDK_OutputSimple(hData, "유효기간MMYY")})
    retDatatable.Rows.Add(New Object() {"가맹점암호", FirstDataDLL.FDK_OutputSimple(hData, "가맹점암호")})
    retDatatable.Rows.Add(New Object() {"EDC_SERIAL", FirstDataDLL.FDK_OutputSimple(hData, "EDC_SERIAL")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})
    retDatatable.Rows.Add(New Object() {"", FirstDataDLL.FDK_OutputSimple(hData, "")})

    FirstDataDLL.FDK_Destroy(hData)

    Return retDatatable
  End Function
  '

  Private Function go테스트_소득공제() As System.Data.DataTable
    ' Returns a fixed table with the same first ten keys, in the same order, as go전송전문_get_회사호출전문,
    ' so code reading by key gets the same layout. No terminal call is made.
    Dim retDatatable As System.Data.DataTable = New System.Data.DataTable

    retDatatable.Columns.Add(New DataColumn("Key"))
    retDatatable.Columns.Add(New DataColumn("Value"))


    retDatatable.Rows.Add(New Object() {"에러내용", "good"})
    retDatatable.Rows.Add(New Object() {"전문", "1000003000110001"})
    retDatatable.Rows.Add(New Object() {"거래일자", "20134111134234"})
    retDatatable.Rows.Add(New Object() {"총금액", "총금액2"})
    retDatatable.Rows.Add(New Object() {"업체매핑번호", "1230217"})
    retDatatable.Rows.Add(New Object() {"카드번호길이", "16"})
    retDatatable.Rows.Add(New Object() {"카드번호", "1234123412341234"})
    retDatatable.Rows.Add(New Object() {"유효기간MMYY", "유효기간MMYY"})
    retDatatable.Rows.Add(New Object() {"가맹점암호", "가맹점암호"})
    retDatatable.Rows.Add(New Object() {"EDC_SERIAL", "SEL00001"})
    retDatatable.Rows.Add(New Object() {"", ""})
    retDatatable.Rows.Add(New Object() {"", ""})
    retDatatable.Rows.Add(New Object() {"", ""})
    retDatatable.Rows.Add(New Object() {"", ""})
    retDatatable.Rows.Add(New Object() {"", ""})
    retDatatable.Rows.Add(New Object() {"", ""})

    Return retDatatable
  End Function

  ''' <summary>
  ''' Builds a seven-column layout with two sample rows. The two columns added with an empty name
  ''' receive default names from the column collection, so they do not clash.
  ''' </summary>
  Private Function fnData가변부생성() As System.Data.DataTable
    Dim dt As New System.Data.DataTable

    dt.Columns.Add(New System.Data.DataColumn("Key"))
    dt.Columns.Add(New System.Data.DataColumn("Workflow_acction"))
    dt.Columns.Add(New System.Data.DataColumn("Value"))
    dt.Columns.Add(New System.Data.DataColumn("fdkacction"))
    dt.Columns.Add(New System.Data.DataColumn("desc"))
    dt.Columns.Add(New System.Data.DataColumn(""))
    dt.Columns.Add(New System.Data.DataColumn(""))

    dt.Rows.Add(New Object() {"0001", "전문수신", "yyyymmddhhnnss", "S1Tr0001", "전송요구일시", "", ""})
    dt.Rows.Add(New Object() {"0002", "전문수신", "400010", "S1Tr0002", "전송요구건수", "", ""})

    Return dt
  End Function

  ''' <summary>
  ''' Returns get_col from the first row where key_col equals key_val, or an empty string when
  ''' nothing matches. With duplicate keys, only the first match is used. key_val is inserted into
  ''' the filter without quotes or escaping, so it is parsed as filter-expression syntax. Numeric
  ''' keys such as 1 or 2 from the product loop compare against the Key column text.
  ''' </summary>
  Private Function gs전문읽기(ByVal lu_table As System.Data.DataTable, ByVal key_col As String, ByVal key_val As String, ByVal get_col As String) As String
    Dim ra() As DataRow = lu_table.Select(key_col & " = " & key_val)
    If ra.Length = 0 Then Return ""

    Return ra(0)(get_col).ToString()

  End Function

  ''' <summary>
  ''' Builds a message as hexadecimal text. It pulls header fields from dt기본 and transaction fields
  ''' from dt거래, and repeats a block for each dt상품 row. Literal parts are hex-converted with 제어_변환,
  ''' and the hex separators from gc제어_* sit between them. Optional sections are added only when
  ''' their source value is non-blank. The order of the appends is the message layout, so moving any
  ''' line changes the fields that follow. The result is a String returned as Object.
  ''' </summary>
  Private Function fnData불변부생성(ByVal dt기본 As System.Data.DataTable, ByVal dt상품 As System.Data.DataTable, ByVal dt거래 As System.Data.DataTable, Optional ByVal is식별번호 As Boolean = False, Optional ByVal 외부전문 As String = "") As Object

    Dim s전문 As String
    Dim 일시, 거래순번, 가맹점번호, 거래금액, 사업자번호, 단말기번호, 파일명, 서명, 환불사유 As String
    Dim 과세금액, 봉사료, 부가가치세, 면세금액, 정보부가내역, 통화부가내역, 사은품증정상품명 As String
    Dim 업무구분코드, 카드번호, 유효기간, 영수증번호, 원승인번호, 식별번호, 거래일자, 할부구분 As String
    Dim 전문구분, 이후사유, 물품금액, 세액, 봉사금액, 거래종류, 글로벌거래구분 As String
    Dim dt일시, dt거래일자, dt승인일자 As Date
    Dim 금액 As Decimal
    Dim 합계금액 As Decimal
    Dim 봉사료2 As Decimal

    s전문 = ""
    일시 = gs전문읽기(dt기본, "Key", "", "Value")
    거래순번 = gs전문읽기(dt기본, "Key", "", "Value")
    가맹점번호 = gs전문읽기(dt기본, "Key", "", "Value")
    거래금액 = gs전문읽기(dt기본, "Key", "", "Value")
    사업자번호 = gs전문읽기(dt기본, "Key", "", "Value")
    단말기번호 = gs전문읽기(dt기본, "Key", "", "Value")
    파일명 = gs전문읽기(dt기본, "Key", "", "Value")
    서명 = gs전문읽기(dt기본, "Key", "", "Value")
    환불사유 = gs전문읽기(dt기본, "Key", "", "Value")
    과세금액 = gs전문읽기(dt기본, "Key", "", "Value")
    봉사료 = gs전문읽기(dt기본, "Key", "", "Value")
    부가가치세 = gs전문읽기(dt기본, "Key", "", "Value")
    면세금액 = gs전문읽기(dt기본, "Key", "", "Value")
    정보부가내역 = gs전문읽기(dt기본, "Key", "", "Value")
    통화부가내역 = gs전문읽기(dt기본, "Key", "", "Value")
    사은품증정상품명 = gs전문읽기(dt기본, "Key", "", "Value")
    업무구분코드 = gs전문읽기(dt거래, "Key", "", "Value")
    카드번호 = gs전문읽기(dt거래, "Key", "", "Value")
    유효기간 = gs전문읽기(dt거래, "Key", "", "Value")
    영수증번호 = gs전문읽기(dt거래, "Key", "", "Value")
    원승인번호 = gs전문읽기(dt거래, "Key", "", "Value")
    식별번호 = gs전문읽기(dt거래, "Key", "", "Value")
    거래일자 = gs전문읽기(dt거래, "Key", "", "Value")

    If (gs전문읽기(dt거래, "Key", "", "Value").Trim() = "" Or _
     gs전문읽기(dt거래, "Key", "", "Value").Trim() = "") Then
      할부구분 = ""
    Else
      할부구분 = "" & gs전문읽기(dt거래, "Key", "", "Value") & ""
    End If

    전문구분 = gs전문읽기(dt거래, "Key", "", "Value")
    이후사유 = gs전문읽기(dt거래, "Key", "", "Value")
    물품금액 = gs전문읽기(dt거래, "Key", "", "Value")
    세액 = gs전문읽기(dt거래, "Key", "", "Value")
    봉사금액 = gs전문읽기(dt거래, "Key", "", "Value")
    거래종류 = gs전문읽기(dt거래, "Key", "", "Value")
    글로벌거래구분 = gs전문읽기(dt거래, "Key", "", "Value")

    ' With no 외부전문, go여신거래's segment leads the message. Otherwise the hex-converted 외부전문 is
    ' wrapped between RS and a run of FS and GS separators.
    If 외부전문.Trim() = "" Then
      s전문 = s전문 & go여신거래() & gc제어_FS() & gc제어_GS() & gc제어_GS()
    Else
      s전문 = s전문 & gc제어_기타3() & gc제어_기타4() & gc제어_RS() & 제어_변환(외부전문) & gc제어_FS() & gc제어_FS() & gc제어_FS() & gc제어_FS() & gc제어_GS() & gc제어_GS()
    End If

    ' Convert.ToDateTime parses with the current culture, so 일시 must be in a form that culture
    ' accepts.
    dt일시 = System.Convert.ToDateTime(일시)
    dt거래일자 = System.DateTime.ParseExact(거래일자, "", Nothing)
    ' Timestamp to the second, then 거래순번 left-padded to 21 characters and the trade date as
    ' yyyyMMdd. All of this is hex-converted together, so each padding space becomes "20". For
    ' example, 거래순번 "123" becomes 18 spaces followed by "123".
    s전문 = s전문 & 제어_변환(Format(dt일시, "yyyyMMddHHmmss") & gs좌측자리채우기(거래순번, 21) & "" & Format(dt거래일자, "yyyyMMdd")) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & 제어_변환(가맹점번호) & gc제어_GS()
    s전문 = s전문 & gc제어_모임시작() & gc제어_GS()
    s전문 = s전문 & 제어_변환("" & 거래금액) & gc제어_GS()
    s전문 = s전문 & 제어_변환("" & gc우측공백(사업자번호, 6) & "" & gc우측공백(단말기번호, 12)) & gc제어_GS()
    s전문 = s전문 & 제어_변환(gc우측공백(파일명, 16) & "" & gc우측공백(영수증번호, 14)) & gc제어_GS()
    s전문 = s전문 & 제어_변환(서명) & gc제어_GS()
    s전문 = s전문 & 제어_변환("" & 환불사유) & gc제어_GS()
    s전문 = s전문 & gc제어_모임시작()
    s전문 = s전문 & 제어_변환("") & gc제어_GS()
    s전문 = s전문 & 제어_변환("")
    s전문 = s전문 & gc제어_모임시작()

    '******************************************
    '판매(구매정보 반복 수)
    금액 = 0D
    합계금액 = 0D
    봉사료2 = 0D

    ' Product keys are the strings "1" to the row count, matched through gs전문읽기's unquoted filter.
    ' The totals add up 금액 from 전문금액, 합계금액 from 단가 plus SVR, and 봉사료2 from SVR. Every product
    ' value must be numeric text, or CDec throws.
    For i As Integer = 1 To dt상품.Rows.Count

      Dim 전문AMT, 전문CODE, 전문금액, 비, 전문단가, 전문SVR As String

      전문AMT = gs전문읽기(dt상품, "Key", i.ToString, "Value")
      전문CODE = gs전문읽기(dt상품, "Key", i.ToString, "Value")
      전문금액 = gs전문읽기(dt상품, "Key", i.ToString, "Value")
      비 = gs전문읽기(dt상품, "Key", i.ToString, "Value")
      전문단가 = gs전문읽기(dt상품, "Key", i.ToString, "Value")
      전문SVR = gs전문읽기(dt상품, "Key", i.ToString, "Value")

      금액 = 금액 + CDec(전문금액)
      합계금액 = 합계금액 + (CDec(전문단가) + CDec(전문SVR))
      봉사료2 = 봉사료2 + CDec(전문SVR)

      ' The name and code are each cut to 8 bytes through gs바이트기준자르기, so each must be at least 8
      ' bytes long in code page 949.
      s전문 = s전문 & 제어_변환(gs바이트기준자르기(전문AMT, 0, 8) & "" & gs바이트기준자르기(전문CODE, 0, 8)) & gc제어_GS()

      ' The amount and 비 are truncated and grouped, then padded to 16 and 14. A zero becomes all
      ' spaces, because "#,###" drops it. 단가 keeps its fraction at width 14. For example, 1234.9
      ' gives 11 spaces followed by "1,234".
      s전문 = s전문 & 제어_변환(gc좌측공백(gc숫자자리(CDec(전문금액)), 16) & gc좌측공백(gc숫자자리(CDec(비)), 14) & gc좌측공백(gc숫자소숫점(CDec(전문단가)), 14)) & gc제어_GS()

    Next
    '******************************************

    s전문 = s전문 & gc제어_모임시작() & gc제어_GS()
    ' Widths 7 and 26 are minimums, not limits. A total such as "12,345,678" is 10 characters and
    ' goes out whole, which shifts the fields after it.
    s전문 = s전문 & 제어_변환("" & gc좌측공백(gc숫자자리(금액), 7) & gc좌측공백(gc숫자소숫점(합계금액), 26)) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & gc제어_모임시작() & gc제어_GS() & gc제어_FS() & gc제어_FS() & gc제어_FS()

    ' Each of the four tax amounts is truncated, grouped and left-padded to 18, each followed by
    ' FS and GS. All four must be numeric text.
    s전문 = s전문 & 제어_변환("" & gc좌측공백(gc숫자자리(CDec(과세금액)), 18)) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & 제어_변환("" & gc좌측공백(gc숫자자리(CDec(봉사료)), 18)) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & 제어_변환("" & gc좌측공백(gc숫자자리(CDec(부가가치세)), 18)) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & 제어_변환("" & gc좌측공백(gc숫자자리(CDec(면세금액)), 18)) & gc제어_FS() & gc제어_GS()

    s전문 = s전문 & gc제어_모임시작() & gc제어_GS() & gc제어_FS() & gc제어_FS()

    ' A blank optional section adds nothing, not even its separators, so the message length varies
    ' with which of these three fields are filled.
    If 정보부가내역.Trim <> "" Then
      s전문 = s전문 & 제어_변환(정보부가내역) & gc제어_GS() & gc제어_FS() & gc제어_FS()
    End If

    If 통화부가내역.Trim <> "" Then
      s전문 = s전문 & 제어_변환(통화부가내역) & gc제어_GS() & gc제어_FS() & gc제어_FS()
    End If

    If 사은품증정상품명.Trim <> "" Then
      s전문 = s전문 & 제어_변환(사은품증정상품명) & gc제어_GS() & gc제어_FS() & gc제어_FS()
    End If

    s전문 = s전문 & gc제어_모임시작() & gc제어_GS() & gc제어_FS() & gc제어_FS()
    s전문 = s전문 & gc제어_기타2() & 제어_변환("") & gc제어_GS() & gc제어_FS() & gc제어_FS() & gc제어_FS()
    s전문 = s전문 & gc제어_GS() & gc제어_FS() & gc제어_FS()
    s전문 = s전문 & gc제어_GS() & gc제어_FS() & gc제어_FS()

    ' A blank 거래종류 takes its own layout. Each of the three named 거래종류 values adds its own prefix
    ' segments and reformats 카드번호. Any other value adds only the shared tail after this block.
    If 거래종류.Trim() = "" Then
      s전문 = s전문 & gc제어_기타3() & gc제어_RS() & 제어_변환("")
      ' 전문구분 must be at least two characters long, or Substring throws.
      If 전문구분.Substring(0, 2) = "" Then
        s전문 = s전문 & 제어_변환("")
      End If
      s전문 = s전문 & gc제어_FS() & gc제어_FS() & gc제어_FS() & gc제어_GS()
      s전문 = s전문 & gc제어_GS() & gc제어_FS()
      카드번호 = 카드번호.Substring(0, 4) & "" & 카드번호.Substring(4, 2) & ""
    Else
      If 거래종류 = "은련카드" Then
        s전문 = s전문 & gc제어_기타3() & gc제어_RS() & 제어_변환("")
        s전문 = s전문 & gc제어_FS() & gc제어_FS() & gc제어_FS() & gc제어_GS() & gc제어_GS()
        s전문 = s전문 & gc제어_기타3() & 제어_변환("")
        ' For example, a 12-digit number "123456789012" becomes "123-456-", a 14-digit number
        ' keeps its first six digits plus "-", and any other length keeps 4 digits, "-", 2 more
        ' digits and "*". At least six characters are needed for that last case.
        If 카드번호.Length = 12 Then
          카드번호 = 카드번호.Substring(0, 3) & "-" & 카드번호.Substring(3, 3) & "-"
        ElseIf 카드번호.Length = 14 Then
          카드번호 = 카드번호.Substring(0, 6) & "-"
        Else
          카드번호 = 카드번호.Substring(0, 4) & "-" & 카드번호.Substring(4, 2) & "*"
        End If
      ElseIf 거래종류 = "삼성카드" Then
        s전문 = s전문 & gc제어_기타3() & gc제어_RS() & 제어_변환("")
        s전문 = s전문 & gc제어_FS() & gc제어_FS() & gc제어_FS() & gc제어_GS() & gc제어_GS()
        s전문 = s전문 & gc제어_기타3() & 제어_변환("")
        카드번호 = 카드번호.Substring(0, 3) & "-" & 카드번호.Substring(3, 2) & "-" & 카드번호.Substring(5, 1) & "-"
      ElseIf 거래종류 = "현대카드" Then
        s전문 = s전문 & gc제어_기타3() & gc제어_RS() & 제어_변환("")
        s전문 = s전문 & gc제어_FS() & gc제어_FS() & gc제어_FS() & gc제어_GS() & gc제어_GS()
        s전문 = s전문 & gc제어_기타3() & 제어_변환("")
        카드번호 = "000000000000"
      End If
      If 전문구분.Substring(0, 2) = "" Then
        s전문 = s전문 & 제어_변환("")
      End If
      s전문 = s전문 & gc제어_GS() & gc제어_FS()
    End If

    ' From here on, every transaction field is added in fixed order. 카드번호 has already been
    ' reformatted above for the matching 거래종류.
    s전문 = s전문 & gc제어_FS() & gc제어_기타1() & gc제어_기타3() & 제어_변환(업무구분코드) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & 제어_변환("") & 제어_변환(카드번호) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & 제어_변환("") & 제어_변환(유효기간) & gc제어_FS() & gc제어_GS()
    ' The receipt number is right-padded to 10 before hex conversion; longer values are not cut.
    s전문 = s전문 & 제어_변환("") & 제어_변환(gc우측공백(영수증번호, 10)) & gc제어_FS() & 제어_변환("") & 제어_변환(원승인번호) & gc제어_GS()
    s전문 = s전문 & 제어_변환("") & gc제어_기타3() & 제어_변환(식별번호) & gc제어_FS() & gc제어_GS()
    dt승인일자 = System.DateTime.ParseExact(거래일자, "", Nothing)
    s전문 = s전문 & 제어_변환("") & 제어_변환(Format(dt승인일자, "").ToString()) & gc제어_FS() & gc제어_GS()
    s전문 = s전문 & 제어_변환("") & 제어_변환(할부구분) & gc제어_FS() & gc제어_GS()
    ' Goods, tax and service amounts keep their fractions and are left-padded to 15.
    s전문 = s전문 & 제어_변환("") & gc제어_기타3() & 제어_변환(gc좌측공백(gc숫자소숫점(CDec(물품금액)), 15)) & gc제어_FS() & 제어_변환("") & gc제어_GS()
    s전문 = s전문 & 제어_변환("") & gc제어_기타3() & 제어_변환(gc좌측공백(gc숫자소숫점(CDec(세액)), 15)) & gc제어_FS() & 제어_변환("") & gc제어_GS()
    s전문 = s전문 & 제어_변환("") & gc제어_기타3() & 제어_변환(gc좌측공백(gc숫자소숫점(CDec(봉사금액)), 15)) & gc제어_FS() & 제어_변환("") & gc제어_GS()
    ' The sum of the three amounts above, formatted the same way. For example, 1000 + 100 + 0
    ' gives 11 spaces followed by "1100".
    s전문 = s전문 & 제어_변환("") & gc제어_기타3() & 제어_변환(gc좌측공백(gc숫자소숫점(CDec(물품금액) + CDec(세액) + CDec(봉사금액)), 15)) & gc제어_FS() & 제어_변환("") & gc제어_GS()
    s전문 = s전문 & gc제어_FS() & gc제어_GS()

    ' Only when requested, 식별번호 is added a second time, as go제어_조합's 40-character padded field
    ' with its "1C2" prefix.
    If is식별번호 Then
      s전문 = s전문 & 제어_변환("") & gc제어_FS() & gc제어_GS()
      s전문 = s전문 & go제어_조합(식별번호) & gc제어_FS() & gc제어_GS()
    End If

    ' US ("1F") closes the message. The finished text is passed to util.F에러리포트 before it is
    ' returned.
    s전문 = s전문 & gc제어_US()
    util.F에러리포트(s전문, "", False)
    Return s전문

  End Function

  ''' <summary>
  ''' Runs a card approval or cancellation, or a non-card request, from pCardInfo. It chooses a
  ''' function path and parallel key and value arrays from CARD_KIND and CARD_WORK, and appends an
  ''' installment pair when there is one. It then sends the request and, when the status starts with
  ''' "00", fills pCardResult and the text boxes from the returned table. Every exit returns
  ''' pCardResult.
  ''' </summary>
  Public Function FirstData카드승인및취소() As sCardResult
    Dim no_halbu, gum, vat, bongsa As Integer
    Dim Return_str, kind, work As String
    Dim 사업자번호, 총금액, 원승인번호, 원승인일자, 부가세, 과세금액, 면세금액, 봉사료, 서명 As String
    Dim fuction, work_kind As String
    Dim pKey(), pStx() As String
    Dim is처리 As Boolean
    Dim 취소구분 As Integer
    Dim dt As System.Data.DataTable
    Dim tc_column, tc_row As Integer
    Dim temp_code As String

    no_halbu = pCardInfo.CARD_HALBU
    ' GUM, VAT and BONGSA must fit in Int32, or Convert.ToInt32 throws before anything is sent.
    gum = System.Convert.ToInt32(pCardInfo.GUM)
    vat = System.Convert.ToInt32(pCardInfo.VAT)
    bongsa = System.Convert.ToInt32(pCardInfo.BONGSA)
    Return_str = ""

    ' 환불 is rewritten into the shared pCardInfo before any branching, so everything below sees
    ' 승인취소 and the caller's copy keeps that change.
    If pCardInfo.CARD_WORK = eCARD_WORK.환불 Then pCardInfo.CARD_WORK = eCARD_WORK.승인취소

    kind = "승인"
    ' For card kinds, work carries util.STRZERO of the installment months with width 2. Non-card
    ' kinds replace it with "OK" or "SG" below.
    work = util.STRZERO(CDec(no_halbu), 2)
    If pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
      Select Case pCardInfo.CARD_WORK
        Case eCARD_WORK.승인
          kind = "승인"
        Case eCARD_WORK.승인취소
          kind = "승인취소"
        Case eCARD_WORK.환불
          kind = "환불발행"
      End Select
    Else
      '소득공제
      If is소득공제 Then
        work = "OK"
      Else
        work = "SG"
      End If

      Select Case pCardInfo.CARD_WORK
        Case eCARD_WORK.승인
          If pCardInfo.국세청자진발급 Then
            kind = "조회사업자"
          Else
            kind = "조회사용자"
          End If
        Case eCARD_WORK.승인취소
          kind = "승인취소"
        Case eCARD_WORK.환불
          kind = "환불발행"
      End Select

    End If

    사업자번호 = util.STRT(VatUtil.sv공급자대체("", "", "", True, 0), "사업자번호", "")
    총금액 = CStr(pCardInfo.GUM)
    원승인번호 = pCardInfo.CARD_OK_NO
    원승인일자 = util.YEAR4(pCardInfo.CARD_OK_TM6)
    부가세 = CStr(pCardInfo.VAT)
    과세금액 = CStr(pCardInfo.과세금액)
    면세금액 = CStr(pCardInfo.면세금액)
    봉사료 = CStr(pCardInfo.BONGSA)
    서명 = ""
    is처리 = True
    pStx = New String() {사업자번호, 총금액, 부가세, 과세금액, 면세금액, 봉사료, 서명}

    ' go전송전문 pairs pKey(i) with pStx(i) by index, so each case must keep both arrays the same
    ' length and in matching order. Adding a key without a value throws.
    If pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
      Select Case pCardInfo.CARD_WORK
        Case eCARD_WORK.승인
          fuction = "응답생성최종데이터_카드_승인()"
          pKey = New String() {"수신전문", "사업자번호", "부가세", "물품대금", "면세금액", "봉사료", "서명"}
          pStx = New String() {사업자번호, 총금액, 부가세, 과세금액, 면세금액, 봉사료, 서명}

        Case eCARD_WORK.승인취소
          fuction = "응답생성최종데이터_카드_취소()"
          pKey = New String() {"수신전문", "사업자번호", "부가세", "물품대금", "면세금액", "봉사료"}
          pStx = New String() {사업자번호, 총금액, 부가세, 과세금액, 면세금액, 봉사료}

        Case eCARD_WORK.환불
          MsgBox("강제")
          Return pCardResult
      End Select
    Else
      '소득공제
      If is소득공제 Then
        work_kind = ""
      Else
        work_kind = ""
      End If
      취소구분 = 1

      ' For non-card kinds, 취소구분 is fixed at 1 and sent as text on cancellation. work_kind becomes
      ' 조회사업자 when 국세청자진발급 is set.
      Select Case pCardInfo.CARD_WORK
        Case eCARD_WORK.승인
          If pCardInfo.국세청자진발급 Then
            work_kind = "조회사업자"
          End If
          fuction = "응답생성최종데이터_현금영수증_승인()"
          pKey = New String() {"수신전문", "사업자번호", "부가세", "물품대금", "면세금액", "봉사료", "조회구분"}
          pStx = New String() {사업자번호, 총금액, 부가세, 과세금액, 면세금액, 봉사료, work_kind}

        Case eCARD_WORK.승인취소
          fuction = ""
          pKey = New String() {"", "", "", "", "", "", ""}
          pStx = New String() {사업자번호, work_kind, 총금액, 원승인번호, 원승인일자, 서명, 취소구분.ToString()}

        Case eCARD_WORK.환불
          MsgBox("")
          Return pCardResult
      End Select
    End If

    ' Both arrays grow by one together so the index pairing still holds. The value sent is work:
    ' the padded months for cards, or OK/SG for other kinds.
    If pCardInfo.CARD_HALBU > 0 Then
      ReDim Preserve pKey(UBound(pKey) + 1)
      pKey(UBound(pKey)) = "할부개월"

      ReDim Preserve pStx(UBound(pStx) + 1)
      pStx(UBound(pStx)) = work

    End If

    dt = New System.Data.DataTable
    ' Only the card path goes through go전송전문, which also replaces the first value with 사업자번호.
    ' Other kinds use the 회사호출전문 outputs.
    If pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
      dt = go전송전문(pKey, pStx, fuction)
    Else
      dt = go전송전문_get_회사호출전문(pKey, pStx, fuction)
    End If


    ' Joins every cell row by row with no separators and passes the result to util.F에러리포트.
    If Not dt Is Nothing Then
      If dt.Rows.Count > 0 Then
        Dim s2 As String

        s2 = ""
        For tc_row = 0 To dt.Rows.Count - 1
          For tc_column = 0 To dt.Columns.Count - 1

            s2 = s2 & dt.Rows(tc_row)(tc_column).ToString()
          Next

        Next

        util.F에러리포트(s2, "", False)

      End If

    End If
    Console.WriteLine("-------------")
    tb로그.Text &= "-------------" & vbCrLf
    temp_code = ""
    ' Success means the 응답상태초 value starts with "00". That value must be at least two characters
    ' long, because an empty lookup result makes Substring throw.
    If gs전문읽기(dt, "Key", "응답상태초", "Value").ToString().Substring(0, 2) = "00" Then

      tb로그.Text &= "승인번호"
      tb결과금액.Text = gs전문읽기(dt, "Key", "총금액", "Value").ToString()
      temp_code = gs전문읽기(dt, "Key", "승인번호", "Value")

      ' The text box shows only the first 8 characters, so the value must be at least that long.
      ' CARD_OK_NO below keeps the full value.
      temp_code = temp_code.Substring(0, 8)
      tb승인번호.Text = temp_code

      With dt
        Dim ts_datestr As String = gs전문읽기(dt, "Key", "거래일자", "Value")

        ' ParseExact with "yyyyMMdd" and the current culture gives a time of midnight, so the
        ' format below always shows 00시00분.
        Dim ts_date As Date = System.DateTime.ParseExact(ts_datestr, "yyyyMMdd", Nothing)

        ' nResult is set to 0 only on this success path.
        pCardResult.nResult = 0

        Dim card_no As String = gs전문읽기(dt, "Key", "", "Value")
        card_no = card_no.Substring(0, 4) & "" & card_no.Substring(4, 2) & ""

        Me.pCardResult.CARD_NO = card_no
        Me.pCardResult.CARD_OK_TM = Format(ts_date, "yyyy년 MM월 dd일 HH시mm분")
        Me.pCardResult.CARD_OK_NO = gs전문읽기(dt, "Key", "승인번호", "Value")

        Me.pCardResult.CARD_COMP = gs전문읽기(dt, "Key", "응답상태초", "Value")
        Me.pCardResult.CARD_MCOMP = gs전문읽기(dt, "Key", "응답상태중", "Value")

        '-------------------------------------
        Me.pCardResult.CARD_GAMANG = gs전문읽기(dt, "Key", "가맹점번호", "Value")
        Me.pCardResult.CARD_TERMI = gs전문읽기(dt, "Key", "단말기번호", "Value")

        ' These amounts come from the request values sent above, not from the response, and are
        ' converted through util.drVAL.
        Me.pCardResult.금액 = CStr(util.drVAL(총금액, True))
        Me.pCardResult.봉사료 = CStr(util.drVAL(봉사료, True))
        Me.pCardResult.VAT = CStr(util.drVAL(부가세, True))

        Me.pCardResult.거래종류 = gs전문읽기(dt, "Key", "거래종류", "Value")
        ' For each of the three recognized 거래종류 values, CARD_COMP is replaced with a fixed issuer
        ' name. Other values keep the 응답상태초 text set above.
        Select Case Me.pCardResult.거래종류
          Case ""
            '정보없음
          Case "은련카드"
            Me.pCardResult.CARD_COMP = "NH카드"
            If card_no.Length = 12 Then
              card_no = card_no.Substring(0, 3) & "-" & card_no.Substring(3, 3) & "-"
            ElseIf card_no.Length = 14 Then
              card_no = card_no.Substring(0, 6) & "-"
            Else
              card_no = card_no.Substring(0, 4) & "-" & card_no.Substring(4, 2) & "*"
            End If

          Case "삼성카드"

            Me.pCardResult.CARD_COMP = "삼성카드"
            card_no = card_no.Substring(0, 3) + "-" + card_no.Substring(3, 2) + "-" + card_no.Substring(5, 1) + "-"

          Case "현대카드"

            Me.pCardResult.CARD_COMP = "현대카드"
            card_no = "000000000000"

        End Select
        Me.pCardResult.CARD_NO = card_no


      End With
    Else


      ' For a failed status, the only action is an optional message box showing 응답상태중. pCardResult
      ' keeps its previous fields and nResult is not set on this path.
      If gs전문읽기(dt, "Key", "응답상태초", "Value").ToString().Substring(0, 1) = "Z" _
        Or gs전문읽기(dt, "Key", "응답상태초", "Value").ToString().Substring(0, 2) = "ZF" Then

        MsgBox("" & gs전문읽기(dt, "Key", "응답상태중", "Value").ToString())
        Return pCardResult

      End If

    End If

    Return pCardResult

  End Function

End Class
