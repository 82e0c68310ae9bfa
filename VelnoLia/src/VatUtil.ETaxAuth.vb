' Checks and maintains a business's electronic tax invoice contract held in the remote T0_계약기간
' table. Each function looks the row up by a key column name and key value that sv공급자대체 supplies.
' One function turns the row's expiry into a short status text. The authorization function gates a
' send by checking that the contract exists and has not expired, warning near expiry, showing the
' remaining quota in an eTaxReCount dialog and possibly requiring terms agreement. The count
' function adds sent invoices to the row's 송신건수, and all three query through UtilWebService and
' return early when the remote call throws.
Imports VelnoLia.MainUt
Imports VelnoLia.Util
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports WebSingle.Util.JSON

Partial Module VatUtil

    ''' <summary>
    ''' Returns a display text rather than throwing: a fixed message for a missing host, a failed
    ''' query or a missing row, and otherwise a label followed by YEAR4 of the stored expiry.
    ''' </summary>
    Public Function P전자계산서_만료일_상태() As String
        P전자계산서_만료일_상태 = ""
        If is호스트OK = False Then Return "서버 접속 오류"
        Dim fe_ID_FULL As String = STRT(sv공급자대체("KEY"), "", "")
        Dim fe_ID_FULL2 As String = STRT(sv공급자대체("GONGKEY"), "", "")

        Dim dtH As DataTable
        Dim ERR As String
        ' The GONGKEY result is spliced in as the column name and the KEY result as a quoted
        ' literal; doubling single quotes keeps a quote in the value from ending the literal
        ' early.
        Dim SQL As String = "SELECT 만료일 FROM T0_계약기간 WHERE " + Replace(fe_ID_FULL2, "'", "''") + "='" + Replace(fe_ID_FULL, "'", "''") + "'"
        Try
            dtH = UtilWebService.QryHome(SQL, True)
        Catch ex As Exception
            ERR = "에러" : Return ERR
        End Try
        If dtH.Rows.Count > 0 Then
            P전자계산서_만료일_상태 = NullToStr(dtH.Rows(0)("만료일"))
            ' An empty expiry is reported as 만료 처리 before any date comparison is made.
            If P전자계산서_만료일_상태 = "" Then
                Return "만료 처리 " + YEAR4(P전자계산서_만료일_상태)
            ElseIf P전자계산서_만료일_상태 < DTOC(Today) Then
                Return "만료 " + YEAR4(P전자계산서_만료일_상태)
            ElseIf P전자계산서_만료일_상태 >= DTOC(Today) Then
                Return "연장 예정 " + YEAR4(P전자계산서_만료일_상태)
            Else
                Return "오류"
            End If
        Else
            Return "사업자 정보 없음"
        End If

    End Function

    ''' <summary>
    ''' Returns True when sending may proceed. With n발송예정건수 = 0 it only checks that a contract row
    ''' exists and skips the expiry and quota steps; otherwise any failed check or declined dialog
    ''' returns False.
    ''' </summary>
    Public Function P전자계산서인증(n발송예정건수 As Integer, Optional p거래처별_복수공급자 As Integer = 0, Optional is발송예정건수_표시생략 As Boolean = False, Optional p사용사업자 As String = "", Optional is오류메시지창 As Boolean = True) As Boolean
        If is호스트OK = False Then Return False
        ' The public server ID blocks this feature with a message only when is오류메시지창 is True.
        If config.x스마트서버ID = "public" Then
            If is오류메시지창 = True Then
                '2009-02-02  개선
                MsgBox("휴대용과 배포용은 지원하지 않는 기능입니다.")
                Return False
            End If
        End If

        Dim fe_ID_FULL As String
        Dim fe_ID_FULL2 As String


        ' An explicit p사용사업자 selects that business's keys; otherwise the keys come from sv공급자대체
        ' with p거래처별_복수공급자 passed through.
        If p사용사업자 = "" Then
            fe_ID_FULL = STRT(sv공급자대체("KEY", , , , p거래처별_복수공급자), "", "")
            fe_ID_FULL2 = STRT(sv공급자대체("GONGKEY", , , , p거래처별_복수공급자), "", "")
        Else
            fe_ID_FULL = STRT(sv공급자대체("KEY", , p사용사업자, False), "", "")
            fe_ID_FULL2 = STRT(sv공급자대체("GONGKEY", , p사용사업자, False), "", "")
        End If


        Dim dtH As DataTable
        Dim SQL As String = "SELECT * FROM T0_계약기간 WHERE " + Replace(fe_ID_FULL2, "'", "''") + "='" + Replace(fe_ID_FULL, "'", "''") + "'"
        Try
            dtH = UtilWebService.QryHome(SQL, True)
        Catch ex As Exception
            MsgBox("서버 접속 오류", MsgBoxStyle.Critical, "LormeLia EDI 사용오류")
            Return False
        End Try
        Dim drH As DataRow
        Dim 계약상태 As String
        Dim 만료일 As String
        Dim ukey As String
        If dtH.Rows.Count > 0 Then
            drH = dtH.Rows(0)
            만료일 = NullToStr(dtH.Rows(0)("만료일"))
            계약상태 = NullToStr(dtH.Rows(0)("계약상태"))
            ukey = dtH.Rows(0)("AUTOKEY")
            ' With no planned sends an existing row is enough, so this returns before any expiry
            ' or quota prompt.
            If n발송예정건수 = 0 Then Return True
            If 만료일.Trim.Length = 0 Then
                If MsgBox("LormeLia Ubiz EDI 계약이 이뤄지지 않았습니다. LormeLia Ubiz 통합마법사로 접속하여 계약을 완료하여 주시기 바랍니다.", MsgBoxStyle.YesNo, "LormeLia Ubiz 통합마법사 접속!") = MsgBoxResult.Yes Then
                    Dim qna As New QNAhelp
                    qna.url = UtilWebService.url_Help(1575)
                    qna.Show()
                End If
                Return False
            ElseIf 만료일 < DTOC(x서버시계) Then
                If MsgBox("LormeLia Ubiz EDI 서비스가 다음날짜 이후 만료되었습니다. LormeLia Ubiz 통합마법사로 접속하여 계약을 완료하여 주시기 바랍니다." + vbCrLf +
                           "만료일 " + YEAR4(만료일), MsgBoxStyle.YesNo, "LormeLia Ubiz 통합마법사 접속!") = MsgBoxResult.Yes Then
                    Dim qna As New QNAhelp
                    qna.url = UtilWebService.url_Help(1575)
                    qna.Show()
                End If
                Return False
            ElseIf 만료일 = DTOC(x서버시계) OrElse 만료일 < DTOC(x서버시계.AddDays(20)) Then
                Dim is경고 As Boolean = True
                ' The .EXP setting stores the last warned server date, so the warning shows at
                ' most once per day; an expiry falling on today bypasses that and warns on every
                ' call, rewriting .EXP.
                If 만료일 <> DTOC(x서버시계) AndAlso cfgRead(".EXP", "", "") = DTOC(x서버시계) Then
                    is경고 = False
                Else
                    cfg(".EXP", DTOC(x서버시계))
                End If
                If is경고 = True Then
                    If MsgBox("영업소 경유로 제출하였지만 실시간으로 {전자서명}이 완료되지 않은 경우가 있거나" + vbCrLf +
                               "LormeLia Ubiz EDI 서비스가 다음날짜 이후 만료예정입니다. LormeLia Ubiz 통합마법사로 접속하여 계약을 완료하여 주시기 바랍니다", MsgBoxStyle.YesNo, "LormeLia Ubiz 통합마법사 접속!" + vbCrLf +
                               "만료예정일" + YEAR4(만료일)) = MsgBoxResult.Yes Then
                        Dim qna As New QNAhelp
                        qna.url = UtilWebService.url_Help(1575)
                        qna.Show()
                    End If
                End If
            End If
            ' 허용건수 is passed on as the sent count and NEW월상대금 as the allowed count, so n잔여 is
            ' allowed minus used: 100 allowed and 100 used gives 0, which still opens the dialog,
            ' while 101 used gives -1 and takes the limit branch.
            Dim n허용 As Integer = Convert.ToInt32(NullToNum(drH("허용건수")))
            Dim n외상대금허용 As Integer = Convert.ToInt32(NullToNum(drH("NEW월상대금")))
            Dim n잔여 As Integer = n외상대금허용 - n허용
            If n잔여 > -1 Then
                Dim c패스워드_정답 As String = NullToStr(drH("PASSWORD"))
                Dim F As New eTaxReCount
                F.autokey = ukey
                F.n허용건수 = n외상대금허용
                F.n송신건수 = n허용
                F.n잔여건수 = n잔여
                F.n발송예정건수 = n발송예정건수
                F.c만료일 = 만료일
                F.c사용공급자번호 = fe_ID_FULL
                F.c패스워드_정답 = c패스워드_정답.ToUpper
                F.is발송예정건수_표시생략 = is발송예정건수_표시생략
                ' Only an OK result from the dialog lets the send continue.
                If F.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            Else
                ' At the limit the user is told, SUPPORT is messaged with company details and the
                ' remaining count, a help page opens, and F요금재정산 runs with the used count and row
                ' key before the send is refused.
                MsgBox("전자세금계산서 사용한도를 모두 사용하셨기에 사용기간이 연장되지 않았습니다", MsgBoxStyle.Information, "전자세금계산서 사용한도 도달")
                F메신저처리("사용한도 도달 알림 : " + util.F특수업종명() + "|" + config.svCOMPANY + " TEL:" + config.svCOMPTEL + " 사업자:" + config.svCOMPNO + " 사용한도(" + config.MAINWORK + CStr(config.xUSERS) + ") 잔여 " + CStr(n잔여), config.xID, "SUPPORT", "", "", "", True, False, False, -1, True, "", "", "")
                Dim qna As New QNAhelp
                qna.url = UtilWebService.url_Help(1662)
                qna.Show()
                F요금재정산(fe_ID_FULL, n허용, ukey)
                Return False
            End If
            ' When config.xTaxWay is 1 or more and the row has no 계약상태, the terms-agreement check
            ' for this row must also pass.
            If config.xTaxWay >= 1 AndAlso (계약상태.Trim.Length = 0) Then
                If F전자계산서약관동의체크(ukey) = False Then Return False
            End If
            drH = Nothing
        Else
            ' Without a row, even a zero-count call returns False, unlike the row case above.
            If n발송예정건수 = 0 Then Return False
            If is오류메시지창 = True Then
                MsgBox("전자세금계산서 계약이 확인되지 않습니다. LormeLia Ubiz EDI서비스에 가입하시기 바랍니다",
                        MsgBoxStyle.Critical, "LormeLia Ubiz EDI서비스가입")
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds n추가건수 to the row's 송신건수 by reading the current value first and then writing the sum
    ''' back in a second remote call.
    ''' </summary>
    Public Function P전자계산서송신건수(n추가건수 As Integer, Optional p거래처별_복수공급자 As Integer = 0, Optional p사용사업자 As String = "") As Boolean
        Dim fe_ID_FULL2 As String
        Dim fe_ID_FULL As String

        If p사용사업자 = "" Then
            fe_ID_FULL = STRT(sv공급자대체("KEY", , , , p거래처별_복수공급자), "", "")
            fe_ID_FULL2 = STRT(sv공급자대체("GONGKEY", , , , p거래처별_복수공급자), "", "")
        Else
            fe_ID_FULL = STRT(sv공급자대체("KEY", , p사용사업자, False), "", "")
            fe_ID_FULL2 = STRT(sv공급자대체("GONGKEY", , p사용사업자, False), "", "")
        End If

        Dim dtH As DataTable
        Dim SQL As String = "SELECT AUTOKEY,송신건수,허용건수,NEW월상대금 FROM T0_계약기간 WHERE " + Replace(fe_ID_FULL2, "'", "''") + "='" + Replace(fe_ID_FULL, "'", "''") + "'"
        Try
            dtH = UtilWebService.QryHome(SQL, True)
        Catch ex As Exception
            F에러리포트("계약기간조회실패 : " + SQL, "P전자계산서송신건수", False)
            Return False
        End Try
        Dim 현재송신건수 As Integer
        Dim 허용건수 As String
        Dim ukey As Integer
        If dtH.Rows.Count > 0 Then
            ' AUTOKEY pins the later UPDATE to the row that was read, instead of repeating the key
            ' column lookup.
            ukey = dtH.Rows(0)("AUTOKEY")
            현재송신건수 = Convert.ToInt32(NullToNum(dtH.Rows(0)("송신건수")))
            허용건수 = NullToStr(dtH.Rows(0)("NEW월상대금"))
        Else
            F에러리포트("송신건수조회실패", "P전자계산서송신건수", False)
            Return False
        End If

        ' The new count is the read value plus n추가건수; for example, a current count of 5 with 3
        ' added writes 8.
        SQL = "UPDATE T0_계약기간 SET 송신건수=" + CStr(현재송신건수 + n추가건수) + " WHERE AUTOKEY=" + CStr(ukey)
        Dim isOK As Boolean
        Try
            isOK = UtilWebService.NoneQryHome(SQL, "")
        Catch ex As Exception
            F에러리포트("송신건수증가실패 : " + SQL, "P전자계산서송신건수", False)
            isOK = False
        End Try
        ' A thrown error and a False result from NoneQryHome both end in the same message box and
        ' a False return; only the thrown case also files an error report.
        If isOK = False Then
            MsgBox("전자세금계산서 사용한도 증가 실패. 업데이터 처리되지 않음" + vbCrLf +
                    "LormeLia Ubiz EDI 서비스 고객센터에 문의 하시기 바랍니다 0000-0000",
                    MsgBoxStyle.Critical, "DB처리오류")
            Return False
        End If
        Return True

    End Function

End Module
