Option Strict Off
Option Explicit On

Partial Public Class C카드단말기


    ''' <summary>
    ''' Runs the vendor's approval call directly rather than as a dialog, brings its result back
    ''' into pCardResult, rejects a charged amount that differs from the declared one, and prints
    ''' the receipt only for an approved, matching payment.
    ''' </summary>
    Public Function goFirstData카드승인및취소(ByVal tb승인금액 As Decimal) As sCardResult
        Dim f As FirstData = New FirstData
        ' The vendor object starts from the current input and the reset result, so a vendor that
        ' sets nothing leaves nResult at -1.
        f.pCardInfo = pCardInfo
        f.pCardResult = pCardResult
        f.is소득공제 = is소득공제
        CType(f, FirstData).FirstData카드승인및취소()
        ' Keep this field list in step with the other two vendor methods, which copy the same
        ' fields in the same order.
        pCardResult.nResult = CType(f, FirstData).pCardResult.nResult
        pCardResult.GONGJI = CType(f, FirstData).pCardResult.GONGJI
        pCardResult.CARD_NO = CType(f, FirstData).pCardResult.CARD_NO
        pCardResult.CARD_OK_TM = CType(f, FirstData).pCardResult.CARD_OK_TM
        pCardResult.CARD_OK_NO = CType(f, FirstData).pCardResult.CARD_OK_NO
        pCardResult.CARD_COMP = CType(f, FirstData).pCardResult.CARD_COMP
        pCardResult.CARD_MCOMP = CType(f, FirstData).pCardResult.CARD_MCOMP
        pCardResult.CARD_GAMANG = CType(f, FirstData).pCardResult.CARD_GAMANG
        pCardResult.CARD_TERMI = CType(f, FirstData).pCardResult.CARD_TERMI
        pCardResult.CARD_SN = CType(f, FirstData).pCardResult.CARD_SN
        pCardResult.전문코드 = CType(f, FirstData).pCardResult.전문코드
        pCardResult.응답코드 = CType(f, FirstData).pCardResult.응답코드
        pCardResult.TID = CType(f, FirstData).pCardResult.TID
        pCardResult.WCC = CType(f, FirstData).pCardResult.WCC
        pCardResult.할부현금권종 = CType(f, FirstData).pCardResult.할부현금권종
        pCardResult.금액 = CType(f, FirstData).pCardResult.금액
        pCardResult.봉사료 = CType(f, FirstData).pCardResult.봉사료
        pCardResult.VAT = CType(f, FirstData).pCardResult.VAT
        pCardResult.발급사코드 = CType(f, FirstData).pCardResult.발급사코드
        pCardResult.매입사코드 = CType(f, FirstData).pCardResult.매입사코드
        pCardResult.POS거래번호 = CType(f, FirstData).pCardResult.POS거래번호
        pCardResult.DSC구분 = CType(f, FirstData).pCardResult.DSC구분
        pCardResult.전자서명 = CType(f, FirstData).pCardResult.전자서명
        ' The object is disposed only after every result field has been read back from it.
        f.Dispose()
        ' A missing amount skips the check. For example, GUM "15000" against 15000 goes on to the
        ' receipt; against 14000 it shows the message, writes the error report and returns without
        ' printing, with nResult left as the vendor set it.
        If pCardResult.금액 IsNot Nothing Then
            If Convert.ToDouble(pCardInfo.GUM) <> pCardResult.금액 Then
                MsgBox("카드 금액과 신고서 금액이 일치하지 않습니다.")
                Dim tmpStr As String = "신고서금액=" & pCardInfo.GUM & ", 카드금액=" & pCardResult.금액 & ", 승인번호=" & pCardResult.nResult
                F에러리포트(tmpStr, "카드결재 금액상이 ", False)
                Return pCardResult
            End If
        End If


        ' The receipt is printed only for an approved payment; any other nResult is returned
        ' without output.
        If pCardResult.nResult = 0 Then
            CARD영수증인쇄(False, True)
        End If
        Return pCardResult
    End Function

    ''' <summary>
    ''' Shows the vendor form modally, so the call blocks until the form closes, then copies the
    ''' result back. Unlike the other two vendor paths, it has no amount comparison, and it logs
    ''' success or the failing nResult before returning.
    ''' </summary>
    Public Function go금융결제원카드승인및취소(ByVal tb승인금액 As Decimal) As sCardResult
        Dim f As 금융결제원 = New 금융결제원
        f.pCardInfo = pCardInfo
        f.pCardResult = pCardResult
        f.is소득공제 = is소득공제
        ' ShowDialog returns only after the form closes, so the result fields are complete when
        ' they are read below.
        f.ShowDialog()
        pCardResult.nResult = CType(f, 금융결제원).pCardResult.nResult
        pCardResult.GONGJI = CType(f, 금융결제원).pCardResult.GONGJI
        pCardResult.CARD_NO = CType(f, 금융결제원).pCardResult.CARD_NO
        pCardResult.CARD_OK_TM = CType(f, 금융결제원).pCardResult.CARD_OK_TM
        pCardResult.CARD_OK_NO = CType(f, 금융결제원).pCardResult.CARD_OK_NO
        pCardResult.CARD_COMP = CType(f, 금융결제원).pCardResult.CARD_COMP
        pCardResult.CARD_MCOMP = CType(f, 금융결제원).pCardResult.CARD_MCOMP
        pCardResult.CARD_GAMANG = CType(f, 금융결제원).pCardResult.CARD_GAMANG
        pCardResult.CARD_TERMI = CType(f, 금융결제원).pCardResult.CARD_TERMI
        pCardResult.CARD_SN = CType(f, 금융결제원).pCardResult.CARD_SN
        pCardResult.전문코드 = CType(f, 금융결제원).pCardResult.전문코드
        pCardResult.응답코드 = CType(f, 금융결제원).pCardResult.응답코드
        pCardResult.TID = CType(f, 금융결제원).pCardResult.TID
        pCardResult.WCC = CType(f, 금융결제원).pCardResult.WCC
        pCardResult.할부현금권종 = CType(f, 금융결제원).pCardResult.할부현금권종
        pCardResult.금액 = CType(f, 금융결제원).pCardResult.금액
        pCardResult.봉사료 = CType(f, 금융결제원).pCardResult.봉사료
        pCardResult.VAT = CType(f, 금융결제원).pCardResult.VAT
        pCardResult.발급사코드 = CType(f, 금융결제원).pCardResult.발급사코드
        pCardResult.매입사코드 = CType(f, 금융결제원).pCardResult.매입사코드
        pCardResult.POS거래번호 = CType(f, 금융결제원).pCardResult.POS거래번호
        pCardResult.DSC구분 = CType(f, 금융결제원).pCardResult.DSC구분
        pCardResult.전자서명 = CType(f, 금융결제원).pCardResult.전자서명
        f.Dispose()
        If pCardResult.nResult = 0 Then
            ' The receipt prints only after the success log entry is written; a failure logs the
            ' nResult value and prints nothing.
            DebugToFile("금융결제원카드 승인성공", False)
            CARD영수증인쇄(False, True)
        Else
            DebugToFile("금융결제원카드 승인실패: " & pCardResult.nResult, False)
        End If


        Return pCardResult
    End Function


    ''' <summary>
    ''' Same sequence as the FirstData path, but the vendor runs as a modal form and both approval
    ''' and failure are logged after the amount check.
    ''' </summary>
    Public Function go2015카드승인및취소(ByVal tb승인금액 As Decimal) As sCardResult
        Dim f As Kicc2015 = New Kicc2015
        f.pCardInfo = pCardInfo
        f.pCardResult = pCardResult
        f.is소득공제 = is소득공제
        f.ShowDialog()
        pCardResult.nResult = CType(f, Kicc2015).pCardResult.nResult
        pCardResult.GONGJI = CType(f, Kicc2015).pCardResult.GONGJI
        pCardResult.CARD_NO = CType(f, Kicc2015).pCardResult.CARD_NO
        pCardResult.CARD_OK_TM = CType(f, Kicc2015).pCardResult.CARD_OK_TM
        pCardResult.CARD_OK_NO = CType(f, Kicc2015).pCardResult.CARD_OK_NO
        pCardResult.CARD_COMP = CType(f, Kicc2015).pCardResult.CARD_COMP
        pCardResult.CARD_MCOMP = CType(f, Kicc2015).pCardResult.CARD_MCOMP
        pCardResult.CARD_GAMANG = CType(f, Kicc2015).pCardResult.CARD_GAMANG
        pCardResult.CARD_TERMI = CType(f, Kicc2015).pCardResult.CARD_TERMI
        pCardResult.CARD_SN = CType(f, Kicc2015).pCardResult.CARD_SN
        pCardResult.전문코드 = CType(f, Kicc2015).pCardResult.전문코드
        pCardResult.응답코드 = CType(f, Kicc2015).pCardResult.응답코드
        pCardResult.TID = CType(f, Kicc2015).pCardResult.TID
        pCardResult.WCC = CType(f, Kicc2015).pCardResult.WCC
        pCardResult.할부현금권종 = CType(f, Kicc2015).pCardResult.할부현금권종
        pCardResult.금액 = CType(f, Kicc2015).pCardResult.금액
        pCardResult.봉사료 = CType(f, Kicc2015).pCardResult.봉사료
        pCardResult.VAT = CType(f, Kicc2015).pCardResult.VAT
        pCardResult.발급사코드 = CType(f, Kicc2015).pCardResult.발급사코드
        pCardResult.매입사코드 = CType(f, Kicc2015).pCardResult.매입사코드
        pCardResult.POS거래번호 = CType(f, Kicc2015).pCardResult.POS거래번호
        pCardResult.DSC구분 = CType(f, Kicc2015).pCardResult.DSC구분
        pCardResult.전자서명 = CType(f, Kicc2015).pCardResult.전자서명
        f.Dispose()
        ' A mismatch returns before the success or failure log line, so only the error report
        ' records it.
        If pCardResult.금액 IsNot Nothing Then
            If Convert.ToDouble(pCardInfo.GUM) <> pCardResult.금액 Then
                MsgBox("카드 금액과 신고서 금액이 일치하지 않습니다.")
                Dim tmpStr As String = "신고서금액=" & pCardInfo.GUM & ", 카드금액=" & pCardResult.금액 & ", 승인번호=" & pCardResult.nResult
                F에러리포트(tmpStr, "카드결재 금액상이 ", False)

                Return pCardResult
            End If
        End If

        If pCardResult.nResult = 0 Then
            DebugToFile("HC카드 승인성공", False)
            CARD영수증인쇄(False, True)
        Else
            DebugToFile("HC카드 승인실패: " & pCardResult.nResult, False)
        End If
        Return pCardResult
    End Function

    ''' <summary>
    ''' Entry point for a payment. Settings 2, 3 and 4 of SYS/card단말기 hand off to a vendor method.
    ''' Any other value drives the serial terminal through KiccDLL: connect, init and clear, run the
    ''' cash-receipt or card command, collect a signature, send the request, parse the
    ''' fixed-position answer, confirm, and print.
    ''' </summary>
    Public Function go카드승인및취소(ByVal tb승인금액 As Decimal) As sCardResult
        Dim 널 As String
        Dim 사인전자서명 As frmSign
        Dim StrTmp As String

        ' Resetting here means every early Return below reports failure with nResult -1 and an
        ' empty GONGJI.
        pCardResult.GONGJI = ""
        pCardResult.nResult = -1

        ' For example, a setting of 3 returns the FirstData result at once; 0, 1 or any value not
        ' listed falls through to the serial-terminal code below.
        Select Case cfg숫자("SYS", "card단말기", "")
            Case 2
                Return go2015카드승인및취소(tb승인금액)
            Case 3
                Return goFirstData카드승인및취소(tb승인금액)
            Case 4
                Return go금융결제원카드승인및취소(tb승인금액)
        End Select

        Dim g전송FLAG, i에러번호 As Integer
        Dim st송신전문 As Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString
        Dim rcvSTR As Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString
        ' Replies from epWaitCmd land in this 100-character buffer, and only their first six
        ' characters are tested.
        rcvSTR = New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(100)    '응답메세지 받을 -변수

        Try
            ' The configured port is incremented before use, so a stored Port of 0 opens port 1;
            ' the baud setting is mapped through xKICCBaud. Any exception here is reported as a
            ' COM port mismatch.
            i에러번호 = KiccDLL.epConnect(Convert.ToInt32(cfg숫자("카드단말기", "Port", "") + 1), xKICCBaud(Convert.ToInt32(cfg숫자("카드단말기", "BaudRate", ""))))

        Catch exc As Exception
            MsgBox("카드단말기 COM포트 설정이 맞지 않습니다.", MsgBoxStyle.Critical, "접속실패")
            Return pCardResult
        End Try

        ' A -1 connect result returns without a message.
        If i에러번호 = -1 Then
            Return pCardResult
        End If


        Try
            ' Init and then clear run before any command, and an exception from either is reported
            ' as the terminal not being installed.
            Call KiccDLL.epReqInit()
        Catch exc As Exception
            MsgBox("카드단말기를 먼저 설치하세요.", MsgBoxStyle.Critical, "Init err")
            KiccDLL.epDisConnect()
            Return pCardResult
        End Try

        Try
            Call KiccDLL.epReqClear()
        Catch exc As Exception
            MsgBox("카드단말기를 먼저 설치하세요.", MsgBoxStyle.Critical, "clear err")
            KiccDLL.epDisConnect()
            Return pCardResult
        End Try


        Dim 승인전문 As String

        If pCardInfo.CARD_KIND = eCARD_KIND.현금영수증 Then

            '현금영수증 즉시승인
            g전송FLAG = 253
            승인전문 = "**:PARTIAL_CANCEL:NP:"


            ' A negative reply to the first command disconnects and returns the reset failure
            ' result; the amount is set only after this command succeeds.
            If KiccDLL.epReqCmd(g전송FLAG, 승인전문, 3) < 0 Then
                KiccDLL.epDisConnect()
                Return pCardResult
            End If
            KiccDLL.epSetAmount(tb승인금액)

            승인전문 = "**:CASH_RECEIPT_NOW:NP:"
            If KiccDLL.epWaitCmd(승인전문, 253, rcvSTR.Value) < 0 Then
                KiccDLL.epDisConnect()
                Return pCardResult
            End If

            ' Request data is built by F단말기결과전문 only when the reply starts with "**:000".
            If Mid(rcvSTR.Value, 1, 6) = "**:000" Then
                StrTmp = F단말기결과전문()
            Else
                KiccDLL.epDisConnect()
                Return pCardResult
            End If
        Else '신용카드 등록

            ' The Decimal is narrowed to Integer under Option Strict Off, which rounds to the
            ' nearest whole number with ties going to even, so 15000.5 becomes 15000 and 15001.5
            ' becomes 15002.
            Dim 결제금액 As Integer
            결제금액 = tb승인금액
            g전송FLAG = 253
            승인전문 = "**:TRUNCATE_UPLOAD:NP:" & PSTR(결제금액)

            i에러번호 = KiccDLL.epReqCmd(g전송FLAG, 승인전문, 13)
            If i에러번호 < 0 Then
                KiccDLL.epDisConnect()
                Return pCardResult
            End If


            승인전문 = "**:WAIT_CALL_ID_SCAN:NP:"
            ' Waits for the terminal's reply to the scan command in rcvSTR. A negative result
            ' disconnects and returns failure.
            i에러번호 = KiccDLL.epWaitCmd(승인전문, 253, rcvSTR.Value)

            If i에러번호 < 0 Then
                KiccDLL.epDisConnect()
                Return pCardResult
            End If

            If Mid(rcvSTR.Value, 1, 6) = "**:000" Then
                승인전문 = "0"
                ' A failed signature save only warns the user; the request data is still built and
                ' the payment continues.
                i에러번호 = KiccDLL.epSaveToCatBmp(승인전문)
                If i에러번호 < 0 Then
                    MsgBox("서명이 제대로 받아지지 않았습니다.")
                End If
1:
                StrTmp = F단말기결과전문()
            Else
                KiccDLL.epDisConnect()
                Return pCardResult
            End If
        End If

        사인전자서명 = util.SIGN("카드전표서명", 0, "신용카드 전표에 서명해 주십시요.", False, False, True)
        ' Lets pending window messages, such as painting the signature form, run before the
        ' blocking library calls below.
        System.Windows.Forms.Application.DoEvents()

        st송신전문 = New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(1024)

        If 0 And cfg숫자("sys", "Net_Use", "") = 1 Then

        Else
            'IP비교
            If cfg숫자("kicc", "ip", "") >= 1 Then
                ' The IP and port are set only when the kicc/ip setting is 1 or more; otherwise
                ' the payment stops with a connection error.
                KiccDLL.epSetKiccIp("")
                KiccDLL.epSetKiccPort("")
            Else
                MsgBox("카드단말기 연결 오류입니다.    ip=" & i에러번호, MsgBoxStyle.Critical, "Connect error")
                사인전자서명.Dispose()
                KiccDLL.epDisConnect()
                Return pCardResult
            End If
        End If


        KiccDLL.epSetCommType(3)
        KiccDLL.epSetReqData(StrTmp)
        ' The send is synchronous, so a negative value here already means the request failed. The
        ' signature form is disposed before the disconnect.
        i에러번호 = KiccDLL.epSendDSC()               '동기식은 결과함수가 반환됩니다.

        If i에러번호 < 0 Then
            사인전자서명.Dispose()
            KiccDLL.epDisConnect()
            Return pCardResult          '승인전문 세팅 실패
        End If
        ' The answer is read into the 1024-character buffer allocated above.
        i에러번호 = KiccDLL.epGetAnsData(st송신전문.Value)

        If i에러번호 < 0 Then
            사인전자서명.Dispose()
            KiccDLL.epDisConnect()
            Return pCardResult          '승인전문 세팅 실패
        End If
        사인전자서명.Dispose()

        널 = st송신전문.Value
        Dim arrAns As String

        arrAns = 널
        ' Every result field is cut from a fixed start and length in the answer text: serial at 3
        ' for 4, time at 20 for 13, approval number at 45 for 12, issuer at 92 for 14, merchant
        ' number at 106 for 15, acquirer at 121 for 14, and notice at 136 for 64.
        pCardResult.CARD_SN = util.prtSUBS(arrAns, 3, 4)
        pCardResult.GONGJI = util.prtSUBS(arrAns, 136, 64)
        pCardResult.CARD_OK_NO = util.F널문자제거(util.prtSUBS(arrAns, 45, 12), False).Trim()
        pCardResult.CARD_GAMANG = util.prtSUBS(arrAns, 106, 15)
        Dim Str1 As String = util.prtSUBS(arrAns, 20, 13)
        ' The first twelve of the thirteen time characters are regrouped two at a time, so
        ' "AABBCCDDEEFF" becomes "AA/BB/CC DD:EE:FF".
        pCardResult.CARD_OK_TM = util.SUBS(Str1, 1, 2) & "/" & util.SUBS(Str1, 3, 2) & "/" & util.SUBS(Str1, 5, 2) & " " & util.SUBS(Str1, 7, 2) & ":" & util.SUBS(Str1, 9, 2) & ":" & util.SUBS(Str1, 11, 2)
        pCardResult.CARD_COMP = util.prtSUBS(arrAns, 92, 14)
        pCardResult.CARD_MCOMP = util.prtSUBS(arrAns, 121, 14)


        ' An empty approval number counts as a decline. The parsed fields stay filled in, but
        ' nResult is still -1.
        If pCardResult.CARD_OK_NO.Trim() = "" Then
            KiccDLL.epDisConnect()
            Return pCardResult
        End If


        ' nResult becomes 0 only after a non-negative confirmation with an approval number
        ' present.
        i에러번호 = KiccDLL.epConfirmDSC()

        If (i에러번호 < 0 Or pCardResult.CARD_OK_NO = "") Then
            KiccDLL.epDisConnect()
            Return pCardResult
        End If
        pCardResult.nResult = 0

        i에러번호 = KiccDLL.epConfirmDSC()                  '거래 승인확인
        KiccDLL.epDisConnect()

        ' Reached only after approval and disconnect, so the receipt is printed only for approved
        ' serial-terminal payments.
        Call CARD영수증인쇄(False, True)
        Return pCardResult

    End Function

End Class
