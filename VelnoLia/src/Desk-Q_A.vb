Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form
#Region "QA테이블"

    ''' <summary>
    ''' Rebuilds the request queue from the server. It picks an extra SQL condition from the search
    ''' mode `a` (0 means the choice in cb검색조건) and the search text, runs the query, and leaves the
    ''' screen untouched when the result equals the previous snapshot 이전조회표 cell by cell. Otherwise it
    ''' copies the result into 화면조회표 and 이전조회표, filters 화면조회표's view by the checked menu item, sizes fpS,
    ''' and walks the view twice: first calling or reserved rows, then the rest, passing each row's
    ''' running position to F행표시. Row values reach F행표시 only through shared fields such as hqq, hqx
    ''' and hqv, so each pass reloads them from the current row before that call. Two passes over
    ''' the unfiltered result then fill the title bar, lb당일, lb평균처리시간 and config.x상담창_대기.
    ''' </summary>
    Private Sub F전체읽기(Optional ByVal a As Integer = -1)
        Me.Cursor = Cursors.WaitCursor
        ' hpg keeps the mode exactly as passed, before a 0 is replaced by the combo box index
        ' below.
        hpg = a

        Dim al시작취소 As ArrayList
        Dim al전자인증서 As ArrayList
        Dim n금일건방해받음, n전자인증서접수, iAnswerToday, iAnswerTodayNow As Integer
        Dim 대기시간sec합계, 대기시간sec최대, 대기시간sec용, ap As Integer
        Dim n인증서위치, n용지위치 As Integer
        Dim sFilter As String
        Dim sTime As String
        Dim sDate = util.DTOC4(Me.dt1.Value, False)

        If a = 0 Then a = Me.cb검색조건.SelectedIndex
        ' Modes 0 and -2 match customer names by prefix. Single quotes are doubled so the typed
        ' text stays inside the SQL literal.
        If (a = 0 OrElse a = -2) AndAlso Me.tb검색.Text.Trim <> "" Then
            검색조건절 = " and (고객명 like '" & Me.tb검색.Text.Trim.Replace("'", "''") & "%'" + _
                  ")"
        ElseIf a = -3 AndAlso Me.tb검색.Text.Trim <> "" Then
            ' The dashes and underscores are removed from the text box itself, so the user sees
            ' the text that was searched. The extension number may match anywhere and is limited
            ' to the picked date.
            tb검색.Text = util.STRT(tb검색.Text, "-", "")
            tb검색.Text = util.STRT(tb검색.Text, "_", "")
            '내선번호로 검색한다.
            검색조건절 = " and (내선번호 like '%" + tb검색.Text.Trim.Replace("'", "''") + _
                "%' and sdate>='" + sDate + _
                "' and sdate<='" + sDate + _
                "' )"
        ElseIf a = 1 AndAlso Me.tb검색.Text.Trim <> "" Then
            검색조건절 = " and (거래처코드 ='" & Me.tb검색.Text.Trim.Replace("'", "''") & "'" + _
                ")"
        ElseIf a = 2 AndAlso Me.tb검색.Text.Trim <> "" Then
            검색조건절 = " and (서비스번호 ='" & Me.tb검색.Text.Trim.Replace("'", "''") & "'" + _
                ")"
        ElseIf a = 3 AndAlso Me.tb검색.Text.Trim <> "" Then
            ' Modes 3 and 4 let F멀티조건SQL build the condition on the body text or the answer text.
            검색조건절 = F멀티조건SQL("본문내용", Me.tb검색.Text.Trim)
        ElseIf a = 4 AndAlso Me.tb검색.Text.Trim <> "" Then
            검색조건절 = F멀티조건SQL("답변내용", Me.tb검색.Text.Trim)
        ElseIf a = 50 AndAlso Me.tb검색.Text.Trim <> "" Then
            ' Mode 50 requires the text in both 주요설명 and 상호, using util.SQL대표자_상호 for each column.
            검색조건절 = " and " + _
                util.SQL대표자_상호("주요설명", Me.tb검색.Text.Trim) + _
                " and " + _
                util.SQL대표자_상호("상호", Me.tb검색.Text.Trim) + _
                " "
        ElseIf Me.ctm모바일신청.Checked Then
            ' With no search text, the mobile menu item keeps only rows without a customer code
            ' requested on the picked date.
            검색조건절 = " and (ISNULL(거래처코드,'')='' and 요청명안 >='" & sDate & "' and 요청명안 <='" & sDate & "')"
        Else
            ' In the default case a row is kept when it has a customer code or was requested on
            ' the picked date.
            검색조건절 = " and (ISNULL(거래처코드,'')<>'' or (요청명안 >='" & sDate & "' and 요청명안 <='" & sDate & "'))  "
        End If

        ' At most 2000 rows are fetched unless the full view is chosen below.
        Dim iMaxN = 2000


        Dim b전체보기 As Boolean
        ' The full view needs mode -2 and a positive util.drAT result for "<" in the search text;
        ' every other mode gets the capped query.
        If a <> -2 OrElse util.drAT("<", Me.tb검색.Text, False) <= 0 Then
            b전체보기 = False
        Else
            b전체보기 = True
        End If

        Dim sSQL As String

        If b전체보기 Then

            ' The query is hrn followed by the condition 검색조건절, newest receipt first.
            sSQL = "select " + hrn + " " + 검색조건절 + " order by 접수시간 desc"

        Else

            sSQL = "select top " + CStr(iMaxN) + " " + hrn + " " + 검색조건절 + " order by 접수시간 desc"
        End If

        Try
            ' If the query fails, the error is reported and 읽은조회표 keeps the table from the previous
            ' call.
            읽은조회표 = UtilWebService.QryHome(sSQL, False)
        Catch ex As Exception
            util.F에러리포트("select " + sSQL + vbCrLf + ex.Message, , False)
        End Try

        ' An empty result leaves the grid, counters and labels as they were.
        If 읽은조회표.Rows.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        '신규 데이타 출력준비
        If b전체보기 Then
            읽은조회표.DefaultView.Sort = "QA완료" + " ASC" + ", 접수시간" + " DESC"
        Else
            읽은조회표.DefaultView.Sort = "QA확정건" + " DESC" + ", 접수시간" + " DESC"
        End If


        ' Unless hqb forces a redraw, a result with the same row count is compared with 이전조회표 cell
        ' by cell, by index on Rows, so view sorting does not affect it. Example: 30 rows in both
        ' and one differing cell sets bChg and redraws; no difference returns early and the grid
        ' is untouched. The "보기" column is never compared.
        If Not hqb Then
            If 읽은조회표.Rows.Count > 0 AndAlso 읽은조회표.Rows.Count = 이전조회표.Rows.Count Then
                Dim bChg As Boolean
                For n = 0 To 읽은조회표.Rows.Count - 1
                    For m = 0 To 읽은조회표.Columns.Count - 1
                        Dim oValue As Object, oPValue As Object
                        Select Case 읽은조회표.Columns(m).ColumnName.ToLower
                            Case "완료답변보기", "정보열람", "대기상태(내용분류)"
                                oValue = util.NullToStr(읽은조회표.Rows(n)(m))
                                oPValue = util.NullToStr(이전조회표.Rows(n)(m))
                            Case "문의건수", "선작성필수항목수"
                                oValue = util.NullToNum(읽은조회표.Rows(n)(m))
                                oPValue = util.NullToNum(이전조회표.Rows(n)(m))
                            Case "보기"
                                oValue = ""
                                oPValue = ""
                            Case Else
                                oValue = util.NullToStr(읽은조회표.Rows(n)(m))
                                oPValue = util.NullToStr(이전조회표.Rows(n)(m))
                        End Select
                        ' Both sides are Objects, so the comparison binds at run time; columns
                        ' passed through NullToNum are compared as numbers.
                        If oValue <> oPValue Then
                            bChg = True
                            Exit For
                        End If
                    Next
                    If bChg Then Exit For
                Next
                If Not bChg Then
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
        End If
        ' hqb is cleared so the next call compares again, and the shared waiting counters are
        ' reset before the calling-row pass adds to them.
        hqb = False
        util.arrDecFILL(config.x상담창_대기, 0)

        Dim b금일건확인 As Boolean = False
        Dim b상담방해 As Boolean = False
        Dim bRefresh전자인증서, bRefresh용지주문이력 As Boolean
        Dim sCNClock As String = "25000000" 'default
        ' Starts at -1 so the first row gets position 0. Both grid passes share it, so the second
        ' pass continues the numbering: three calling rows take 0 to 2, and the rest start at 3.
        Dim n시작대상수 As Integer = -1
        al시작취소 = New ArrayList
        al전자인증서 = New ArrayList
        Dim al용지주문이력 = New ArrayList
        sFilter = Nothing

        ' 화면조회표 gets its own copy so its filter and sort leave 읽은조회표's view alone. 이전조회표 becomes the
        ' snapshot for the next call's comparison.
        화면조회표 = 읽은조회표.Copy()
        이전조회표 = 읽은조회표.Copy()


        ' Modes -3 to 4 with search text leave sFilter as Nothing and show every fetched row. Only
        ' without search text (or in mode 50) does the checked menu item choose a filter.
        If (a = 0 OrElse a = -2 OrElse a = -3) AndAlso Me.tb검색.Text.Trim <> "" Then
        ElseIf a = 1 AndAlso Me.tb검색.Text.Trim <> "" Then
        ElseIf a = 2 AndAlso Me.tb검색.Text.Trim <> "" Then
        ElseIf a = 3 AndAlso Me.tb검색.Text.Trim <> "" Then
        ElseIf a = 4 AndAlso Me.tb검색.Text.Trim <> "" Then
        Else

            If Me.ctm용지주문검색날짜.Checked Then
                sFilter = "statecode='M' and rdate2='" & sDate & "'"
            ElseIf Me.ctm쇼핑몰주문검색.Checked Then
                sFilter = "analysischk like '%쇼핑몰연동건%'" + _
                    " and rdate2='" & sDate & "'" + _
                    " and def_tran='정상' "

            ElseIf Me.ctm전자인증서검색.Checked Then
                sFilter = "(faxno ='전자인증서' or faxname='자료전송건') and rdate2='" & sDate & "'"
            ElseIf Me.ctm일반QnA.Checked Then
                sFilter = "def_type<>'전자인증서' and def_tran='정상'" + _
                " and rdate2>='" & sDate & "' and rdate2<='" & sDate & "'"
            ElseIf Me.ctm모바일신청.Checked Then
                sFilter = "isnull(group7,'')<>'' and rdate2='" & sDate & "'"
            ElseIf Me.ctm기술요청검색.Checked Then
                sFilter = "((faxno ='기술요청' And (analysischk <> '요청취소' and analysischk <> '완료현황')) or " & _
                    "(analysischk =''  and STATECODE ='D')  or " & _
                    "(analysischk =''  and STATECODE ='I')) " + _
                    " and rdate2='" & sDate & "'"

            ElseIf Me.ctm휴대폰인증검색.Checked Then
                sFilter = "((faxno like '%자동%' And (analysischk <> '요청취소' and analysischk <> '완료현황')) or " & _
                    "(analysischk =''  and STATECODE  like 'D8%') or  (analysischk =''  and STATECODE like 'I8%'))" + _
                    " and rdate2='" & sDate & "'"
            ElseIf Me.ctm자동결제검색.Checked Then
                sFilter = "((faxname = '300M자동결제' And faxno = '카드자동결제') or faxname  = '300M자동결제취소' or faxname = '전자결제정상') and (analysischk <> '요청취소' and analysischk <> '완료현황')" + _
                    " and rdate2='" & sDate & "'"
            ElseIf Me.ctm완료답변제외.Checked Then
                sFilter = "def_type='자동결제' and def_tran='완료답변'" + _
                " and RESULT<>'취소'" + _
                " and rdate2>='" & sDate & "' and rdate2<='" & sDate & "'"

            Else
                sFilter = Nothing
            End If
        End If
        sFilter = util.STRT(sFilter, "(dbo.chk_상호(wname)='1' or wname='기존고객')", "1=1")
        sFilter = util.STRT(sFilter, " and sid<10987 ", "")
        sFilter = util.STRT(sFilter, " and sid=9260 ", "")
        sFilter = util.STRT(sFilter, " and sid=7975 ", "")
        sFilter = util.STRT(sFilter, " and sid=27556 ", "")
        sFilter = util.STRT(sFilter, " and sid=9997 ", "")
        sFilter = util.STRT(sFilter, " and sid=59030 ", "")
        sFilter = util.STRT(sFilter, " and sid=16655 ", "")
        sFilter = util.STRT(sFilter, " and sid=63742 ", "")
        sFilter = util.STRT(sFilter, " and sid=59451 ", "")
        sFilter = util.STRT(sFilter, " and etc_customerID like '61%000%'", "")
        sFilter = util.STRT(sFilter, " and Lookstatement5 like '2012%'", "")

        ' A filter of Nothing shows all rows in the view.
        화면조회표.DefaultView.RowFilter = sFilter
        If b전체보기 Then
            화면조회표.DefaultView.Sort = "진행상태값" + " ASC" + ", 등록시간" + " DESC"
        Else
            화면조회표.DefaultView.Sort = "확정건" + " DESC" + ", 접수시간" + " DESC"
        End If

        ' The grid is emptied before resizing only when its row count changes; otherwise existing
        ' rows are reused.
        If fpS.RowCount <> 화면조회표.DefaultView.Count Then fpS.RowCount = 0
        fpS.RowCount = 화면조회표.DefaultView.Count

        ' First pass: only rows whose status is 통화중 or 고객통화중, or whose 진행상태 starts with "예약#".
        For n = 0 To 화면조회표.DefaultView.Count - 1
            Dim dr = 화면조회표.DefaultView(n)
            hqx = util.NullToStr(dr("진행상태값"))
            hqt = util.NullToStr(dr("진행상태"))
            hqo = util.NullToStr(dr("등록시간"))
            hqp = util.NullToStr(dr("접수시간"))
            hre = util.NullToStr(dr("FAXNO"))
            hrb = util.NullToStr(dr("SUBJECT"))
            hrc = util.NullToStr(dr("CONTENTS1"))
            hqv = util.NullToStr(dr("회신번호"))
            hqq = util.NullToStr(dr("거래처코드"))
            hqr = util.NullToStr(dr("서비스번호"))
            hrf = util.NullToStr(dr("CustClass"))
            hqm = Convert.ToInt32(util.NullToNum(dr("Flag")))
            If hqx = "통화중" Or hqx = "고객통화중" Or util.drLEFT(hqt, 3) = "예약#" Then
                n시작대상수 += 1
                ' Counts rows replied on the server clock's date; the second pass adds to the same
                ' total.
                If util.drLEFT(dr("회신일자"), 10) = util.DTOC4(config.x서버시계, False) Then
                    iAnswerTodayNow += 1
                End If
                hql = CInt(dr("답변예정시각"))
                hqq = util.NullToStr(dr("거래처코드"))
                hqr = util.NullToStr(dr("서비스번호"))
                hqs = ""
                hqx = util.NullToStr(dr("진행상태값"))
                hqt = util.NullToStr(dr("진행상태"))
                hqm = Convert.ToInt32(util.NullToNum(dr("Flag")))
                hqy = util.NullToStr(dr("요청명안"))
                hqv = util.NullToStr(dr("회신번호"))
                hqz = util.NullToStr(dr("상호"))
                hqw = util.NullToStr(dr("대표자"))
                hrf = util.NullToStr(dr("CustClass"))

                '금일건방해받음
                If dr("확정건방해") = "통화중" Then
                    ' For a row marked 통화중 in 확정건방해, the first unfinished row of the same customer
                    ' with a service number is looked up in the full result. Its service number,
                    ' in brackets, replaces the company name in hqz before F행표시 is called.
                    n금일건방해받음 += 1
                    b금일건확인 = True
                    For m = 0 To 읽은조회표.DefaultView.Count - 1
                        Dim drKeep = 읽은조회표.DefaultView(m)
                        If hqq = util.NullToStr(drKeep("거래처코드")) AndAlso util.NullToStr(drKeep("진행상태값")) <> "완료답변" AndAlso util.NullToStr(drKeep("서비스번호")) <> "" Then
                            hqz = "(" + util.NullToStr(drKeep("서비스번호")) + ")"
                            Exit For
                        End If
                        drKeep = Nothing
                    Next
                ElseIf hqx = "고객통화중(연락요구)" Then
                    '요청방해받음.
                    b상담방해 = True
                End If

                ' Waiting counts are kept only in the default mode -1. Slot 3 compares a
                ' two-character slice of the subject as text, so "11" counts and "09" does not.
                If a = -1 Then
                    If hqx = "처리중" Then
                        config.x상담창_대기(1) += 1
                        If util.SUBS(hrb, 6, 2) > "10" Then
                            config.x상담창_대기(3) += 1
                        End If
                    ElseIf hqx = "인증확인중" Then
                        config.x상담창_대기(2) += 1
                    End If
                End If

                '보조창 알림
                If a = -1 AndAlso Me.ctm전자인증서검색.Checked Then
                    ' The first repeat of the certificate key taken from the reply number shows
                    ' one message and stops duplicate checks for the rest of this call. The
                    ' message gives the row's 1-based position.
                    If Not bRefresh전자인증서 Then
                        n인증서위치 = al전자인증서.IndexOf(util.SUBS(hqv, 9, 10))
                        If n인증서위치 = -1 Then
                            al전자인증서.Add(util.SUBS(hqv, 9, 10))
                        Else
                            MsgBox(al전자인증서(n인증서위치) & "-" & "로 동일인증서가 있습니다." & "-" & hqq, MsgBoxStyle.Critical, "동일인증서가 귀하의" + CStr(n시작대상수 + 1) + "번째 미완건보다 앞에 있습니다.")
                            bRefresh전자인증서 = True
                        End If
                    End If
                End If

                ' Same duplicate check for paper orders, with a key taken from a different offset
                ' of the reply number, reported through util.SIGN instead of a message box.
                If a = -1 AndAlso Me.ctm용지주문검색날짜.Checked Then
                    If Not bRefresh용지주문이력 Then
                        n용지위치 = al용지주문이력.IndexOf(util.SUBS(hqv, 8, 10))
                        If n용지위치 = -1 Then
                            al용지주문이력.Add(util.SUBS(hqv, 8, 10))
                        Else
                            util.SIGN("[용지주문처리]" & al용지주문이력(n용지위치) & ":" & hqq & "(" & "귀하의 " & (n시작대상수 + 1) & "번째미완건보다 앞에 있습니다.", 2, , True, False, True)
                            bRefresh용지주문이력 = True
                        End If
                    End If
                End If
                F행표시(n시작대상수, True)
            End If
        Next
        ' Second pass: exactly the rows the first pass skipped, numbered after them.
        For n = 0 To 화면조회표.DefaultView.Count - 1
            Dim dr = 화면조회표.DefaultView(n)
            hqx = util.NullToStr(dr("진행상태값"))
            hqt = util.NullToStr(dr("진행상태"))
            If Not hqx = "통화중" And Not hqx = "고객통화중" And Not util.drLEFT(hqt, 3) = "예약#" Then
                n시작대상수 += 1
                If sCNClock <> util.drLEFT(util.NullToStr(dr("회신일자")), 10) Then
                    sCNClock = util.drLEFT(dr("회신일자"), 10)
                End If
                '변경되면
                If util.drLEFT(util.NullToStr(dr("회신일자")), 10) = util.DTOC4(config.x서버시계, False) Then
                    iAnswerTodayNow += 1
                End If
                hql = CInt(dr("답변예정시각"))
                hqq = util.NullToStr(dr("거래처코드"))
                hqr = util.NullToStr(dr("서비스번호"))
                hqs = ""
                hqx = util.NullToStr(dr("진행상태값"))
                hqt = util.NullToStr(dr("진행상태"))
                hrb = util.NullToStr(dr("SUBJECT"))
                hrc = util.NullToStr(dr("CONTENTS1"))
                hqm = Convert.ToInt32(util.NullToNum(dr("Flag")))
                hqo = util.NullToStr(dr("등록시간"))
                hqp = util.NullToStr(dr("접수시간"))
                hqy = util.NullToStr(dr("요청명안"))
                hqv = util.NullToStr(dr("회신번호"))
                hqz = util.NullToStr(dr("상호"))
                hqw = util.NullToStr(dr("대표자"))
                hre = util.NullToStr(dr("FaxNo"))
                hrf = util.NullToStr(dr("CustClass"))
                F행표시(n시작대상수, False)
            End If
        Next

        ' Runs over the unfiltered result. It counts rows whose CustClass starts with "전" and
        ' collects the distinct 진행상태 texts, whose count goes into lb당일.
        For n = 0 To 읽은조회표.DefaultView.Count - 1
            Dim dr = 읽은조회표.DefaultView(n)

            hrf = util.NullToStr(dr("CustClass"))
            If util.SUBS(hrf, 1, 1) = "전" Then
                '전자인증서
                n전자인증서접수 += 1
            End If

            hqx = util.NullToStr(dr("진행상태값"))
            hqo = util.NullToStr(dr("등록시간"))
            hqp = util.NullToStr(dr("접수시간"))
            hqv = util.NullToStr(dr("회신번호"))
            hqy = util.NullToStr(dr("요청명안"))
            hqt = util.NullToStr(dr("진행상태"))
            hqm = Convert.ToInt32(util.NullToNum(dr("Flag")))
            hqq = util.NullToStr(dr("거래처코드"))


            If al시작취소.IndexOf(hqt) = -1 Then
                al시작취소.Add(hqt)
            End If

        Next

        ' Waiting-time pass over the unfiltered result.
        For n = 0 To 읽은조회표.DefaultView.Count - 1
            Dim dr = 읽은조회표.DefaultView(n)

            hrf = util.NullToStr(dr("CustClass"))

            hqx = util.NullToStr(dr("진행상태값"))
            hqo = util.NullToStr(dr("등록시간"))
            hqp = util.NullToStr(dr("접수시간"))
            hqv = util.NullToStr(dr("회신번호"))
            hqy = util.NullToStr(dr("요청명안"))
            hqt = util.NullToStr(dr("진행상태"))
            hqm = Convert.ToInt32(util.NullToNum(dr("Flag")))
            hqq = util.NullToStr(dr("거래처코드"))
            ' From here sDate and sTime hold the parts of each row's 등록시간, no longer the picked
            ' date.
            sDate = util.SUBS(hqo, 1, 10)
            sTime = util.SUBS(hqo, 12, 5)
            '푸쉬메시징 접수시각 통일
            If ctm푸쉬알람서비스.Checked AndAlso hqx = "접수완료" Then
                ' 대기시간sec용 keeps the longest wait among received rows. Once it exceeds 60 and more
                ' than 60 seconds have passed since 마지막조회시각, hsv gets the customer code and 마지막조회시각
                ' restarts the interval.
                ap = util.F시간차(hqo, util.DTOC4(config.x서버시계, False) & " " + util.drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5))
                If ap > 대기시간sec용 Then
                    대기시간sec용 = ap
                End If
                If 대기시간sec용 > 60 Then

                    Dim ts As TimeSpan = Now.Subtract(마지막조회시각)
                    Dim mi As Integer = CInt(ts.TotalSeconds)
                    If mi > 60 Then
                        ' 60 초 이상 걸린 경우를 대비하여, 알림창 띄우기
                        hsv(hqq)
                        마지막조회시각 = Now
                        대기시간sec용 = ap
                    End If
                End If
            End If
            ' Rows still being handled are measured up to the server clock; all others from
            ' registration to receipt.
            If hqx = "처리중" Or hqx = "인증확인중" Then
                ap = util.F시간차(hqo, util.DTOC4(config.x서버시계, False) & " " + util.drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5))
            Else
                ap = util.F시간차(hqo, hqp)
            End If
            ' Only rows received and registered on the picked date count. Registrations from 09:30
            ' to 12:30 always count; others are skipped on Saturdays and outside 09:00 to 17:01.
            ' Example: 08:45 is skipped, 10:00 Saturday counts, 13:00 Saturday is skipped. Times
            ' compare as "HH:mm" text.
            If util.SUBS(hqp, 1, 10) = util.DTOC4(dt1.Value, False) Then
                If sDate = util.DTOC4(dt1.Value, False) Then
                    If sTime >= "09:30" AndAlso sTime <= "12:30" Then

                    ElseIf dt1.Value.DayOfWeek = DayOfWeek.Saturday OrElse sTime < "09:00" OrElse sTime > "17:01" Then
                        Continue For
                    End If
                    ' Rows with the listed reply-number prefixes, a 진행상태 starting with "_", a
                    ' negative Flag or 요청명안 "완료현황" are left out of the count and the sum.
                    If util.drLEFT(hqv, 6) <> "070-86" AndAlso util.drLEFT(hqv, 6) <> "02-502" AndAlso util.drLEFT(hqv, 3) <> "15-" AndAlso util.drLEFT(hqv, 7) <> "070-854" AndAlso util.drLEFT(hqv, 6) <> "02-903" AndAlso util.drLEFT(hqv, 6) <> "02-881" AndAlso util.drLEFT(hqv, 6) <> "02-882" AndAlso util.drLEFT(hqv, 6) <> "02-782" AndAlso util.drLEFT(hqv, 9) <> "1500-0000" AndAlso util.drLEFT(hqv, 5) <> "02-72" AndAlso util.drLEFT(hqv, 4) <> "0505" AndAlso util.drLEFT(hqt, 1) <> "_" AndAlso hqm >= 0 AndAlso hqy <> "완료현황" Then
                        iAnswerToday += 1
                        대기시간sec합계 += ap
                        ' The maximum wait comes only from rows still at 접수완료, measured up to the
                        ' server clock.
                        If hqx = "접수완료" Then
                            ap = util.F시간차(hqo, util.DTOC4(config.x서버시계, False) & " " + util.drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5))
                            If ap > 대기시간sec최대 Then
                                대기시간sec최대 = ap
                            End If
                        End If
                    End If
                End If
            End If
        Next

        Dim sMin As Decimal
        ' The code treats the wait as seconds. Example: 150 gives 2.5 minutes in slot 0.
        sMin = 대기시간sec최대 / 60

        config.x상담창_대기(0) = sMin
        If is보조창모드 Then
            Text = Me.tb검색.Text + "        " + CStr(n전자인증서접수) + "/" + _
                CStr(fpS.RowCount) + "/" + _
                CStr(읽은조회표.Rows.Count) + " "
        Else
            Text = "Total :" + CStr(n금일건방해받음) + "/" + _
                CStr(n전자인증서접수) + "/" + _
                CStr(fpS.RowCount) + "/" + _
                CStr(읽은조회표.Rows.Count) + " "
        End If
        '행정품목

        Dim s = ""
        For n = 0 To config.al행정품목.Count - 1
            s += config.al행정품목.Item(n) & "|"
        Next
        s = util.drLEFT(s, s.Length - 1)
        Dim connection1 As System.Data.OleDb.OleDbConnection
        Dim adapter1 As System.Data.OleDb.OleDbDataAdapter
        Dim table1 As System.Data.DataTable
        ' Counts the picked day's inquiries that have a classification row in the yearly table
        ' named from the picked year.
        sSQL = "select cr1.fid from CarryOn.dbo.문의내역 as cr1 (nolock) " + _
            "join CarryOn.dbo.분류고객_" + util.cYY(CInt(util.cYY(dt1.Value.Year))) + " as b (nolock) on cr1.fid=b.문의번호 and b.분류=" + _
            CStr(CByte(32)) + " and b.구분 in ( " + _
            util.DTOC(dt1.Value, False, 0) + ")"
        ' Fill opens and closes the connection itself.
        connection1 = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        adapter1 = New System.Data.OleDb.OleDbDataAdapter(sSQL, connection1)
        table1 = New DataTable
        ' On failure the error is reported and table1 stays empty, so the label shows 0 for this
        ' part.
        Try
            adapter1.Fill(table1)
        Catch ex As System.Data.OleDb.OleDbException
            util.F에러리포트("MSSQL:" + sSQL + vbCrLf + ex.Message, , False)
        Catch ex As Exception
            util.F에러리포트("QOLE:" + sSQL + vbCrLf + ex.Message, , False)
        End Try
        ' Format is classified count / distinct statuses / fetched rows = classified plus fetched.
        ' Example: 12/5/40=52.
        lb당일.Text = CStr(table1.Rows.Count) + "/" + CStr(al시작취소.Count) + "/" + _
            CStr(읽은조회표.Rows.Count) + "=" + CStr(table1.Rows.Count + 읽은조회표.Rows.Count) + " "
        config.xDeskQNA_lb당일 = lb당일.Text
        '평균처리시간
        Dim dtms As TimeSpan
        Dim dtm As Decimal
        Dim dts As Decimal
        If iAnswerToday > 0 Then
            ' Example: a sum of 900 over 4 rows gives 225 seconds, so dtm is 3 and dts is 45,
            ' shown as 3분45초.
            dtms = config.x서버시계.AddSeconds(대기시간sec합계 / iAnswerToday).Subtract(config.x서버시계)

            dtm = util.drINT(CDec(dtms.TotalMinutes))
            dts = util.ROUND(CDec(dtms.TotalSeconds - (dtm * 60)), 0)
            lb평균처리시간.Text = CStr(dtm) + "분" + CStr(dts) + "초"
        Else
            ' With no counted row the average label is cleared.
            lb평균처리시간.Text = ""
        End If
        hse(True)
        hsj()
        ' The cursor is restored here and on both early returns.
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region
End Class
