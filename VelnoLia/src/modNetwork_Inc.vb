Imports Microsoft.VisualBasic.Compatibility.VB6
Imports VelnoLia.card.KiccVCAT.VCATGlobals

Partial Public Class C카드단말기

    ''' <summary>
    ''' Reads the terminal ID and the card or cash number from KiccDLL and stores them in
    ''' pCardResult. It then picks the work code from CARD_KIND and CARD_WORK and joins every field,
    ''' each through ASPACE at a fixed width, into one message that is logged and returned.
    ''' </summary>
    Private Function F단말기결과전문() As String
        Dim 거래순번 As FixedLengthString = New FixedLengthString(32)
        KiccDLL.epGetCatSeqNo(거래순번.Value)
        Dim szI As String = 거래순번.Value

        Dim str단말기번호 As FixedLengthString = New FixedLengthString(7)
        Dim s단말기번호 As String
        ' The terminal is asked for its ID only when the USE_TID setting equals 1; otherwise the
        ' literal "TESTTID" is used. Either value goes both to pCardResult and into the 8-wide
        ' field of the message.
        If cfg숫자("단말기", "USE_TID", "") = 1 Then
            KiccDLL.epGetTID(str단말기번호.Value)
            s단말기번호 = F널문자제거(str단말기번호.Value.ToString)
        Else
            s단말기번호 = "TESTTID"
        End If
        pCardResult.CARD_TERMI = s단말기번호


        Dim enCATID As FixedLengthString = New FixedLengthString(37)

        Dim szCATID As String = ""
        Dim s소득공제구분 As String = ""
        Dim Cash카드 As String = "1"
        If pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
            KiccDLL.epGetCardNo(enCATID.Value)
            szCATID = F널문자제거(enCATID.Value.ToString)
            ' CARD_NO gets a dash-joined form built from SUBS pieces of the text before the '.',
            ' while the message itself carries the full szCATID.
            Dim 점위치 As Integer = drAT(".", szCATID)
            Dim cardno As String = drLEFT(szCATID, 점위치 - 1)
            cardno = SUBS(cardno, 2)
            cardno = SUBS(cardno, 1, 4) & "-" & SUBS(cardno, 5, 4) & "-" & SUBS(cardno, 13)
            pCardResult.CARD_NO = cardno
        Else
            ' The kind flag becomes "2" for cash receipts and stays "1" for cards; it fills the
            ' 1-wide field near the end of the message.
            Cash카드 = "2"
            KiccDLL.epGetCashNo(enCATID.Value)
            szCATID = F널문자제거(enCATID.Value.ToString)

            ' A leading "1" sends the rest of the number through SAUPCHK; any other first
            ' character takes the same dot-and-dash formatting as the card branch.
            Dim 첫자리숫자 As Boolean = BooIF((SUBS(szCATID, 1, 1) = "1"), True, False)
            If 첫자리숫자 = True Then
                Dim Data2 As String = SUBS(szCATID, 2)
                Dim Resultdata As String = SUBS(Data2, 1, 3) & "" & SUBS(Data2, 4, 2) & "" & SUBS(Data2, 6)
                Dim 사업소득자인지여부 As Boolean = SAUPCHK(Resultdata)
                ' When SAUPCHK accepts the number, the deduction flag is forced to "1" whatever
                ' is소득공제 holds, and the number is stored unchanged.
                If 사업소득자인지여부 = True Then
                    s소득공제구분 = "1"
                    pCardResult.CARD_NO = Resultdata
                Else
                    If is소득공제 = True Then s소득공제구분 = "1" Else s소득공제구분 = "0"
                    ' The STRT result is zero-filled for CARD_NO: 9 zeros plus its tail from
                    ' position 10 when it is 13 long, otherwise 7 zeros plus its tail from
                    ' position 8.
                    Dim ssTData As String = STRT(Resultdata, "13", "")
                    If ssTData.Length = 13 Then
                        pCardResult.CARD_NO = REPL("0", 9) & SUBS(ssTData, 10)
                    Else
                        pCardResult.CARD_NO = REPL("0", 7) & SUBS(ssTData, 8)
                    End If
                End If
            Else
                If is소득공제 = True Then s소득공제구분 = "1" Else s소득공제구분 = "0"
                Dim ssData As String

                Dim 점위치 As Integer = drAT(".", szCATID)
                ssData = drLEFT(szCATID, 점위치 - 1)
                ssData = SUBS(ssData, 2)
                ssData = SUBS(ssData, 1, 4) & "-" & SUBS(ssData, 5, 4) & "-" & SUBS(ssData, 13)
                pCardResult.CARD_NO = ssData
            End If

        End If


        ' Amounts reach the message through PSTR in 9-wide fields; sBigo stays empty, so its
        ' 16-wide field carries no data.
        Dim sHalbu As Integer = pCardInfo.CARD_HALBU
        Dim vGum As Integer = pCardInfo.GUM
        Dim vVat As Integer = pCardInfo.VAT
        Dim vBongsa As Integer = pCardInfo.BONGSA
        Dim sBigo As String = ""
        Dim sOKno As String = pCardInfo.CARD_OK_NO
        Dim s승인일자 As String = pCardInfo.CARD_OK_TM6
        ' "45" stays when CARD_WORK matches no case. For cards, 45, 47 and 46 mean approve, cancel
        ' and refund. For cash, approval uses 64 or 62 depending on 국세청자진발급, cancel uses 63 and
        ' refund uses 60.
        Dim sWork As String = "45" '승인
        Dim sHalbuS As String = STRZERO(sHalbu, 2)
        If pCardInfo.CARD_KIND = eCARD_KIND.카드 Then
            Select Case pCardInfo.CARD_WORK
                Case eCARD_WORK.승인 : sWork = "45"
                Case eCARD_WORK.승인취소 : sWork = "47"
                Case eCARD_WORK.환불 : sWork = "46"
            End Select
        Else
            Select Case pCardInfo.CARD_WORK
                Case eCARD_WORK.승인
                    If pCardInfo.국세청자진발급 = True Then
                        sWork = "64" '국세청 자진발급
                    Else
                        sWork = "62" '소득공제용 승인
                    End If
                Case eCARD_WORK.승인취소
                    sWork = "63" '소득공제용 승인취소
                    ' Cash cancel and refund clear the installment, so its 2-wide field gets no
                    ' STRZERO value.
                    sHalbuS = ""
                Case eCARD_WORK.환불
                    sWork = "60" '현금 환불
                    sHalbuS = ""
            End Select

        End If
        ' Fields are positional, so changing any width shifts every later field; the widths add up
        ' to 307. The literals "81", "82" and "83" come before the terminal ID, the card data and
        ' the installment.
        Dim s전문 As String = "" _
        & ASPACE(sWork, 2) _
        & ASPACE(enETX, 1) _
        & ASPACE("", 1) _
        & ASPACE("81", 2) _
        & ASPACE(s단말기번호, 8) _
        & ASPACE("82", 3) _
        & ASPACE(szCATID, 38) _
        & ASPACE("83", 4) _
        & ASPACE(sHalbuS, 2) _
        & ASPACE(PSTR(vGum), 9) _
        & ASPACE(s소득공제구분, 20) _
        & ASPACE(sOKno, 12) _
        & ASPACE(s승인일자, 6) _
        & ASPACE(sBigo, 16) _
        & ASPACE(PSTR(vBongsa), 9) _
        & ASPACE(PSTR(vVat), 9) _
        & ASPACE(Cash카드, 1) _
        & ASPACE("", 1) _
        & ASPACE("", 37) _
        & ASPACE("", 4) _
        & ASPACE("", 12) _
        & ASPACE("", 50) _
        & ASPACE("", 60)

        DebugToFile(s전문)
        Return s전문
    End Function
    ''' <summary>
    ''' The configured terminal kind picks the path: 2 uses KLoad and KReqCmd, 3 sends TranCode 9090
    ''' through Execute거래, and any other value uses epConnect and epReqCmd. Only a failed connection
    ''' returns False.
    ''' </summary>
    Public Function OpenDrawer(ByVal is단말기Connected As Boolean) As Boolean
        Dim 카드단말기종류 As Decimal = cfg숫자("단말기", "사용왁단말기종류", "")
        If 카드단말기종류 = 2 Then
            Dim RetData As Byte() = New [Byte](4095) {}
            Dim 접속결과 As Integer = 0
            ' KLoad runs only while the shared is연결상태2015 flag is False; a result of 0 or more
            ' sets the flag, so later calls skip loading and the link stays open. The port is the
            ' configured value plus 1, so setting 2 opens port 3.
            If KiccDLL.is연결상태2015 = False Then
                Try
                    접속결과 = KiccDLL.KLoad(CInt(cfg숫자("단말기", "단말기포트", "") + 1), config.xKICCBaud(CInt(cfg숫자("단말기", "단말기속도", ""))), RetData)
                    If 접속결과 >= 0 Then
                        KiccDLL.is연결상태2015 = True
                    Else
                        MsgBox("자동단말기 연결실패 : " & 접속결과, MsgBoxStyle.Critical, "에러")
                        Return False
                    End If
                Catch ex As Exception
                    MsgBox("자동단말기 열기 실패" & ex.Message, MsgBoxStyle.Critical, "에러")
                    Return False
                End Try
            End If

            Dim 전송코드 As Integer = &HFD
            ' Converting "34" and "30" from hex gives 52 and 48.
            Dim RWPMode As Integer = Convert.ToInt32("34", 16)
            Dim MsgDiv As Integer = Convert.ToInt32("30", 16)
            Dim szData As String = "sc"
            접속결과 = KiccDLL.KReqCmd(전송코드, RWPMode, MsgDiv, szData, RetData)

        ElseIf 카드단말기종류 = 3 Then
            ' Both arrays are empty, so Execute거래 adds no input fields before running 9090.
            Dim names As String() = New String(-1) {}
            Dim InVars As String() = New String(-1) {}
            Dim TranCode As String = "9090"
            Execute거래(names, InVars, TranCode)

        Else
            Dim 접속결과 As Integer
            ' If the caller reports no connection, this call connects and disconnects after the
            ' command; otherwise the caller's connection is reused and left open. Here only -1
            ' counts as a failed connect.
            If is단말기Connected = False Then
                Try
                    접속결과 = KiccDLL.epConnect(CInt(cfg숫자("단말기", "단말기포트", "") + 1), config.xKICCBaud(CInt(cfg숫자("단말기", "단말기속도", ""))))
                Catch ex As Exception
                    MsgBox("자동단말기 열기 실패", MsgBoxStyle.Critical, "에러")
                    Return False
                End Try
                If 접속결과 = -1 Then
                    MsgBox("자동단말기 연결실패 : " & 접속결과, MsgBoxStyle.Critical, "에러")
                    Return False
                End If
            End If

            Dim 전송코드 As Integer = &HFD
            Dim szData As String = "sc"
            접속결과 = KiccDLL.epReqCmd(전송코드, szData, 2)
            If is단말기Connected = False Then KiccDLL.epDisConnect()
        End If

        ' Returned whatever the drawer command returned, because its result is never checked.
        Return True
    End Function
    ''' <summary>
    ''' Sends one input named SignData under TranCode 9127; the return code is dropped, and failures
    ''' surface only through Execute거래's message box.
    ''' </summary>
    Private Sub 서명데이터전송(sSignData As String)
        Dim names As String() = New String(0) {"SignData"}
        Dim InVars As String() = New String(0) {sSignData}
        Dim TranCode As String = "9127"
        Execute거래(names, InVars, TranCode)
    End Sub

    ''' <summary>
    ''' Creates an input handle, adds name and value pairs matched by index, so InVars needs at
    ''' least as many entries as names. It then executes TranCode, shows a box for -1000 and for any
    ''' other nonzero code, destroys the handle and returns the code.
    ''' </summary>
    Private Function Execute거래(names As String(), InVars As String(), TranCode As String, Optional bAsync As Boolean = False) As Integer
        Dim nRetCode As Integer = 0

        ' 1. 입력구조체및 출력구조체를 비동기로 사용시에는 동적으로 생성해야한다.
        Dim [In] As Integer = FirstDataDLL.FDK_Creat()

        ' 2. FDK_Input 여러번 사용시 하나의 입력구조체로 인식된다.
        For nIndex As Integer = 0 To names.Length - 1
            FirstDataDLL.FDK_Input([In], names(nIndex), InVars(nIndex))
        Next

        ' 3. 이 함수를 호출해야 데이타가 전송된다.
        ' 결과값이 성공이라고 해서 정상처리가 아니라 실제 거래에 대한 응답코드를 체크해야한다.
        nRetCode = FirstDataDLL.FDK_Execute([In], TranCode)

        ' -. 성공시 결과
        If 0 = nRetCode Then
            Dim message As String = "정상처리 nRetCode = " & nRetCode & vbLf & FirstDataDLL.FDK_OutputSimple([In], "")
        ElseIf -1000 = nRetCode Then
            ' 중복거래시 응답코드
            Dim message As String = "중복에러 nRetCode = " & nRetCode & vbLf & FirstDataDLL.FDK_OutputSimple([In], "")
            MessageBox.Show(message)
        Else
            ' -. 에러시
            Dim message As String = "에러발생 nRetCode = " & nRetCode & vbLf & FirstDataDLL.FDK_OutputSimple([In], "")
            MessageBox.Show(message)
        End If
        ' Destroyed only after FDK_OutputSimple has read the result from the handle.
        FirstDataDLL.FDK_Destroy([In])
        Return nRetCode

    End Function

    '제어코드로 변환
    Public Function 제어_변환(Data As String) As String

        ' Each character becomes the hex text of Hex(Asc(...)), at least two digits, concatenated, so "12" gives
        ' "3132". Asc can return a negative value for a double-byte character; its Hex has eight
        ' digits starting with FFFF, and only the low four are kept.
        Dim 변환문자열 As String = ""
        Dim 체크값 As String

        While Data.Length > 0
            체크값 = Hex(Asc(Data.Substring(0, 1).ToString)).PadLeft(2, "0"c)
            If 체크값.Length = 8 Then
                If 체크값.Substring(0, 4) = "FFFF" Then
                    체크값 = 체크값.Substring(4, 4)
                End If
            End If

            Data = Data.Substring(1, Data.Length - 1)
            변환문자열 += 체크값
        End While

        Return 변환문자열

    End Function

    Private Function 제어STX() As String
        Return 제어_변환(eSTX)
    End Function

    ''' <summary>
    ''' These return literal code text, which is never passed through 제어_변환.
    ''' </summary>
    Private Function dcl() As String
        Return "29"
    End Function

    Private Function dcm() As String
        Return "30"
    End Function

    Private Function dcn() As String
        Return "31"
    End Function

    Private Function dco() As String
        Return "32"
    End Function

    Private Function dcp() As String
        Return "33"
    End Function

    Private Function dcq() As String
        Return "34"
    End Function

    Private Function dcr() As String
        Return "35"
    End Function

    Private Function dcs() As String
        Return "36"
    End Function

    ''' <summary>
    ''' Pads to 20 characters before hex conversion, so "AB" gives "37" + "4142" followed by
    ''' eighteen "20"s; longer text is not cut.
    ''' </summary>
    Private Function dct(sText As String) As String
        sText = 제어_변환(sText.PadRight(20, " "c))
        Return "37" + sText
    End Function

    ''' <summary>
    ''' The prefix comes from the code: &amp;H5D gives "80", &amp;H27 gives "81", &amp;H80 gives
    ''' "82". Next comes the data length as four zero-padded decimal digits, then the data, both in
    ''' hex. For &amp;H27 with "AB" the result is "81" + "30303032" + "4142".
    ''' </summary>
    Private Function dcu(nCode As Integer, sData As String) As String
        Dim strCtrl As String = ""

        If nCode = &H5D Then
            strCtrl += "80"
        ElseIf nCode = &H27 Then
            strCtrl += "81"
        ElseIf nCode = &H80 Then
            strCtrl += "82"
        Else
            Return False
        End If

        Dim strLength As String = sData.Length.ToString.PadLeft(4, "0")
        strCtrl += 제어_변환(strLength)
        strCtrl += 제어_변환(sData)

        Return strCtrl
    End Function

    Private Function Get1900년도(s년도 As String) As String
        ' Apostrophes, 년 and 월 are removed and the text trimmed. A leading "19" with four or more
        ' characters keeps the first four, otherwise "19" is put before the first two, so "'85년"
        ' gives "1985". Fewer than two characters left makes Substring throw.
        Dim s값 As String = Replace(Replace(Replace(s년도, Chr(39), ""), "년", ""), "월", "").ToString.Trim
        If s값.Length >= 4 AndAlso s값.Substring(0, 2) = "19" Then
            Return s값.Substring(0, 4).ToString
        Else
            Return "19" + s값.Substring(0, 2).ToString
        End If

    End Function

    Private Function Get2000년도(s년도 As String) As String
        ' Same cleaning as Get1900년도 with "20", so "'31년" gives "2031".
        Dim s값 As String = Replace(Replace(Replace(s년도, Chr(39), ""), "년", ""), "월", "").ToString.Trim
        If s값.Length >= 4 AndAlso s값.Substring(0, 2) = "20" Then
            Return s값.Substring(0, 4).ToString
        Else
            Return "20" + s값.Substring(0, 2).ToString
        End If
    End Function

    Private Function ByteSubString(sText As String, nStart As Integer, nLength As Integer) As String
        ' Encodes in euc-kr and decodes nLength bytes from nStart. If re-encoding that text gives a
        ' different byte count, the cut split a two-byte character, so one extra byte is read from
        ' nStart.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("euc-kr")
        Dim bytes As Byte() = enc.GetBytes(sText)
        Dim 임시 As String = enc.GetString(bytes, nStart, nLength)
        Dim bytes2 As Integer = enc.GetBytes(임시).Length

        If (nLength = bytes2) Then
            Return enc.GetString(bytes, nStart, nLength)
        Else
            Return enc.GetString(bytes, nStart, nLength + 1)
        End If
    End Function

    Private Function PadLeftSpace(sText As String, nWidth As Integer) As String
        Return sText.PadLeft(nWidth, " ")
    End Function
    Private Function PadRightSpace(sText As String, nWidth As Integer) As String
        Return sText.PadRight(nWidth, " ")
    End Function


    ''' <summary>
    ''' With bDecimal, whole values use n0 and fractional ones n2, so 1234.5 at width 10 gives "
    ''' 1,234.50". The CInt checks throw OverflowException outside the Integer range.
    ''' </summary>
    Private Function FormatAmountPad(nAmount As Decimal, nWidth As Integer, Optional bDecimal As Boolean = False) As String
        If (bDecimal) Then
            If (CInt(Math.Ceiling(nAmount)) = CInt(Math.Truncate(nAmount))) Then
                Return String.Format("{0:n0}", nAmount).PadLeft(nWidth, " ")
            Else
                Return String.Format("{0:n2}", nAmount).PadLeft(nWidth, " ")
            End If
        Else
            Return String.Format("{0:n0}", nAmount).PadLeft(nWidth, " ")
        End If
    End Function
    ''' <summary>
    ''' Math.Round on a Decimal rounds halves to even, so 2.5 gives "2"; Fix truncates toward zero,
    ''' so -2.7 gives "-2".
    ''' </summary>
    Private Function ToIntString(nAmount As Decimal, Optional bRound As Boolean = False) As String ''65.100
        If (bRound) Then
            Return CInt(Math.Round(nAmount)).ToString
        Else
            Return CInt(Fix(nAmount)).ToString
        End If
    End Function

    ''' <summary>
    ''' Same choice as FormatAmountPad without padding: 65 gives "65" and 65.1 gives "65.10".
    ''' </summary>
    Private Function FormatAmount(nAmount As Decimal, Optional bDecimal As Boolean = False) As String
        If (bDecimal) Then
            If (Math.Ceiling(nAmount) = Math.Truncate(nAmount)) Then
                Return String.Format("{0:n0}", nAmount)
            Else
                Return String.Format("{0:n2}", nAmount)
            End If
        Else
            Return String.Format("{0:n0}", nAmount)
        End If
    End Function
    Private Function FormatIntAmount(nAmount As Decimal) As String
        ' Truncates before formatting, so 1234.9 gives "1,234".
        Return FormatAmount(CDec(ToIntString(nAmount, False)), False)
    End Function
    Private Function FormatDecimalAmount(nAmount As Decimal) As String
        Return FormatAmount((nAmount), True)
    End Function

End Class
