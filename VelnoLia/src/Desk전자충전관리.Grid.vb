Imports System.Data.OleDb

Partial Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table scanned over rows 0 to 5. Column 0 is matched against the per-unit charge count,
    ''' column 1 gives 과세구분, column 2 gives the unit price (negated when used), and column 3 is
    ''' appended to the mail body.
    ''' </summary>
    Private ipy As Object(,)

    ''' <summary>
    ''' Handles a tick in one of five flag columns. It loads the order's row, decodes its
    ''' requirements, sets the matching flag, re-encodes and saves through the command builder, then
    ''' calls F선택행읽기.
    ''' </summary>
    Private Sub fp_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
        Dim 어댑터 As System.Data.OleDb.OleDbDataAdapter
        Dim 빌더 As OleDbCommandBuilder
        Dim 테이블 As DataTable
        Dim 연결 As OleDbConnection
        Dim 체크값 As Boolean
        Dim 행, 필드 As Integer
        행 = e.Row
        필드 = e.Column
        Dim 쿼리 As String
        Dim 업체명 As String
        Select Case 필드
            ' Column indexes are looked up by header name through fpS유틸.pos. Clicks in any other
            ' column fall through and do nothing.
            Case fpS유틸.pos("처리제외여부", True, True), _
                fpS유틸.pos("입금여부", True, True), _
                fpS유틸.pos("계산서발행여부", True, True), _
                fpS유틸.pos("용지승인여부", True, True), _
                fpS유틸.pos("영남지사처리여부", True, True)
                ' Auto refresh is switched off before the save starts.
                ck자동갱신.Checked = False
                체크값 = CBool(fpS.Cells(행, 필드).Value)
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                현재주문순번 = CInt(fpS.Cells(행, fpS유틸.pos("주문번호", True, True)).Value)
                연결 = New OleDbConnection(config.HostConnStr)
                쿼리 = "SELECT * FROM [주문구비요청목록] WHERE [주문번호] = " & 현재주문순번
                어댑터 = New OleDbDataAdapter(쿼리, 연결)
                빌더 = New OleDbCommandBuilder(어댑터)
                테이블 = New DataTable()
                ' Any failure, including an order with no row (Rows(0) then throws), is reported
                ' with the query text and ends the handler before the check report. Finally still
                ' restores the cursor on that Return.
                Try
                    어댑터.Fill(테이블)
                    ipd = util.NullToStr(테이블.Rows(0).Item("구비사항"))
                    ' The stored text is decoded before one flag is changed and the whole is
                    ' re-encoded, so only the clicked column's flag is set below.
                    현재주문.Decoding(ipd)
                    Select Case 필드
                        Case fpS유틸.pos("처리제외여부", True, True)
                            ' A tick stores 제외 and records the current user as 제외자. Clearing the
                            ' tick stores 정상 and still overwrites 제외자.
                            현재주문.처리제외여부 = util.StrIF(체크값, "제외", "정상")
                            현재주문.제외자 = config.xID
                        Case fpS유틸.pos("입금여부", True, True)
                            ' The other four flags store 완료 when ticked and an empty string when
                            ' cleared.
                            현재주문.입금여부 = util.StrIF(체크값, "완료", "")
                        Case fpS유틸.pos("계산서발행여부", True, True)
                            현재주문.계산서발행여부 = util.StrIF(체크값, "완료", "")
                        Case fpS유틸.pos("용지승인여부", True, True)
                            현재주문.용지승인여부 = util.StrIF(체크값, "완료", "")
                        Case fpS유틸.pos("영남지사처리여부", True, True)
                            현재주문.영남지사처리여부 = util.StrIF(체크값, "완료", "")
                    End Select
                    ' The re-encoded text replaces the 구비사항 column, and the adapter's
                    ' builder-generated UPDATE writes it back.
                    ipd = 현재주문.Encoding()
                    테이블.Rows(0).Item("구비사항") = ipd
                    어댑터.Update(테이블)
                    F선택행읽기()
                Catch ex As Exception
                    util.F에러리포트("구비사항저장오류 : " & 쿼리 & "<<>>" & ex.Message, "Desk전자충전관리", False)
                    Return
                Finally
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                End Try
                '체크리포트
                If 필드 = fpS유틸.pos("입금<1>", True, True) And 체크값 And fpS.Cells(행, fpS유틸.pos("업체명", True, True)).BackColor.ToString = Drawing.Color.Red.ToString Then
                    업체명 = fpS.Cells(행, fpS유틸.pos("업체명", True, True)).Text
                    ' Only a Yes answer records the charge sale and sends the shortage mail.
                    If MsgBox(" 충전금액", MsgBoxStyle.YesNo, 업체명) = MsgBoxResult.Yes Then
                        '메일보내기
                        충전부족메일(업체명)
                        Return
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Records a negative-priced sale split into units of 110000 and then mails the vendor details.
    ''' For example, 충전금액 330000 and 충전수 60 give 충전기수 3 and 기수당충전수 20. The ipy row whose column 0
    ''' equals 20 is chosen, 수량 becomes 3, and 단가 is minus that row's column 2.
    ''' </summary>
    Private Sub 충전부족메일(ByVal 업체명 As String)
        Dim 명령 As System.Data.OleDb.OleDbCommand
        Dim 전표 As TIOSHEET
        Dim 신규번호 As Integer
        Dim 수량 As Decimal
        Dim 위치 As Integer
        Dim 선택 As Integer = -1
        Dim 과세구분 As Integer
        Dim 단가 As Decimal
        Dim 연결 As OleDbConnection
        Dim 거래처정보 As String
        Dim 기수당금액, 기수당충전수, 충전기수 As Integer
        '금일대리점충전금액
        Dim 충전금액 As Integer = CInt(util.drVAL(fpAIS.Cells(3, 1).Text, True))
        '충전기수
        충전기수 = 1
        기수당금액 = 충전금액
        Dim 본문 As String
        Dim 충전수 As Integer = 현재주문.충전수
        기수당충전수 = 충전수
        ' Amounts of 110000 or less stay a single unit with the full count. CInt rounds, so 250000
        ' gives 2.27, which becomes 2 units.
        If 충전금액 > 110000 Then
            충전기수 = CInt(충전금액 / 110000)
            기수당금액 = 110000
            기수당충전수 = CInt(충전수 / 충전기수)
        End If
        ' When several rows match, the last one wins.
        For 위치 = 0 To 5
            If ipy(위치, 0) = 기수당충전수 Then
                선택 = 위치
            End If
        Next
        ' With no matching row, a message titled with 충전수 is shown, and nothing is saved or
        ' mailed.
        If 선택 = -1 Then
            MsgBox("문제가 있습니다. ", MsgBoxStyle.Critical, 충전수)
            Return
        End If
        과세구분 = CInt(ipy(선택, 1))
        수량 = 충전기수
        단가 = CDec(ipy(선택, 2) * -1)
        연결 = New OleDbConnection(config.VipConnStr)
        전표 = New TIOSHEET
        연결.Open()
        신규번호 = 전표.F신규번호(연결, util.DTOC(config.x서버시계, False, 0), "", "", True)
        전표.Dispose()
        '거래저장
        명령 = 연결.CreateCommand

        명령.Parameters.Add("판매처", OleDbType.Integer)
        명령.Parameters.Add("연계거래처", OleDbType.Integer)
        명령.Parameters.Add("매출일자", OleDbType.VarChar, 8)
        명령.Parameters.Add("과세구분", OleDbType.Integer)
        명령.Parameters.Add("구입처", OleDbType.Integer)
        명령.Parameters.Add("상품", OleDbType.Integer)
        명령.Parameters.Add("수량단위", OleDbType.VarChar, 255)
        명령.Parameters.Add("수량", OleDbType.Decimal)
        명령.Parameters.Add("단가", OleDbType.Decimal)
        명령.Parameters.Add("공급가", OleDbType.Decimal)
        명령.Parameters.Add("VAT", OleDbType.Decimal)
        명령.Parameters.Add("운임", OleDbType.Integer)
        명령.Parameters.Add("비과세", OleDbType.Integer)
        For 위치 = 1 To 15
            명령.Parameters.Add("수금" & 위치, OleDbType.Decimal).Value = 0
        Next
        명령.Parameters.Add("결제구분", OleDbType.Integer)
        명령.Parameters.Add("비고", OleDbType.VarChar, 255)
        명령.Parameters.Add("매입단가", OleDbType.Decimal)

        명령.Parameters("판매처").Value = 신규번호
        명령.Parameters("연계거래처").Value = 0
        명령.Parameters("매출일자").Value = util.DTOC(config.x서버시계, False, 0)
        명령.Parameters("과세구분").Value = 과세구분
        명령.Parameters("구입처").Value = 26039
        명령.Parameters("상품").Value = 3
        명령.Parameters("비고").Value = 업체명
        명령.Parameters("단가").Value = 단가
        명령.Parameters("수량").Value = 수량
        명령.Parameters("공급가").Value = 수량 * 단가
        명령.Parameters("VAT").Value = util.ROUND(수량 * 단가 * 0.1, 0)
        명령.Parameters("운임").Value = 59
        명령.Parameters("비과세").Value = 0
        명령.Parameters("매입단가").Value = 0
        명령.Parameters("수량단위").Value = util.TimeStamp()
        명령.Parameters("결제구분").Value = 0

        명령.CommandText = "INSERT Into 거래" & util.cYY(config.x서버시계.Year) & _
        "(판매처,연계거래처,매출일자,과세구분,구입처,상품,수량단위,수량,단가,공급가,부가세,운임,비과세," & _
        util.REPL("수금", 15) & _
        "결제구분,비고,구입매출여부,입금통장내역,메모정보,결제자,MARK,매입단가) " & _
        "VALUES(@판매처,@연계거래처,@매출일자,@과세구분,@구입처,@상품,@수량단위,@수량,@단가,@공급가,@부가세,@운임,@비과세," & _
        "@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금,@수금," & _
        "@결제구분,@비고,0,'','충전부족메일보냄',0,0,@매입단가)"
        ' An insert error is only shown in a message box. Finally closes the connection either
        ' way.
        Try
            명령.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message & " (거래저장)")
        Finally
            연결.Close()
        End Try

        '메일보냄
        거래처정보 = read거래처정보("37")
        본문 = "충전부족메일<<>>" & 업체명 & "<br>" & 거래처정보 & _
            "<br><br>총충전수 : " & 충전수 & "<br>총금액 : " & 수량 * 단가 & _
            "<br><br>" & ipy(선택, 3)
        ' The mail is sent even when the insert above failed. Its total is 수량 times 단가, so it is
        ' negative.
        util.F메일송신("charge@mail.example", "admin@mail.example", "전자충전 충전부족 알림", util.STRT(본문, "<<>>", "<br>"), "", False)
    End Sub

    ''' <summary>
    ''' Escape closes the form. Handled stops the grid from processing the key further.
    ''' </summary>
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Dim 키 As Keys

        키 = e.KeyCode

        Select Case 키
            Case Keys.Escape
                e.Handled = True
                Me.Close()

        End Select

    End Sub


    Private Sub fp_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp.SelectionChanged
    End Sub

    ''' <summary>
    ''' Resets the form to its empty state. It clears the question and answer boxes, puts 답변처리중 in
    ''' the answer box, disables the input group, empties both sheets and starts a fresh 현재주문.
    ''' </summary>
    Private Sub F화면초기화()
        config.OCommMsgBank.set초기화("")
        현재주문 = New COrderMsn
        요청정보 = "`"
        질문jid = """"
        bt휴대폰.ForeColor = SystemColors.ControlText
        bt메일.ForeColor = SystemColors.ControlText
        imgDN.ForeColor = SystemColors.ControlText
        lb질문일자.Text = ""
        tb질문.Text = ""
        tb답변자.Text = ""
        tb질문업체.Text = ""
        tb질문업체정보.Text = ""
        tb답변.Text = "답변처리중"
        tb휴대폰.Text = ""
        gb입력.Enabled = False

        fpAIS.RowCount = 0
        Fp계좌조회S.RowCount = 0
    End Sub
End Class
