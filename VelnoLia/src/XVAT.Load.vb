Imports VelnoLia.util
Imports VelnoLia.util_Farpoint
Imports FarPoint.Win.Spread
Imports ed6Ijd6V48tSg9p6EG

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    Private avid As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4("XVAT.avid")
    Private avie As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4("XVAT.avie")
    Private s화면설정 As String
    Private s컬럼폭설정 As String
    Private avih As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4("XVAT.avih")
    Private avii As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4("XVAT.avii")
    Private s옵션설정 As String
    Private s선택탭 As String
    Private is로드완료 As Boolean
    Private c불러오기기본색 As System.Drawing.Color
    Private avjo As String = ""
    Private s초기검색어 As String

    ''' <summary>
    ''' Runs after the window has closed and disposes the Fp매출 spread control.
    ''' </summary>
    Private Sub XVAT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Fp매출.Dispose()
    End Sub

    ''' <summary>
    ''' Runs only while s초기검색어 holds text. It selects the first sort option, puts s초기검색어 in the search
    ''' box and runs the search (A라인찾기). It then clears s초기검색어, so the search happens once per value.
    ''' </summary>
    Private Sub XVAT_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If s초기검색어 <> "" Then
            cb정렬.SelectedIndex = 0
            tb검색.Text = s초기검색어
            A라인찾기(New Object, New System.EventArgs)
            s초기검색어 = ""
        End If
    End Sub

    ''' <summary>
    ''' Nothing is saved when e6EgGHlmH(21048) returns True.
    ''' </summary>
    Private Sub XVAT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(21048) Then
        Else
            ' Returning to Normal first means the stored Height, Width, Top and Left are the
            ' normal bounds, not the maximized ones.
            Me.WindowState = FormWindowState.Normal

            Dim s설정 As String = ""
            Dim i As Integer

            ' Layout string: height in chars 1-4, width in 5-8, top in 9-13, left in 14-18, then 3
            ' chars per grid column from char 19. F화면배치적용 reads these same positions back.
            s설정 &= drSTR(Me.Height, 4)
            s설정 &= drSTR(Me.Width, 4)
            s설정 &= drSTR(Me.Top, 5)
            s설정 &= drSTR(Me.Left, 5)
            For i = 0 To fpS.Columns.Count - 1
                s설정 &= drSTR(fpS.Columns(i).Width, 3)
            Next
            ' Compared with the string F화면배치적용 loaded, so an unchanged layout is not rewritten.
            If s화면설정 <> s설정 Then cfg(avie, s설정)

            s설정 = ""
            ' Options string: sort index in chars 1-2, then the two dates. F화면배치적용 reads these as 10
            ' chars each (3-12 and 13-22).
            s설정 &= STRZERO(cb정렬.SelectedIndex, 2)

            s설정 &= DTOC4(dt1.Value, False) & DTOC4(dt2.Value, False)

            ' F화면배치적용 reads the valid-only flag from char 23. The collected-amount flag is still
            ' written next, but F화면배치적용 always unchecks it on load.
            s설정 &= StrIF(ck유효건.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867026), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867032))
            s설정 &= StrIF(ck수금액기준.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867038), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867044))

            ' The tab code F화면배치적용 read from char 25 is written back unchanged.
            s설정 &= s선택탭

            s설정 &= StrIF(ck전자신고예정포함.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867050), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867056))
            s설정 &= StrIF(ck최근설정기억.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867062), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867068)) 'ck최근설정기억
            ' Padded to 40 chars, so the today flag after it lands at char 68, where F화면배치적용 looks
            ' for it.
            s설정 &= ASPACE(avjo, 40)
            s설정 &= StrIF(ck오늘까지.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867074), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867080)) 'ck오늘까지

            If s옵션설정 <> s설정 Then cfg(avii, s설정)

        End If
    End Sub

    ''' <summary>
    ''' Load handler. It does nothing when e6EgGHlmH(21052) returns True.
    ''' </summary>
    Private Sub XVAT_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(21052) Then
            Exit Sub
        Else

            Me.KeyPreview = True

            ' If either the region check or the clock sync fails, the electronic issue and NTS
            ' send buttons are disabled and the save-then-issue button is hidden.
            If Not (F한국지역체크(True) AndAlso F시계동기화(True, True)) Then
                bt전자계산서.Enabled = False
                bt국세청전송.Enabled = False
                bt저장후전자발행.Visible = False
            End If

            ctm국세청전송방법설정.Visible = False

            Me.Cursor = Cursors.WaitCursor

            F로딩초기화()

            ' Setup must finish first, because F읽기 fills the list using the sort, date and filter
            ' values that F화면배치적용 restored.
            Call F읽기("")
            bt인증서상태.Text = VatUtil.P전자계산서_만료일_상태()
            ' The certificate status button turns red when drAT returns 0 for its status text.
            If drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867086), bt인증서상태.Text, False) = 0 Then bt인증서상태.ForeColor = Color.Red

            Me.Cursor = Cursors.Arrow

        End If
    End Sub

    ''' <summary>
    ''' The body runs only when e6EgGHlmH(21056) returns True.
    ''' </summary>
    Public Sub F로딩초기화()

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(21056) Then

            F시트셀목록작성()
            avkh(Fp매출, FpS매출, True)

            ' The sort list has to be filled before F화면배치적용 runs, because F화면배치적용 applies the saved
            ' index only if it is less than Items.Count.
            cb정렬.DataSource = {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867094), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867112), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867126), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867136), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867148), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867160), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867168), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867180), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867190), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867202), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867220), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867240)}
            avkg()
            VatUtil.F복수공급자배열작성()
            ctm공급받는자전자계산서.Visible = False

            ' Rights checks: level 70 for changing the form and level 2 for editing client
            ' details.
            bt양식변경.Enabled = config.ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867250), 70, "")
            ctm거래처정보수정.Enabled = config.ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867258), 2, "")

            ' Electronic issue, NTS send and approval-cancel stay visible only when WORK is 1,
            ' which is also the case that selects the sales radio.
            If WORK <> 1 Then
                bt전자계산서.Visible = False
                bt국세청전송.Visible = False
                bt승인취소.Visible = False
            End If

            cb과세면세영세.SelectedIndex = 0

            ' Setting 1 blocks delete. Setting 2 blocks both modify and delete. Any other value
            ' leaves both enabled.
            Select Case cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867266), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867286), "")

                Case 1
                    bt삭제.Enabled = False

                Case 2
                    bt수정.Enabled = False
                    bt삭제.Enabled = False

            End Select


            MainUt.F복수공급자컨트롤제어(bt공급자등록, ctm복수공급자선택)

            If Not MainUt.VIP유료(False) Then
                ctm구분선.Visible = False
                ctm복사쓰기.Visible = False
                ctm복사읽기.Visible = False
            End If

            If config.MAINWORK = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867292) Then
                gb실거래내역검색.Enabled = False
            End If

            If config.cfgFCOLOR = 0 Then

                fpS.ActiveSkin = BlackSkin
                Me.BackColor = SystemColors.Control
                Me.TabPage1.BackColor = SystemColors.Control
                Me.TabPage2.BackColor = SystemColors.Control

            Else

                fpS.ActiveSkin = YellowSkin

                Me.TabPage1.BackColor = config.cfg가변창바탕색
                Me.TabPage2.BackColor = config.cfg가변창바탕색
                Me.BackColor = config.cfg가변창바탕색

                F버튼색상처리(Me.BackColor, bt불러오기, bt거래검색, bt거래처, bt검색, bt공급자등록, bt도움말, bt발주일자, bt삭제, bt수정, bt양식변경, bt인쇄, bt입력취소, bt저장, bt저장후종이인쇄, bt저장후전자발행, bt종료, bt추가, bt신고마감)

            End If

            dt거래검색1.Value = config.x서버시계 : dt거래검색2.Value = config.x서버시계
            ' Taken after the colour branch, so it records the load button's colour once F버튼색상처리
            ' may have changed it.
            c불러오기기본색 = bt불러오기.BackColor

            ' Restores the saved layout and options instead of resetting them to defaults.
            F화면배치적용(False)

            '추가 수정 버튼 중 추가버튼을 안보이게
            bt추가.Visible = is데모용량범위내(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867298), "")
            bt수정.Visible = True
            bt인쇄.Visible = True


            If WORK = 1 Then rd매출.Checked = True Else rd매입.Checked = True

            ' Set only after every control above has been set up.
            is로드완료 = True
            Call F국세청전송방법지우기()

        End If
    End Sub

    Private Sub F국세청전송방법지우기()

        lb국세청전송방법.Text = ""

    End Sub

    ''' <summary>
    ''' When b초기화 is True, or no layout has been saved, it applies the defaults avid and avih.
    ''' Otherwise it applies the saved strings.
    ''' </summary>
    Private Sub F화면배치적용(ByVal b초기화 As Boolean)
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(21060) Then

            s화면설정 = cfgRead(avie, "", "")


            ' An empty saved layout also discards any saved options, because s옵션설정 is replaced by
            ' avih here.
            If b초기화 OrElse s화면설정.Trim = "" Then '2015-03-31

                b초기화 = True '초기화 위해
                s화면설정 = avid
                s옵션설정 = avih
            Else
                s옵션설정 = cfgRead(avii, "", "")
            End If

            ' Arguments are top, left, width and height, in that order. Example: a layout starting
            ' "07001000" followed by top "00050" and left "00100" gives top 50, left 100, width
            ' 1000 and height 700.
            MainUt.F폼조정_독립(Me, CInt(drVAL(SUBS(s화면설정, 9, 5), True)), CInt(drVAL(SUBS(s화면설정, 14, 5), True)), CInt(drVAL(SUBS(s화면설정, 5, 4), True)), CInt(drVAL(SUBS(s화면설정, 1, 4), True)), False)


            s컬럼폭설정 = SUBS(s화면설정, 19, 10000000)
            ' If the saved string has no column part, the widths come from the default layout
            ' avid.
            If s컬럼폭설정.Trim.Length = 0 Then s컬럼폭설정 = SUBS(avid, 19, 10000000)


            Dim i As Integer, w As Integer

            For i = 0 To fpS.Columns.Count - 1
                ' Column i reads chars i*3+1 to i*3+3. For example, column 2 reads chars 7-9. A
                ' width of zero or less, or an unreadable one, becomes 30.
                w = CInt(drVAL(SUBS(s컬럼폭설정, i * 3 + 1, 3), True))
                fpS.Columns(i).Width = CSng(IIf(w <= 0, 30, w))
            Next

            If drVAL(SUBS(s옵션설정, 1, 2), True) < cb정렬.Items.Count Then cb정렬.SelectedIndex = CInt(Val(SUBS(s옵션설정, 1, 2)))

            ' In this default branch MinDate is left as it is, and dt1 and dt2 are built from the
            ' server clock.
            If b초기화 OrElse s옵션설정.Trim = "" Then '2015-03-31
                dt1.Value = CTOD(drLEFT(DTOC(config.x서버시계, False, 0), 6) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867308))
                dt2.Value = CTOD(ENDDAY(DTOC(config.x서버시계, False, 0)))
            Else
                Dim wk As String = SUBS(s옵션설정, 3, 20)
                ' Saved dates can't go earlier than the start year in svSTARTYEAR.
                dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867316))
                dt2.MinDate = dt1.MinDate
                If EMPTY(wk) Then
                    dt1.Value = CTOD(drLEFT(DTOC(config.x서버시계, False, 0), 6) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867332))
                    dt2.Value = CTOD(ENDDAY(DTOC(config.x서버시계, False, 0)))
                Else
                    ' A saved date that fails to parse falls back to the same server-clock dates
                    ' as the empty case.
                    Try
                        dt1.Value = CTOD(SUBS(wk, 1, 10))
                        dt2.Value = CTOD(SUBS(wk, 11, 10))
                    Catch ex As Exception
                        dt1.Value = CTOD(drLEFT(DTOC(config.x서버시계, False, 0), 6) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867340))
                        dt2.Value = CTOD(ENDDAY(DTOC(config.x서버시계, False, 0)))
                    End Try
                End If
            End If

            ck유효건.Checked = BooIF(SUBS(s옵션설정, 23, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867348), True, False)
            ck수금액기준.Checked = False
            ' The char at position 25 chooses the tab radio. Any unknown or empty code selects the
            ' all-invoices tab.
            s선택탭 = SUBS(s옵션설정, 25, 1)
            Select Case s선택탭
                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867354) : rdtab종이계산서.Checked = True
                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867360) : rdtab전자계산서.Checked = True
                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867366) : rdtab외부전자계산서.Checked = True '외부전자계산서
                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867372) : rdtab전자미전송.Checked = True
                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867378) : rdtab국세청제출.Checked = True
                Case Else : rdtab전체.Checked = True
            End Select

            ck전자신고예정포함.Checked = BooIF(SUBS(s옵션설정, 26, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867384), True, False)
            ck최근설정기억.Checked = BooIF(SUBS(s옵션설정, 27, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867390), True, False)
            avjo = SUBS(s옵션설정, 28, 40)

            ck오늘까지.Checked = BooIF(SUBS(s옵션설정, 68, 1) <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867396), True, False)
            ' When checked, the end date is forced to Today, overriding the saved or default end
            ' date set above.
            If ck오늘까지.Checked Then dt2.Value = Today

            dt1.Format = DateTimePickerFormat.Custom
            dt1.CustomFormat = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867402)

            dt2.Format = DateTimePickerFormat.Custom
            dt2.CustomFormat = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3867436)

        End If
    End Sub

End Class
