' Validates this installation against a hosted licence record and then sets the product-related
' globals from the result. ReadKeyASP builds a query filter from the company name, business
' number, machine addresses and server clock and sends it to UtilWebService.QryHome; in one start
' mode an empty result triggers a second, narrower query that marks the session as a smart-server
' client. The first returned row decides between an unlimited licence, a time-limited licence, or
' refusal, and the accepted paths write usage details back through NoneQryHome. Failures meet at
' label L0, where some start modes offer the ddateSOS dialog as a fallback, and any accepted
' result then selects MAINWORK values and key commands by product name. The function returns 0
' when accepted and -1 otherwise.
Imports VelnoLia.config
Imports StringProtection
Partial Module Initial
    Public Function ReadKeyASP() As Integer
        Dim bF무제한 As Boolean
        Dim n유저수 As Integer
        ' The upper-cased first character of cMainParameter decides whether the narrower retry
        ' query is tried and whether the fallback dialog is offered at L0.
        Dim x엔젠 As String = drLEFT(cMainParameter, 1).ToUpper
        Dim c제품명 As String = ""
        Dim xASP상사 As String = STRT(sv데모실상호, ProtectedStrings.Decode(1927806), "")
        Dim xASP상사번호 As String = STRT(sv데모실사업번호, ProtectedStrings.Decode(1927812), "")
        ' The result starts at -1; only the branches that set it to 0 count as acceptance, and
        ' both blocks after L0 test this value.
        ReadKeyASP = -1
        Dim errmsg As String = ""
        ' Without a usable host and network connection nothing is queried, and control falls
        ' through to L0 with only an error message set.
        If Not (is호스트OK AndAlso IsNetworkConnected()) Then
            errmsg = ProtectedStrings.Decode(1927818)
        Else
            ' A business number that is empty or only spaces stops the lookup before any query is
            ' sent.
            If xASP상사번호.Trim = "" Then
                errmsg = ProtectedStrings.Decode(1927832)
            Else
                ' The where clause mixes SQL_MacAddr expressions with the company name, and the
                ' outer filter adds the server clock from DTOC4 and the business number, so a row
                ' must match this machine and this business.
                Dim xWhere As String = ProtectedStrings.Decode(1927994) + SQL_MacAddr(ProtectedStrings.Decode(1928002)) + ProtectedStrings.Decode(1928012) + xASP상사 + ProtectedStrings.Decode(1928076) + SQL_MacAddr(ProtectedStrings.Decode(1928094)) + ProtectedStrings.Decode(1928112)
                Dim xFilter As String = ProtectedStrings.Decode(1928118) + DTOC4(x서버시계, False) + ProtectedStrings.Decode(1928254) + xWhere + ProtectedStrings.Decode(1928338) + xASP상사번호 + ProtectedStrings.Decode(1928398)
                Dim D엔젠 As DataTable

                ' A query exception is turned into an error message and a jump to L0, leaving the
                ' result at -1.
                Try
                    D엔젠 = UtilWebService.QryHome(xFilter, True)
                Catch ex As Exception
                    errmsg = ProtectedStrings.Decode(1928498)
                    GoTo L0
                End Try

                ' The retry only runs in one start mode; x스마트서버_클라이언트 becomes True once the retry
                ' query returns, even if it returns no rows.
                If D엔젠.Rows.Count = 0 Then
                    If x엔젠 = ProtectedStrings.Decode(1928510) Then
                        xWhere = ProtectedStrings.Decode(1928516) + xASP상사 + ProtectedStrings.Decode(1928600)
                        xFilter = ProtectedStrings.Decode(1928608) + DTOC4(x서버시계, False) + ProtectedStrings.Decode(1928744) + xWhere + ProtectedStrings.Decode(1928828) + xASP상사번호 + ProtectedStrings.Decode(1928888)
                        Try
                            D엔젠 = UtilWebService.QryHome(xFilter, True)
                        Catch ex As Exception
                            errmsg = ProtectedStrings.Decode(1928988)
                            GoTo L0
                        End Try
                        x스마트서버_클라이언트 = True
                    End If
                    If D엔젠.Rows.Count = 0 Then
                        errmsg = ProtectedStrings.Decode(1929000)
                        GoTo L0
                    End If
                End If

                ' Only the first returned row is read, even if the filter matches several.
                With D엔젠.Rows(0)
                    Dim 서버시작 As String = NullToStr(.Item(ProtectedStrings.Decode(1929016))).Trim
                    Dim 서버종료 As String = NullToStr(.Item(ProtectedStrings.Decode(1929030))).Trim
                    c제품명 = NullToStr(.Item(ProtectedStrings.Decode(1929046))).Trim
                    n유저수 = NullToNum(.Item(ProtectedStrings.Decode(1929058)))
                    Dim c시리얼키 As String = NullToStr(.Item(ProtectedStrings.Decode(1929072))).Trim
                    Dim n사업자하위 As Integer = NullToNum(.Item(ProtectedStrings.Decode(1929082)))
                    Dim c암호CPU As String = NullToStr(.Item(ProtectedStrings.Decode(1929096))).Trim
                    Dim c서버MAC As String = NullToStr(.Item(ProtectedStrings.Decode(1929108))).Trim
                    Dim c맥주소암호 As String = NullToStr(.Item(ProtectedStrings.Decode(1929128))).Trim
                    Dim c서버IP As String = NullToStr(.Item(ProtectedStrings.Decode(1929146))).Trim
                    Dim c서버제조번호 As String = NullToStr(.Item(ProtectedStrings.Decode(1929172))).Trim
                    Dim c암호렌 As String = NullToStr(.Item(ProtectedStrings.Decode(1929182))).Trim
                    Dim c요청전화번호 As String = NullToStr(.Item(ProtectedStrings.Decode(1929194))).Trim
                    Dim c암호비밀 As String = NullToStr(.Item(ProtectedStrings.Decode(1929204))).Trim
                    Dim c요청서버시계 As String = NullToStr(.Item(ProtectedStrings.Decode(1929212))).Trim
                    ' The expiry text is compared as a string against DTOC4 of the virtual clock,
                    ' so the ordering depends on both values having the same format.
                    Select Case 서버종료
                        ' An expired licence sets the error message whether or not the dialog is
                        ' shown, so the result stays -1 and only the L0 fallback can still accept
                        ' it.
                        Case Is < DTOC4(x가상시계, False)
                            If MsgBox(ProtectedStrings.Decode(1929232), vbYesNo, ProtectedStrings.Decode(1929342)) = vbYes Then
                                With New ddateSOS
                                    .is정품인증요청 = True
                                    .ShowDialog()
                                End With
                            End If
                            errmsg = ProtectedStrings.Decode(1929372)
                        Case Else
                            ' AndAlso means the warning box only appears when expiry falls before
                            ' the clock plus ten days; with expiry D+3 the user is asked, with
                            ' expiry D+30 nothing is shown.
                            If 서버종료 < DTOC4(x가상시계.AddDays(+10), False) AndAlso MsgBox(ProtectedStrings.Decode(1929402) + 서버종료 + ProtectedStrings.Decode(1929428), vbYesNo, ProtectedStrings.Decode(1929506)) = vbYes Then
                                With New ddateSOS
                                    .is정품인증요청 = True
                                    .ShowDialog()
                                End With
                            End If
                            ' Unlimited path: the stored CPU value or the stored sorted MAC value
                            ' must equal this machine's value, and the sub-business count must be
                            ' positive; this path ignores the start and end dates.
                            If (c암호CPU = xBIOS Or c맥주소암호 = xMacAddrSort) AndAlso (n사업자하위 > 0) Then
                                ' The row's signature column must equal F암호걸기 of the serial, then
                                ' the product name through ASPACE(…,1), then the user count
                                ' through drSTR(…,3), in that order; the time-limited path uses
                                ' the same recipe.
                                If .Item(ProtectedStrings.Decode(1929536)) <> FEncry.F암호걸기(c시리얼키 + ASPACE(c제품명, 1) + drSTR(CDec(n유저수), 3), False) Then
                                    MsgBox(ProtectedStrings.Decode(1929556) + xBIOS + ProtectedStrings.Decode(1929602) + STRT(sv데모실상호, ProtectedStrings.Decode(1929610), "") + ProtectedStrings.Decode(1929616) + sv데모실사업번호,
                                                    vbCritical, ProtectedStrings.Decode(1929624))
                                    errmsg = ProtectedStrings.Decode(1929674)
                                    GoTo L0
                                End If
                                ' Acceptance is recorded before the write-back, so a failure
                                ' inside the following Try still leaves the licence accepted.
                                ReadKeyASP = 0
                                bF무제한 = True
                                Dim 사업자등록번호 As Integer = CInt(.Item(ProtectedStrings.Decode(1929704)))
                                Dim 서버사용자맥번호2 As Integer = NullToNum(.Item(ProtectedStrings.Decode(1929722)))
                                Try
                                    ' The usage counter is sent as the stored value plus one, so a
                                    ' row holding 4 is updated to 5; the optional parts below only
                                    ' fill fields that the row still has empty.
                                    xFilter = ProtectedStrings.Decode(1929738) + CStr(서버사용자맥번호2 + 1) + ProtectedStrings.Decode(1929794)
                                    If c맥주소암호 = "" Then
                                        xFilter += ProtectedStrings.Decode(1929832) + xMacAddrSort + ProtectedStrings.Decode(1929856)
                                    End If
                                    If c요청전화번호 = "" Then
                                        xFilter += ProtectedStrings.Decode(1929862) + sv데모실전화 + ProtectedStrings.Decode(1929878)
                                    End If
                                    If c요청서버시계 = "" Then
                                        xFilter += ProtectedStrings.Decode(1929884) + DTOC4(x가상시계, False) + ProtectedStrings.Decode(1929910)
                                    End If
                                    If c서버MAC = "" Then
                                        xFilter += ProtectedStrings.Decode(1929916) + xMacAddrSortLancard + ProtectedStrings.Decode(1929942)
                                    End If
                                    xFilter += ProtectedStrings.Decode(1929948) + CStr(사업자등록번호)
                                    Dim ds As String = ""
                                    ' The boolean result of NoneQryHome is not checked, so a
                                    ' failed write-back does not change acceptance.
                                    Dim bOK As Boolean = UtilWebService.NoneQryHome(xFilter, ds)
                                    ' Local settings are written only when one of svCOMPSN,
                                    ' svCOMPVTSN or svCOMPPROD is missing, and the stored hash
                                    ' orders its inputs as name, count, serial rather than the
                                    ' signature order above.
                                    If svCOMPSN = "" Or svCOMPVTSN < 1 Or svCOMPPROD = "" Then
                                        svWrite(ProtectedStrings.Decode(1929982), c시리얼키, False, "")
                                        svWrite(ProtectedStrings.Decode(1929998), CStr(n사업자하위), False, "")
                                        svWrite(ProtectedStrings.Decode(1930018), FEncry.F암호걸기(ASPACE(c제품명, 1) + drSTR(CDec(n유저수), 3) + c시리얼키, False), False, "")
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message, vbCritical, ProtectedStrings.Decode(1930038))
                                End Try
                            ElseIf (DTOC4(x가상시계, False) >= 서버시작 AndAlso DTOC4(x가상시계, False) <= 서버종료) Then
                                If .Item(ProtectedStrings.Decode(1930056)) <> FEncry.F암호걸기(c시리얼키 + ASPACE(c제품명, 1) + drSTR(CDec(n유저수), 3), False) Then
                                    MsgBox(ProtectedStrings.Decode(1930076) + xCPU + ProtectedStrings.Decode(1930122) + STRT(sv데모실상호, ProtectedStrings.Decode(1930130), "") + ProtectedStrings.Decode(1930136) + sv데모실사업번호,
                                                    vbCritical, ProtectedStrings.Decode(1930144))
                                    errmsg = ProtectedStrings.Decode(1930186)
                                    GoTo L0
                                End If
                                ' A second signature covers the start date, end date and c암호렌, so
                                ' the row's dates are checked against that column as well as the
                                ' serial signature.
                                If .Item(ProtectedStrings.Decode(1930224)) <> FEncry.F암호걸기(서버시작 + 서버종료 + c암호렌, False) Then
                                    MsgBox(ProtectedStrings.Decode(1930246) + xCPU + ProtectedStrings.Decode(1930292) + STRT(sv데모실상호, ProtectedStrings.Decode(1930300), "") + ProtectedStrings.Decode(1930306) + sv데모실사업번호,
                                                    vbCritical, ProtectedStrings.Decode(1930314))
                                    errmsg = ProtectedStrings.Decode(1930356)
                                    GoTo L0
                                End If

                                ReadKeyASP = 0
                                bF무제한 = False
                                Dim 사업자등록번호 As Integer = CInt(.Item(ProtectedStrings.Decode(1930394)))
                                Dim 서버사용자맥번호 As Integer = NullToNum(.Item(ProtectedStrings.Decode(1930412)))
                                Try
                                    xFilter = ProtectedStrings.Decode(1930428) + CStr(서버사용자맥번호 + 1) + ProtectedStrings.Decode(1930484)
                                    If c요청전화번호 = "" Then
                                        xFilter += ProtectedStrings.Decode(1930522) + sv데모실전화 + ProtectedStrings.Decode(1930538)
                                    End If
                                    ' Unlike the unlimited path, the server MAC field is rewritten
                                    ' whenever it differs from xMacAddrSortLancard구ASP, not only
                                    ' when it is empty.
                                    If c서버MAC = "" Or (c서버MAC <> xMacAddrSortLancard구ASP) Then
                                        xFilter += ProtectedStrings.Decode(1930544) + xMacAddrSortLancard구ASP + ProtectedStrings.Decode(1930570)
                                    End If
                                    xFilter += ProtectedStrings.Decode(1930576) + CStr(사업자등록번호)
                                    Dim ds As String = ""
                                    Dim bOK As Boolean = UtilWebService.NoneQryHome(xFilter, ds)
                                    ' Here the serial is always saved locally after the
                                    ' write-back, with no check of existing settings.
                                    svWrite(ProtectedStrings.Decode(1930610), c시리얼키, False, "")
                                Catch ex As Exception
                                    MsgBox(ex.Message, vbCritical, ProtectedStrings.Decode(1930626))
                                End Try
                            End If
                    End Select
                End With
            End If
        End If
' Every refusal, query error and time-window miss reaches this label with the result still -1.
L0:
        If ReadKeyASP = -1 Then
            ' The fallback dialog is offered only for two start-mode values; in any other mode a
            ' -1 result skips the product setup below.
            If x엔젠 = ProtectedStrings.Decode(1930644) Or x엔젠 = ProtectedStrings.Decode(1930650) Then
                If MsgBox(ProtectedStrings.Decode(1930656) + errmsg + ProtectedStrings.Decode(1930698), vbYesNo, ProtectedStrings.Decode(1930800) + errmsg) = vbYes Then
                    With New ddateSOS
                        ' On OK the product name and user count come from the dialog and is호스트OK
                        ' is cleared; any other dialog result ends the program at once.
                        If .ShowDialog = DialogResult.OK Then
                            c제품명 = .c제품명
                            n유저수 = .n유저수
                            ReadKeyASP = 0
                            is호스트OK = False
                        Else
                            End
                        End If
                    End With
                End If
            End If
        End If
        If ReadKeyASP > -1 Then
            ' The product name, from the row or the dialog, must match one of four values; each
            ' sets MAINWORK and MAINWORK무키락 before running key commands.
            Select Case c제품명
                Case ProtectedStrings.Decode(1930820)
                    MAINWORK = c제품명
                    MAINWORK무키락 = c제품명
                    FEncry.KeyCommand(ProtectedStrings.Decode(1930826), "")
                Case ProtectedStrings.Decode(1930836)
                    MAINWORK = c제품명
                    MAINWORK무키락 = c제품명
                    FEncry.KeyCommand(ProtectedStrings.Decode(1930842), "")
                Case ProtectedStrings.Decode(1930852)
                    MAINWORK = c제품명
                    MAINWORK무키락 = c제품명
                    xUSERS = n유저수
                    ' For the two products that carry a user count, smart-server clients get a
                    ' different MAINWORK and skip the first key command, while the second key
                    ' command runs in both cases.
                    If x스마트서버_클라이언트 Then
                        MAINWORK = ProtectedStrings.Decode(1930858)
                    Else
                        FEncry.KeyCommand(ProtectedStrings.Decode(1930864), "")
                    End If
                    FEncry.KeyCommand(ProtectedStrings.Decode(1930876), "")
                Case ProtectedStrings.Decode(1930886)
                    MAINWORK = c제품명
                    MAINWORK무키락 = c제품명
                    xUSERS = n유저수
                    If x스마트서버_클라이언트 Then
                        MAINWORK = ProtectedStrings.Decode(1930892)
                    Else
                        FEncry.KeyCommand(ProtectedStrings.Decode(1930898), "")
                    End If
                    FEncry.KeyCommand(ProtectedStrings.Decode(1930910), "")
                ' An unmatched product name, including an empty one, shows a message and ends the
                ' program.
                Case Else
                    MsgBox(ProtectedStrings.Decode(1930920))
                    End
            End Select
            ' bF무제한 is True only after the unlimited path, so licences accepted through the
            ' time-limited path or the dialog get the second suffix.
            If MAINWORK무키락 <> "" Then
                If bF무제한 Then
                    MAINWORK무키락 += ProtectedStrings.Decode(1930944)
                Else
                    MAINWORK무키락 += ProtectedStrings.Decode(1930950)
                End If
            End If
        End If
    End Function
End Module
