Option Strict Off
Option Explicit On
Partial Public Class C카드단말기

    Public mJunNo As Integer
    Public p판매처 As Integer

    Public f전표 As fp유틸
    Public Fps가상전표 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' When set, the approval number is not read from the virtual slip and the record key is just
    ''' the seller plus pCardResult.CARD_OK_NO, so the caller must fill CARD_OK_NO first.
    ''' </summary>
    Public XCARD_승인_취소내역정보만인쇄 As Boolean
    Public is카드영수증인쇄생략 As Boolean
    ''' <summary>
    ''' A value of 2 makes the receipt routine run a second time after the first copy.
    ''' </summary>
    Public p공급자용인쇄 As Integer
    Public pCardInfo As sCardInfo
    Public pCardResult As sCardResult
    ''' <summary>
    ''' Holds the is요청과완료금액체크 flag from the latest CARD영수증인쇄 call.
    ''' </summary>
    Dim is요청완료금액체크 As Boolean
    Public Sub CARD영수증인쇄(ByVal is인쇄only As Boolean, ByVal is요청과완료금액체크 As Boolean)
        ' Nothing happens, not even logging, unless card use is enabled in config.
        If config.CARD_사용 = True Then
            Call util.DebugToFile("카드단말기승인 인쇄", False)
            is요청완료금액체크 = is요청과완료금액체크

            Dim protcolDev As Integer
            Dim pos_과세 As Integer
            Dim pos_분류 As Integer
            ' $FIXE(200) win 형 판매처용 인쇄 없음
            If Me.is카드영수증인쇄생략 Then Exit Sub
            ' The skip flag is checked before the DLL download and connection, so a skipped
            ' receipt never touches the terminal.
            Call KiccDLL.카드단말기Dll다운로드()

            Dim protcolID As Integer
            Dim i As Integer
            Dim CARD_COMPn_800 As New Compatibility.VB6.FixedLengthString(100)
            Dim ex As Exception

            Dim da As System.Data.OleDb.OleDbDataAdapter
            Dim conn As System.Data.OleDb.OleDbConnection
            Dim dt As System.Data.DataTable
            Dim sql As String
            Dim 승인키 As String

            Dim d As Integer

            '2012-06-26 복수업체 처리
            Dim 카드사PORT As Decimal = util.cfg숫자("카드사정보", "카드사PORT", "")
            ' Port values 2 and 3 never call epConnect. Any other value connects with the
            ' configured terminal ID plus one and a baud taken through config.xKICCBaud. An
            ' exception or a -1 result shows a message and ends the call.
            Select Case 카드사PORT
                Case 2, 3
                Case Else
                    Try
                        d = KiccDLL.epConnect(Convert.ToInt32(util.cfg숫자("카드정보", "카드단말기ID", "") + 1), config.xKICCBaud(Convert.ToInt32(util.cfg숫자("카드정보", "kicc보레이트", ""))))
                    Catch ex
                        MsgBox("카드단말기 Communication 설정에 Error가 있습니다.", MsgBoxStyle.Critical, "카드단말기")
                        Exit Sub
                    End Try
                    If d = -1 Then
                        MsgBox("카드단말기 연결에 문제가 발생했습니다." & d, MsgBoxStyle.Critical, "카드단말기")
                        Exit Sub
                    End If

            End Select

            ' Port value 1 sets the IP and port strings. Values 2 or 3 leave them unchanged. Any
            ' other value shows an error and exits before printing.
            If False And util.cfg숫자("카드사정보", "카드사PORT", "") = 1 Then
                KiccDLL.epSetKiccIp("1052")
                KiccDLL.epSetKiccPort("3045")
            ElseIf util.cfg숫자("카드사정보", "카드사PORT", "") = 1 Then
                KiccDLL.epSetKiccIp("1053")
                KiccDLL.epSetKiccPort("3045")
            ElseIf util.cfg숫자("카드사정보", "카드사PORT", "") = 2 Or util.cfg숫자("카드사정보", "카드사PORT", "") = 3 Then
            Else
                MsgBox("카드 PORT정보 미일치 오류" & d, MsgBoxStyle.Critical, "카드사PORT : " & util.cfg숫자("카드사정보", "카드사PORT", ""))
                KiccDLL.epDisConnect()
                Exit Sub
            End If

            If util.cfg숫자("카드사정보", "카드사PORT", "") = 2 Or util.cfg숫자("카드사정보", "카드사PORT", "") = 3 Then
            Else
                KiccDLL.epSetCommType(3)
            End If

            Call util.DebugToFile("카드단말기승인A", False)

            If is인쇄only Then
                Dim card_shop_no As String : card_shop_no = ""

                If XCARD_승인_취소내역정보만인쇄 = False Then
                    ' The number is cleared first, so a slip with no marked row leaves it empty
                    ' and the database lookup below is skipped.
                    Me.pCardResult.CARD_OK_NO = ""

                    If Me.Fps가상전표 Is Nothing Then
                        Me.Fps가상전표 = New FarPoint.Win.Spread.SheetView
                        Me.Fps가상전표.RowCount = 0
                    Else
                        ' Every row is scanned. util.drAT looks for "#" in the 분류 text, and when
                        ' it finds it, util.SUBS takes 17 characters starting three positions
                        ' after the mark. A later marked row overwrites an earlier one, so the
                        ' last one wins.
                        For i = 0 To Me.Fps가상전표.RowCount - 1
                            pos_과세 = Me.Fps가상전표.Cells(i, Me.f전표.pos("과세구분", True, True)).Value
                            card_shop_no = Me.Fps가상전표.Cells(i, Me.f전표.pos("분류", True, True)).Text
                            pos_분류 = util.drAT("#", card_shop_no, False)
                            If pos_분류 > 0 Then
                                Me.pCardResult.CARD_OK_NO = util.SUBS(card_shop_no, pos_분류 + 3, 17).Trim
                            End If
                        Next
                    End If
                End If

                Call util.DebugToFile("DB가져오기", False)

                If pCardResult.CARD_OK_NO <> "" Then
                    conn = New System.Data.OleDb.OleDbConnection(config.ConnStr)

                    ' Key examples with p판매처 12 and approval "ABC": the cancel-info-only mode
                    ' looks up "12-ABC". Otherwise the key is util.YEAR4(mDate) & "-5-12-ABC" when
                    ' mJunNo is 5.
                    If XCARD_승인_취소내역정보만인쇄 Then
                        sql = "SELECT *  FROM [카드사정보] " &
                        "WHERE 승인일자시간=?"
                        승인키 = p판매처 & "-" & Me.pCardResult.CARD_OK_NO
                    Else
                        sql = "SELECT *  FROM [카드사정보] " &
                        "WHERE 승인일자시간=?"
                        승인키 = util.YEAR4(mDate) & "-" & mJunNo & "-" & p판매처 & "-" & Me.pCardResult.CARD_OK_NO
                    End If

                    da = New System.Data.OleDb.OleDbDataAdapter(sql, conn)
                    ' OleDb binds the ? placeholder by position, so the parameter name has no
                    ' effect but its order does.
                    da.SelectCommand.Parameters.AddWithValue("@승인일자시간", 승인키)
                    dt = New System.Data.DataTable
                    da.Fill(dt)
                    ' Only the first matching row is used.
                    If dt.Rows.Count > 0 Then
                        With dt.Rows(0)
                            Me.pCardResult.CARD_TERMI = util.NullToStr(.Item("티아이디"))
                            ' The stored store name is split: the first 25 characters go to
                            ' CARD_COMP and the rest goes to CARD_MCOMP.
                            Me.pCardResult.CARD_COMP = util.SUBS(util.NullToStr(.Item("매출전표상호명")), 1, 25)
                            Me.pCardResult.CARD_MCOMP = util.SUBS(util.NullToStr(.Item("매출전표상호명")), 1 + 25, 10000000)
                            Me.pCardResult.CARD_NO = util.NullToStr(.Item("승인번호"))
                            Me.pCardResult.CARD_SN = util.NullToStr(.Item("승인시리얼번호"))
                            Me.pCardResult.CARD_OK_TM = util.NullToStr(.Item("승인시간"))
                            Me.pCardInfo.CARD_HALBU = Convert.ToInt32(util.NullToNum(.Item("할부개월수")))

                            ' The installment count is parsed again with util.drVAL, and only a
                            ' positive count is written to the combo box. A count of zero leaves
                            ' the box's current text.
                            Dim CARD_HALBU As Integer = util.drVAL(util.NullToStr(.Item("할부개월수")), True)


                            If CARD_HALBU > 0 Then
                                cb할부개월수.Text = CARD_HALBU
                            End If

                            pCardInfo.CARD_KIND = Convert.ToByte(util.NullToNum(.Item("KiccMultiBizType")))

                            ' Only the exact text "Approve" counts as an approval. Any other
                            ' value, including empty, marks the record as a cancellation.
                            If util.NullToStr(.Item("승인또는취소")) = "Approve" Then
                                pCardInfo.CARD_WORK = eCARD_WORK.승인
                                pCardResult.CARD_OK_TM = util.NullToStr(.Item("승인시간"))
                            Else
                                pCardInfo.CARD_WORK = eCARD_WORK.승인취소
                                pCardResult.CARD_OK_TM = util.NullToStr(.Item("승인시간"))
                            End If
                            pCardInfo.VAT = util.NullToNum(.Item("세액"))
                            pCardInfo.BONGSA = util.NullToNum(.Item("봉사료"))
                            pCardInfo.GUM = util.NullToNum(.Item("합계"))
                        End With
                    Else
                        ' A missing record shows the approval number and logs the SQL, but
                        ' printing still goes on with whatever pCardResult already holds.
                        MsgBox(Me.pCardResult.CARD_OK_NO, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, " 지정된 카드사정보 자료없음")
                        Call util.DebugToFile("지정된 카드사정보 자료없음_[" & sql, False)
                    End If
                End If
            End If
            Call util.DebugToFile("카드단말기승인B", False)
            ' The two price-print settings are saved here and restored after printing, because a
            ' value of 2 (ask) is overwritten by the user's answer for this receipt only.
            protcolDev = config.cfgFPJAN
            protcolID = config.cfgDANGA_PR

            If config.cfgFPJAN = 2 Then
                ' The answers map in opposite ways: Yes sets cfgFPJAN to 1, but Yes sets
                ' cfgDANGA_PR to 0.
                If MsgBox("고객용 프린터에 출력할까요?", MsgBoxStyle.YesNo, "가격출력") = MsgBoxResult.Yes Then
                    config.cfgFPJAN = 1
                Else
                    config.cfgFPJAN = 0
                End If

            End If

            If config.cfgDANGA_PR = 2 Then
                If MsgBox("고객용 계산서에 가격 출력할까요?", MsgBoxStyle.YesNo, "가격출력") = MsgBoxResult.Yes Then
                    config.cfgDANGA_PR = 0
                Else
                    config.cfgDANGA_PR = 1
                End If
            End If

            '행별 단가에 부가세포함 되어있음
            If util.cfg숫자("전표옵션", "세금계산서_단가에_부가세포함", "") = 3 Then
                ' Option value 3 sends printing through cfg전표단말기2줄할인율 instead of CARD_카드내역인쇄.
                cfg전표단말기2줄할인율()
            Else
                CARD_카드내역인쇄()
            End If

            Call util.DebugToFile("카드단말기승인C", False)

            ' The second copy uses the same routine, and since the prompts were already answered
            ' it does not ask again.
            If Me.p공급자용인쇄 = 2 Then
                If util.cfg숫자("전표옵션", "세금계산서_단가에_부가세포함", "") = 3 Then
                    cfg전표단말기2줄할인율()
                Else
                    CARD_카드내역인쇄()
                End If
            End If

            config.cfgFPJAN = protcolDev
            config.cfgDANGA_PR = protcolID
            ' Disconnect follows the same port rule as connect, so ports 2 and 3 are never
            ' disconnected here.
            If util.cfg숫자("카드사정보", "카드사PORT", "") = 2 Or util.cfg숫자("카드사정보", "카드사PORT", "") = 3 Then
            Else
                KiccDLL.epDisConnect()
            End If

            Call util.DebugToFile("_카드단말기승인_E_PRINT_카드결과1", False)
        End If
    End Sub

End Class
