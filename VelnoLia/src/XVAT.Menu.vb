Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the entry screen's layout. The default value is written to the configuration first,
    ''' so the settings read back into s화면설정 right after already hold it. Only then are the title,
    ''' widths and list redrawn from those settings.
    ''' </summary>
    Private Sub ctm폭양식디폴트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm폭양식디폴트.Click
        Dim aa As Array = FreeFormUtil.F043_세금계산서등록화면()
        util.cfg("세금계산서등록화면", aa(0, 0))

        ' s화면설정 is re-read with the avie and avid keys rather than the key just written.
        s화면설정 = util.cfg(avie, avid)
        av제목표시()
        e폭표시(True)
        F읽기("")
    End Sub

    Private Sub ctm복수공급자선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm복수공급자선택.Click
        mu복수공급자선택(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the charge for sending electronic invoices.
    ''' </summary>
    Private Sub ctm송신요금확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm송신요금확인.Click
        VatUtil.P전자계산서인증(1, 0, True, "", True)
    End Sub

    ''' <summary>
    ''' The two menu items differ only in the kind passed, which picks which web page opens.
    ''' </summary>
    Private Sub ctm1건1장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm1건1장.Click
        mu전자Open(1)
    End Sub

    Private Sub ctm2건1장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm2건1장.Click
        mu전자Open(2)
    End Sub

    ''' <summary>
    ''' Opens the electronic-invoice web page for every checked row in column 0 of fpS. Each checked
    ''' row is validated in turn, and any failure exits before the browser starts, so the page opens
    ''' for all selected invoices or for none. Each row adds its 상대업체특성 text followed by "'," to the
    ''' list, so rows A and B give "A',B',".
    ''' </summary>
    Private Sub mu전자Open(ByVal asKind As Integer)
        If fpS.RowCount = 0 Then Exit Sub

        Dim r As Integer
        ' Keeps the current row index so it survives the loop below.
        i재선택행 = fpS.ActiveRowIndex

        Dim li업체idx As Integer
        Dim bfind As Boolean = False
        ' The loop only looks for a first checked row, so the user gets a notice instead of
        ' silently getting nothing.
        For r = 0 To fpS.RowCount - 1
            If fpS.Cells(r, 0).Value = True Then
                bfind = True
                Exit For
            End If
        Next
        If bfind = False Then
            util.SIGN("선택된 세금계산서가 없습니다.", 2, "알림", True, False, True)
            Exit Sub
        End If

        Dim sKind As String = ""
        Dim sKey1 As String
        Dim sKey2 As String = ""
        Dim sList As String = ""

        Dim cnn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        ' avjt is searched below through its DefaultView, so this call has to come before the
        ' loop.
        avkq(cnn, True, False)
        Dim li_cnt As Integer = 0
        For r = 0 To fpS.RowCount - 1
            If fpS.Cells(r, 0).Value = True Then
                li_cnt += 1
                sKey1 = fpS.Cells(r, f.pos("계산서종류", True, True)).Text
                sList += fpS.Cells(r, f.pos("상대업체특성", True, True)).Text & "',"
                li업체idx = util.drVAL(fpS.Cells(r, f.pos("업체키", True, True)).Text, True)
                ' DataView.Find searches on the view's sort key and returns -1 when no row
                ' matches. A missing company key aborts the whole batch and reports the 1-based
                ' row number.
                avju = avjt.DefaultView.Find(li업체idx)
                If avju = -1 Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("조회되지 않은 데이터가 있습니다." & CStr(r + 1), MsgBoxStyle.Critical, "오류")
                    Exit Sub
                End If
                ' Only invoices whose kind is 계산서 or 승인서 may be sent to the web page.
                If (sKey1 <> "계산서" And sKey1 <> "승인서") Then
                    MsgBox("행 " & CStr(r + 1), MsgBoxStyle.Critical, "거래처 주민번호가 다릅니다=>" & "위치" & " ==> " & sKey1)
                    Exit Sub
                End If
                ' The counter rises before this test, so the 101st checked row stops the batch.
                If li_cnt > 100 Then
                    MsgBox("행 " & CStr(r + 1), MsgBoxStyle.Critical, "100건이상 동시에 조회할수 없습니다.")
                    Exit Sub
                End If
            End If
        Next
        If sList = "" Then
            Me.Cursor = Cursors.Arrow
            util.SIGN("선택한 데이타가 존재하지않습니다.", 2, "알림", True, False, True)
            Exit Sub
        End If

        Dim u_path As String
        ' Kind 1 and any other kind lead to two addresses that differ only in port.
        If asKind = 1 Then
            ' The list is escaped so its quotes and commas reach the page as one query value.
            u_path = "http://weboffice.vendor.example/vatadmin/login.asp?GalneLio=" & Uri.EscapeDataString(sList)
        Else
            u_path = "http://weboffice.vendor.example:8088/vatadmin/login.asp?GalneLio=" & Uri.EscapeDataString(sList)
        End If
        System.Diagnostics.Process.Start("iexplore", u_path)
    End Sub

    Private Sub bt저장후종이인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장후종이인쇄.Click
        ' The save returns how many rows it stored, and zero or less means nothing further
        ' happens. When the reloaded list holds exactly one invoice, that row is ticked and
        ' printed at once. The list is then reloaded with an empty argument to restore the normal
        ' view.
        Dim li_행 As Integer = mu전자계산서인증관련저장()
        If li_행 > 0 Then
            F읽기("저장된데이타 조회중....." & CStr(li_행))
            If fpS.RowCount = 1 Then
                '하나일경우 바로 조회
                fpS.Cells(0, f.pos("조회", True, True)).Value = True
                bt인쇄_Click(sender, e)
            End If
            F읽기("")
        End If
    End Sub

    Private Sub bt저장후전자발행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장후전자발행.Click
        ' With the write-date printing omitted, electronic issue is refused up front.
        If Me.ck작성일자인쇄생략.Checked = True Then
            MsgBox("전자계산서 발행시 미리보기에서 작성일자를 출력하셔야합니다.")
            Exit Sub
        End If
        If VatUtil.config전자계산서_서버정상() = False Then Exit Sub

        ' The status is the first character of cell (10,25) of the sales sheet. If that cell is
        ' empty, the status becomes 발행대기 further down.
        Dim li_status As String = util.drLEFT(FpS매출.Cells(10, 25).Text, 1)
        Dim sJuminNo As String = FpS매출.Cells(2, 20).Text.Trim
        sJuminNo = util.STRT(sJuminNo, "-", "")
        sJuminNo = util.STRT(sJuminNo, "_", "")
        ' After hyphens and underscores are removed, only a 10-character number is checked against
        ' the closed-business lookup. If the lookup fails, the check is skipped. For any other
        ' result without the X0369 prefix, the user must confirm before going on.
        If sJuminNo.Length = 10 Then  '사업자등록번호일경우에만 검사
            Dim qt As String = ""
            util.휴폐업사업자번호조회(sJuminNo, qt, False)
            If qt <> "확인실패" Then
                If util.drLEFT(qt, 5) <> "X0369" Then
                    '정상이 아닐경우에만 질문
                    If MsgBox(qt & "  계속하시겠습니까?", MsgBoxStyle.YesNo, sJuminNo) <> MsgBoxResult.Yes Then Exit Sub
                End If
            End If
        End If

        li_status = util.StrIF(li_status = "", "발행대기", li_status)

        If VatUtil.F전자계산서작성일자체크(util.DTOC4(Me.dt작성.Value, False), li_status, "", False) = False Then Exit Sub

        ' Whenever the status is not 입력가능, an entered 당초승인번호 must be exactly 24 characters after
        ' trimming. A blank one is allowed.
        If li_status <> "입력가능" Then
            If Me.tb당초승인번호.Text.Trim.Length > 0 Then
                If Me.tb당초승인번호.Text.Trim.Length <> 24 Then
                    MsgBox("당초승인번호 24자리를 확인하십시요", MsgBoxStyle.Information, tb당초승인번호.Text)
                    Exit Sub
                End If
            End If
        End If

        ' After saving, a single reloaded row is ticked 전자발행 and issued directly. Several rows are
        ' only reloaded, and the user picks from them.
        Dim r As Integer = mu전자계산서인증관련저장()
        If r > 0 Then
            F읽기("저장된데이타 조회중....." & CStr(r))
            If fpS.RowCount = 1 Then
                fpS.Cells(0, f.pos("전자발행", True, True)).Value = True
                bt전자계산서_Click(sender, e)
            Else
                F읽기("")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every cell's text from fpS into a new frmPRINT sheet by the same row and column
    ''' index. The column layout set up by fp정의 therefore has to line up with fpS. The form is
    ''' registered in config.al독립폼 before it is shown.
    ''' </summary>
    Private Sub ctm목록인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm목록인쇄.Click
        If fpS.RowCount = 0 Then Exit Sub

        Dim ss As String
        Dim ssXVATList As String = "세금계산서조회"
        Dim r As Integer
        Dim c As Integer
        Dim fpx As New frmPRINT

        config.al독립폼.Add(New Object() {fpx, ""})
        fpx.spFIELD = f.spFIELD
        fpx.F항목변경값불러오기("세금계산서조회", 0)

        fpx.spEXTEND = f.spEXTEND
        ss = "계산서조회"
        ' A configured title wins, and otherwise a fixed default title is used.
        If util.cfgRead(ss, "", "") <> "" Then
            fpx.Text = util.TRIM(util.cfgRead(ss, "", ""))
        Else
            fpx.Text = "전자계산서 목룍"
        End If

        fpx.Title = fpx.Text
        fpx.c환경폭디폴트 = ssXVATList

        fpx.fp정의(True, True)
        ' Column 0 holds the selection checkboxes in fpS, so it is hidden on the printout.
        fpx.fp.Sheets(0).Columns(0, 0).Visible = False

        fpx.fpS.RowCount = fpS.RowCount
        For r = 0 To fpS.RowCount - 1
            For c = 0 To fpS.ColumnCount - 1
                fpx.fpS.Cells(r, c).Text = fpS.Cells(r, c).Text
            Next
        Next
        If fpx.fpS.RowCount = 0 Then
            util.SIGN("자료가 없습니다", 2, "알림", True, False, True)
            Exit Sub
        End If

        ' The totals row is added first, and then cell 1 of the last row, the totals row, gets the
        ' fixed text.
        fpx.P합계표시(False, False, , 0, False, 1, False)
        fpx.fpS.Cells(fpx.fpS.RowCount - 1, 1).Text = "합계"

        ' The list becomes a child window of the main form only when the 폭표시 setting is 0.
        If util.cfg숫자("폭표시", , "") = 0 Then
            fpx.MdiParent = config.n메인폼
        End If

        fpx.Show()
    End Sub

    Private Sub ctm조회선택계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm조회선택계산서.Click
        ' avis tells cm조회 which mode to run in: C for viewing the selected invoice, A for copying
        ' it as a new one.
        avis = "C"
        cm조회()
    End Sub

    Private Sub ctm추가선택계산서복사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm추가선택계산서복사.Click
        If fpS.RowCount = 0 Then Exit Sub
        avis = "A"
        cm조회()
    End Sub

    Private Sub ctm국세청전송방법설정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm국세청전송방법설정.Click
        ' The dialog is modal, so the re-check below runs only after the user closes it.
        Dim newfrm As New EtaxDemonWay()
        newfrm.ShowDialog()
        '설정값 다시 확인
        mu전자계산서확인()
    End Sub

    ''' <summary>
    ''' Turns a packed date-time string into readable text. It takes fields at positions 1, 5, 7, 9,
    ''' 11 and 13, with lengths 4, 2, 2, 2, 2 and 2. Labels are added for year, month, day, hour and
    ''' minute, and the last two characters are appended with no label. A blank input returns an
    ''' empty string.
    ''' </summary>
    Private Function F일시표시(ByVal asValue As String) As String
        If asValue.Trim.Length = 0 Then Return ("")
        Dim qt As New System.Text.StringBuilder()
        qt.Append(util.SUBS(asValue, 1, 4))
        qt.Append("년")
        qt.Append(util.SUBS(asValue, 5, 2))
        qt.Append("월")
        qt.Append(util.SUBS(asValue, 7, 2))
        qt.Append("일 ")
        qt.Append(util.SUBS(asValue, 9, 2))
        qt.Append("시")
        qt.Append(util.SUBS(asValue, 11, 2))
        qt.Append("분")
        qt.Append(util.SUBS(asValue, 13, 2))

        Return qt.ToString()

    End Function

    Private Sub ctm공급받는자용전자인쇄조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm공급받는자용전자인쇄조회.Click
        If fpS.RowCount = 0 Then Exit Sub

        ' Only the active row is used here, not the checked rows.
        Dim r As Integer = fpS.ActiveRowIndex
        Dim li업체idx As Integer = util.drVAL(Me.fpS.Cells(r, f.pos("업체키", True, True)).Text, True)

        Dim cnn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        avkq(cnn, True, True)

        avju = avjt.DefaultView.Find(li업체idx)
        If avju = -1 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("조회되지 않은 데이터가 있습니다." & CStr(r + 1), MsgBoxStyle.Critical, "오류")
            Exit Sub
        End If

        Dim sJuminNo As String
        Dim ls_maipInfo As String = fpS.Cells(r, f.pos("거래처메일주소", True, True)).Text

        sJuminNo = util.STRT(fpS.Cells(r, f.pos("공급자주민번호", True, True)).Text, "-", "").Trim
        Dim sStatus As String = fpS.Cells(r, f.pos("전자계산서상태", True, True)).Text

        ' The raw status is converted, and the page opens only when the converted value is 확인실패.
        ' Any other value shows a notice and stops.
        sStatus = VatUtil.P전자계산서상태(sStatus, True)
        If sStatus <> "확인실패" Then
            util.SIGN("취소된 세금계산서가 없습니다.", 2, "알림", True, False, True)
            Exit Sub
        End If

        ' The mail-address cell goes out as the biznum parameter, and the supplier number goes out
        ' with its hyphens removed.
        System.Diagnostics.Process.Start("iexplore", "http://weboffice.vendor.example:8088/vatadmin_user/login_user.asp?biznum=" & Uri.EscapeDataString(ls_maipInfo) & "&JuminNo=" & Uri.EscapeDataString(sJuminNo))

    End Sub

    Private Sub bt메일재전송공급자인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt메일재전송공급자인쇄.Click
        avmn(sender, e)
    End Sub

    ''' <summary>
    ''' Copies row r of fpS back into the entry fields. After each group of controls is set, the
    ''' matching handler is called directly with a placeholder sender and empty arguments.
    ''' </summary>
    Private Sub F입력란채우기(ByVal r As Integer)
        tb당초승인번호.Text = fpS.Cells(r, f.pos("당초승인번호", True, True)).Text
        dt작성.Value = util.CTOD(fpS.Cells(r, f.pos("작성일자", True, True)).Text)
        av작성일자이전(New Object, New System.EventArgs)

        Dim sKind As String = fpS.Cells(r, f.pos("과세구분", True, True)).Text
        ' Tax code 1 selects 과세, 2 selects 면세 and 3 selects 영세. Any other value, blank included,
        ' selects 비과세.
        If sKind = "1" Then
            rd과세.Checked = True
        ElseIf sKind = "2" Then
            rd면세.Checked = True
        ElseIf sKind = "3" Then
            rd영세.Checked = True
        Else
            rd비과세.Checked = True
        End If
        av과세구분(New Object, New System.EventArgs)

        Dim sKiKind As String = fpS.Cells(r, f.pos("영수구분", True, True)).Text
        ' 영수 and 청구 select their own buttons, and any other text selects 공란.
        If sKiKind = "영수" Then
            rd영수.Checked = True
        ElseIf sKiKind = "청구" Then
            rd청구.Checked = True
        Else
            rd공란.Checked = True
        End If
        av영수청구(New Object, New System.EventArgs)

        Dim qt As String = fpS.Cells(r, f.pos("부서담당", True, True)).Text
        ' Date-omission is ticked only when 부서담당 is II or MM, and cleared for every other value.
        If qt = "II" OrElse qt = "MM" Then
            ck작성일자인쇄생략.Checked = True
        Else
            ck작성일자인쇄생략.Checked = False
        End If

        Dim iR As Integer
        For iR = 1 To 4
            ' Only non-blank 거래1 to 거래4 cells are copied, so a blank cell leaves that picker's
            ' earlier date in place.
            If fpS.Cells(r, f.pos("거래" & util.PSTR(iR), True, True)).Text <> "" Then
                Select Case iR
                    Case 1
                        dt거래1.Value = util.CTOD(fpS.Cells(r, f.pos("거래1", True, True)).Text)
                    Case 2
                        dt거래2.Value = util.CTOD(fpS.Cells(r, f.pos("거래2", True, True)).Text)
                    Case 3
                        dt거래3.Value = util.CTOD(fpS.Cells(r, f.pos("거래3", True, True)).Text)
                    Case 4
                        dt거래4.Value = util.CTOD(fpS.Cells(r, f.pos("거래4", True, True)).Text)
                End Select
            End If
        Next

        ' The cell text is converted to an Integer implicitly, so the 업체키 column is expected to
        ' hold a number. Zero or a negative key skips the company lookup.
        i거래처코드 = fpS.Cells(r, f.pos("업체키", True, True)).Text
        If i거래처코드 > 0 Then
            Dim qt1 As String
            Dim qt2() As String
            Dim li1 As Integer

            Dim cnn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
            ' The integer key is placed straight into the SQL text, and the adapter is kept in
            ' avjs.
            avjs = New System.Data.OleDb.OleDbDataAdapter("Select * from 업체 where 업체코드=" & i거래처코드, cnn)
            Dim ds As New System.Data.DataTable
            avjs.Fill(ds)
            If ds.Rows.Count > 0 Then
                With ds.Rows(0)
                    qt1 = util.NullToStr(.Item("구분인증방법"))
                    ' 구분인증방법 is split on commas, and its first part labels the customer when it is
                    ' non-blank. Otherwise 거래처코드 is used, and either way the key follows in
                    ' parentheses, as in "ABC(12)".
                    qt2 = util.drSPLIT(qt1, ",", 2, 1000)
                    qt1 = qt2(0)
                    li1 = util.drVAL(qt2(1), True)
                    If qt1.Trim.Length = 0 Then
                        Me.lb거래처코드.Text = util.NullToStr(.Item("거래처코드")) & "(" & CStr(i거래처코드) & ")"
                    Else
                        Me.lb거래처코드.Text = qt1 & "(" & CStr(i거래처코드) & ")"
                    End If
                    ' The 부서담당 combo is filled from the same one-row company table.
                    VatUtil.make부서담당combo(ds, Me.cb부서담당호출)
                End With
            End If
        End If
    End Sub

End Class
