Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills grid row i from form-level fields and then colours its cells. The fields are iap for
    ''' status, iah and iai for the question and answer timestamps, ian for the customer, iao for
    ''' the publisher, iaj for the title, and iau. ibd decodes iau, and supplies the payment,
    ''' invoice, paper-approval, exclusion and custom-production flags. Every column is found by its
    ''' header name through m_목록열위치.pos, so this code does not depend on column order. Colour rules run
    ''' in a fixed sequence, and a later rule overwrites an earlier one on the same cell. The method
    ''' also writes the shared lb질문일자 label and the m_경과시간 field, so the last row refreshed decides
    ''' their values.
    ''' </summary>
    Private Sub F행갱신(ByVal i As Integer, Optional ByVal isClear As Boolean = False)
        If isClear Then
            ' Blanks the text of every column in row i, so a column this method never writes
            ' cannot keep the previous order's value.
            Me.fpS.Cells(i, 0, i, Me.fpS.ColumnCount - 1).Text = ""
        End If
        ' The position of a name in this list is its image index in i평가아이콘, and iaw is matched
        ' against these names.
        Dim 평가리스트() As String = New String() {"", "NoReplyArrow", "ReplyArrow", "Warning", "Urgent", "ToDoListChange"}

        fpS.Cells(i, m_목록열위치.pos("생산처리평가", True, True)).Value = Nothing
        Try
            ' The cell was emptied just above, so an iaw missing from the list leaves it empty.
            ' Array.IndexOf then returns -1, the image lookup throws, and the empty Catch swallows
            ' the error.
            If iaw <> "" Then fpS.Cells(i, m_목록열위치.pos("생산처리평가", True, True)).Value = Me.i평가아이콘.Images(Array.IndexOf(평가리스트, iaw))
        Catch ex As Exception
        End Try
        fpS.Cells(i, m_목록열위치.pos("진행상태", True, True)).Text = iap
        fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).ForeColor = Color.Black
        ' The status cell's colours depend on iap: orange for 과제접수중, white for 설계완료, blue for 설계승인
        ' and grey text for anything else. The black foreground set just above covers the branches
        ' that do not set their own.
        If iap = "과제접수중" Then
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).BackColor = Color.Orange
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).ForeColor = Color.White
        ElseIf iap = "설계완료" Then
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).ForeColor = Color.Black

            ' A 설계완료 row is greyed when the customer starts with either listed prefix or the
            ' recipient starts with "문". Or evaluates all three tests.
            If util.drLEFT(ian, 5) = "조회된주문" Or util.drLEFT(ian, 6) = "수정가능납기" Or util.drLEFT(iam, 1) = "문" Then
                fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).ForeColor = Color.LightGray
            End If
        ElseIf iap = "설계승인" Then
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).BackColor = Color.Blue
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).ForeColor = Color.White
        Else
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("배경변경", True, True)).ForeColor = Color.LightGray
        End If

        lb질문일자.Text = iah
        fpS.Cells(i, m_목록열위치.pos("처리요청사항", True, True)).Text = iaq
        ' iaq is kept only for a 설계승인 row whose 처리요청사항 cell is non-empty. Every other row shows
        ' iar instead.
        If iap <> "설계승인" Or fpS.Cells(i, m_목록열위치.pos("처리요청사항", True, True)).Text = "" Then
            fpS.Cells(i, m_목록열위치.pos("처리요청사항", True, True)).Text = iar
        End If

        ' D is a seven-character prefix of today's date, used to hide the date part of this
        ' month's timestamps.
        Dim D As String = util.drLEFT(util.DTOC4(Today, False), 7)
        ' Shows iah from position 9 onward. Its first seven characters are appended in parentheses
        ' only when they differ from D, so entries from the current period show just the short
        ' part.
        fpS.Cells(i, m_목록열위치.pos("질문등록일", True, True)).Text = util.SUBS(iah, 9, 10000000) + util.StrIF(util.drLEFT(iah, 7) = D, "", "(" + util.drLEFT(iah, 7))
        ' m_경과시간 holds the age of the question and feeds the 10-minute rule below. iah must be
        ' parseable by CDate.
        m_경과시간 = Now.Subtract(CDate(iah))
        ' Compares the first 10 characters of iah with dt1 as strings. This orders the dates
        ' correctly only while both share DTOC4's fixed-width format. Older entries are greyed
        ' before the status check, so an old 과제접수중 question is never shown in red.
        If util.drLEFT(iah, 10) < util.DTOC4(dt1.Value, False) Then
            fpS.Cells(i, m_목록열위치.pos("질문", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("질문", True, True)).ForeColor = Color.LightGray

        ElseIf iap = "과제접수중" And m_경과시간.TotalMinutes >= 10 Then
            fpS.Cells(i, m_목록열위치.pos("질문", True, True)).BackColor = Color.Red
            fpS.Cells(i, m_목록열위치.pos("질문", True, True)).ForeColor = Color.White
        Else
            fpS.Cells(i, m_목록열위치.pos("질문", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("질문", True, True)).ForeColor = SystemColors.ControlText
        End If

        ' The answer timestamp uses the same string comparison with dt1 as the question, but here
        ' only the text colour changes.
        If util.drLEFT(iai, 10) < util.DTOC4(dt1.Value, False) Then
            fpS.Cells(i, m_목록열위치.pos("답변", True, True)).ForeColor = Color.LightGray
        Else
            fpS.Cells(i, m_목록열위치.pos("답변", True, True)).ForeColor = SystemColors.ControlText
        End If

        fpS.Cells(i, m_목록열위치.pos("처리나의업무", True, True)).Text = ial
        ' Mirrors the question column, except that a differing seven-character prefix is appended
        ' after a colon.
        fpS.Cells(i, m_목록열위치.pos("답변", True, True)).Text = util.SUBS(iai, 9, 10000000) + util.StrIF(util.drLEFT(iai, 7) = D, "", ":" + util.SUBS(iai, 1, 7))
        fpS.Cells(i, m_목록열위치.pos("거래처", True, True)).Text = ian
        fpS.Cells(i, m_목록열위치.pos("출판사", True, True)).Text = iao
        fpS.Cells(i, m_목록열위치.pos("도서명", True, True)).Text = iaj
        fpS.Cells(i, m_목록열위치.pos("주문수량", True, True)).Text = iak
        fpS.Cells(i, m_목록열위치.pos("현재업무", True, True)).Text = ial

        ' w1 is read from characters 6 to 7 of iat. A value of 1 or less leaves the worker blank;
        ' otherwise, for example, w1 = 5 shows config.aFWORK(4).
        Dim w1 As Integer = CInt(util.drVAL(util.SUBS(iat, 6, 2), True))
        If w1 <= 1 Then
            fpS.Cells(i, m_목록열위치.pos("담당작업자", True, True)).Text = ""
        Else
            fpS.Cells(i, m_목록열위치.pos("담당작업자", True, True)).Text = config.aFWORK(w1 - 1)
        End If

        fpS.Cells(i, m_목록열위치.pos("수신업무", True, True)).Text = iel()
        ' Decoding must run before any ibd property is read, both here and in the flag checks at
        ' the end. The raw iau is also shown in 분류2.
        ibd.Decoding(iau)
        fpS.Cells(i, m_목록열위치.pos("제외자", True, True)).Value = util.BooIF(ibd.처리제외여부 = "Y", True, False)
        fpS.Cells(i, m_목록열위치.pos("제외자", True, True)).Text = ibd.제외자

        fpS.Cells(i, m_목록열위치.pos("입금처리", True, True)).Value = util.BooIF(ibd.입금여부 = "Y", True, False)
        fpS.Cells(i, m_목록열위치.pos("계산서발행", True, True)).Value = util.BooIF(ibd.계산서발행여부 = "Y", True, False)
        fpS.Cells(i, m_목록열위치.pos("용지승인", True, True)).Value = util.BooIF(ibd.용지승인여부 = "Y", True, False)
        fpS.Cells(i, m_목록열위치.pos("맞춤제작", True, True)).Value = util.BooIF(ibd.맞춤제작여부 = "Y", True, False)
        fpS.Cells(i, m_목록열위치.pos("예금주", True, True)).Text = ibd.예금주
        fpS.Cells(i, m_목록열위치.pos("입금일자", True, True)).Text = ibd.입금일자4자리DOT
        fpS.Cells(i, m_목록열위치.pos("입금액", True, True)).Text = util.TRA(CDec(ibd.입금액), "", "", -1, -1)
        fpS.Cells(i, m_목록열위치.pos("No", True, True)).Text = ibd.dNo
        fpS.Cells(i, m_목록열위치.pos("고객코드", True, True)).Text = ibd.V고객코드
        fpS.Cells(i, m_목록열위치.pos("VAT", True, True)).Text = ibd.VAT
        fpS.Cells(i, m_목록열위치.pos("SEQ", True, True)).Text = ibd.SEQ
        fpS.Cells(i, m_목록열위치.pos("PAPER", True, True)).Text = ibd.PAPER
        fpS.Cells(i, m_목록열위치.pos("FWORK", True, True)).Text = ibd.FWORK
        ' The three flags are concatenated. "YYY" means all are set, and an all-blank result means
        ' nothing has been entered; neither case is highlighted.
        Dim 입력확인상태 As String = (ibd.입금여부 + ibd.계산서발행여부 + ibd.용지승인여부)

        ' Resets the three check cells first, because the grid row is reused and highlights from
        ' an earlier order would otherwise remain.
        fpS.Cells(i, m_목록열위치.pos("입금처리", True, True)).BackColor = SystemColors.Control
        fpS.Cells(i, m_목록열위치.pos("계산서발행", True, True)).BackColor = SystemColors.Control
        fpS.Cells(i, m_목록열위치.pos("용지승인", True, True)).BackColor = SystemColors.Control
        ' Only a partly completed set is highlighted. Example: "YNY" turns just 계산서발행 OrangeRed.
        If 입력확인상태 <> "YYY" And 입력확인상태.Trim() <> "" Then
            If fpS.Cells(i, m_목록열위치.pos("입금처리", True, True)).Value = False Then
                fpS.Cells(i, m_목록열위치.pos("입금처리", True, True)).BackColor = Color.OrangeRed
            End If
            If fpS.Cells(i, m_목록열위치.pos("계산서발행", True, True)).Value = False Then
                fpS.Cells(i, m_목록열위치.pos("계산서발행", True, True)).BackColor = Color.OrangeRed
            End If
            If fpS.Cells(i, m_목록열위치.pos("용지승인", True, True)).Value = False Then
                fpS.Cells(i, m_목록열위치.pos("용지승인", True, True)).BackColor = Color.OrangeRed
            End If
        End If

        fpS.Cells(i, m_목록열위치.pos("출고처", True, True)).Text = m_작업번호
        fpS.Cells(i, m_목록열위치.pos("받는분성명", True, True)).Text = iam
        fpS.Cells(i, m_목록열위치.pos("분류2", True, True)).Text = iau
        fpS.Cells(i, m_목록열위치.pos("분류3", True, True)).Text = iav
        fpS.Cells(i, m_목록열위치.pos("분류4", True, True)).Text = ""

        ' This w1 colouring of 분류1 is a base that the marker checks below may override. 분류5 keeps
        ' it except in the 의뢰 case. Example: w1 = 3 gives cyan, w1 = 6 gives blue, and w1 ≤ 1
        ' gives white.
        If w1 > 1 And w1 <> 3 And w1 <> 4 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.Blue
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).BackColor = Color.Blue
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).ForeColor = Color.White
        ElseIf w1 = 3 Or w1 = 4 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.Cyan
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.Black
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).BackColor = Color.Cyan
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).ForeColor = Color.Black
        Else
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.Black
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).ForeColor = Color.Black
        End If

        ' Marker symbols in the customer name are tested in this order, and only the first match
        ' colours 분류1. Clearing the font here matters because only the ± branch assigns m_분류1글꼴.
        Dim 배경色 As Boolean = util.drAT("별표", ian, False) > 0
        fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).Font = Nothing
        fpS.Cells(i, m_목록열위치.pos("현재업무", True, True)).BackColor = Color.White
        fpS.Cells(i, m_목록열위치.pos("현재업무", True, True)).ForeColor = Color.Black
        If 배경色 Or (util.drAT("별표", ian, False) > 0 AndAlso util.drAT("배경변경", iao, False) > 0) Or
          (util.drAT("별표", ian, False) > 0 AndAlso util.drAT("배경변경", iao, False) > 0) Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.Green
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White
        ElseIf util.drAT("※", ian, False) > 0 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.Indigo
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White

        ElseIf util.drAT("≫", ian, False) > 0 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.LimeGreen
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White

        ElseIf util.drAT("☆", ian, False) > 0 OrElse util.drAT("☆", ian, False) > 0 OrElse util.drAT("☆", ian, False) > 0 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = ColorTranslator.FromHtml("#0099FF")
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.Black

        ElseIf util.drAT("♥", ian, False) > 0 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.Violet
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White

        ElseIf util.drAT("△", ian, False) > 0 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.Orange
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White

        ElseIf util.drAT("卿", ian, False) > 0 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.DarkGoldenrod
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White

        ElseIf iaq = "의뢰" AndAlso iaj = "√" Then
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).BackColor = Color.Black
            fpS.Cells(i, m_목록열위치.pos("분류5", True, True)).ForeColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.Black
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White
        ElseIf util.drAT("±", ian, False) > 0 Then
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).BackColor = Color.OrangeRed
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).ForeColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("분류1", True, True)).Font = m_분류1글꼴

        ElseIf util.drLEFT(iam, 1) = "문" Then
            fpS.Cells(i, m_목록열위치.pos("현재업무", True, True)).BackColor = Color.Goldenrod
            fpS.Cells(i, m_목록열위치.pos("현재업무", True, True)).ForeColor = Color.White
        Else
            fpS.Cells(i, m_목록열위치.pos("현재업무", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("현재업무", True, True)).ForeColor = Color.Black

        End If
        ' A negative iaf marks 생산처리성명 red-orange. Other values restore the inherited colours.
        If iaf < 0 Then
            fpS.Cells(i, m_목록열위치.pos("생산처리성명", True, True)).BackColor = ColorTranslator.FromHtml("#FF3104")
            fpS.Cells(i, m_목록열위치.pos("생산처리성명", True, True)).ForeColor = Color.Black
        Else
            fpS.Cells(i, m_목록열위치.pos("생산처리성명", True, True)).BackColor = Color.Empty
            fpS.Cells(i, m_목록열위치.pos("생산처리성명", True, True)).ForeColor = Color.Empty
        End If
        ' Parses the formatted amount back from the cell text, and paints it yellow at or above
        ' 247500.
        If util.drVAL(fpS.Cells(i, m_목록열위치.pos("입금액", True, True)).Text, True) >= 247500 Then
            fpS.Cells(i, m_목록열위치.pos("입금액", True, True)).ForeColor = Color.Yellow
        Else
            fpS.Cells(i, m_목록열위치.pos("입금액", True, True)).ForeColor = Color.Empty
        End If

        fpS.Cells(i, m_목록열위치.pos("출고처", True, True)).BackColor = Color.Empty
        fpS.Cells(i, m_목록열위치.pos("출고처", True, True)).ForeColor = Color.Empty
        fpS.Cells(i, m_목록열위치.pos("제외자", True, True)).ForeColor = Color.Empty
        ' 출고처 gets black-on-white only when all three flags are set.
        If ibd.is입금여부 And ibd.is용지승인여부 And ibd.is계산서발행여부 Then
            fpS.Cells(i, m_목록열위치.pos("출고처", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("출고처", True, True)).ForeColor = Color.Black
        End If
        ' This check runs after the all-flags check, so an excluded row is always greyed even when
        ' every flag is set.
        If ibd.is처리제외여부 Then
            fpS.Cells(i, m_목록열위치.pos("출고처", True, True)).BackColor = Color.White
            fpS.Cells(i, m_목록열위치.pos("출고처", True, True)).ForeColor = Color.LightGray
            fpS.Cells(i, m_목록열위치.pos("제외자", True, True)).ForeColor = Color.LightGray
        End If
        If ibd.is맞춤제작여부 Then
            fpS.Cells(i, m_목록열위치.pos("맞춤제작", True, True)).ForeColor = Color.Yellow
            fpS.Cells(i, m_목록열위치.pos("맞춤제작", True, True)).BackColor = Color.Green
        End If
    End Sub

End Class
