Option Explicit On

Imports System.Data.OleDb
Imports System.Text

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    Dim W1 As Boolean
    Dim W2 As Boolean
    Dim p_수정번호 As Integer


    ''' <summary>
    ''' Polls shared state in config on every tick. The timer is stopped first so a search, a
    ''' refresh or a dialog started from this handler cannot re-enter it, and it is restarted at the
    ''' end.
    ''' </summary>
    Private Sub tm보조메신저요청_Tick() Handles tm보조메신저요청.Tick

        ' Returns before the Stop call, so in power-saving mode the timer keeps ticking and checks
        ' again on the next interval.
        If config.x절전모드 Then Return

        tm보조메신저요청.Stop()

        ' A pending company-name search is cleared in both branches, so it is handled at most
        ' once. Only a main window with the save button hidden runs it; any other window shows a
        ' notice instead.
        If config.OCommMsgBank.상호검색.Trim.Length > 0 Then
            If Not is보조창모드 And Not bt저장.Visible Then
                tb검색.Text = config.OCommMsgBank.상호검색
                config.OCommMsgBank.상호검색 = ""
                x상호검색(50)
                Me.Focus()
            Else
                util.SIGN("", 2, "웹-상세창", True, False, True)
                config.OCommMsgBank.상호검색 = ""
            End If
        End If

        ' Reloads the grid when another part of the program asks for a reread of the "서비스"
        ' records.
        If config.OCommMsgBank.is레코드읽기요청("서비스") Then
            Me.Focus()
            새로고침()
        End If

        ' Auto-refresh is turned off around the refresh and back on afterwards. The saved flag is
        ' cleared so each save from an auxiliary window causes one refresh.
        If W2 And Not is보조창모드 And config.is보조메신저_저장OK And Not bt저장.Visible Then
            Me.ck자동갱신.Checked = False
            새로고침()
            config.is보조메신저_저장OK = False
            Me.ck자동갱신.Checked = True
        End If

        If W1 Then
            W1 = False
            Me.Focus()
        End If


        ' The close flag is not reset here, so every auxiliary window that ticks after it is set
        ' closes itself.
        If is보조창모드 And config.is보조메신저_창닫기 Then
            Me.Close()
            If Me.IsDisposed Then Return
        End If

        ' Stop followed by Start makes the next tick a full interval from now.
        tm보조메신저요청.Stop()
        tm보조메신저요청.Start()

    End Sub


    Private Sub vrm알림표시() Handles bt상호새로고침.Click
        새로고침(-2)
    End Sub

    ''' <summary>
    ''' Only sets the shared flag; each auxiliary window closes itself on its own next timer tick.
    ''' </summary>
    Private Sub arx최소화창() Handles bt메신저보조창모두닫기.Click
        config.is보조메신저_창닫기 = True
    End Sub


    ''' <summary>
    ''' The displayed size works out to prtLEN of the STRT-processed reply plus 10. tmp글자수 minus lp1
    ''' equals lp2, so the raw length cancels out. For example, a processed length of 70 gives
    ''' "80바이트" in black, and 71 gives 81.
    ''' </summary>
    Private Sub vrm하단제목표시(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb답변.TextChanged

        ' Every edit sets the same shared flag that x자동갱신리셋 sets for the other text boxes.
        config.x서비스타이머_한번쉬기 = True

        Dim tmp글자수 As Integer = util.prtLEN(tb답변.Text)

        '여기부터 발송금액 계산 버튼 설정
        Dim lp1 As Integer = 0
        Dim lp2 As Integer = util.prtLEN(util.STRT(tb답변.Text, "", ""))
        lp1 = tmp글자수 - lp2

        tmp글자수 = tmp글자수 - lp1
        tmp글자수 = tmp글자수 + 10

        bt휴대폰.Text = "   발송금액계산   " & tmp글자수 & "바이트"

        ' The reply turns red only when both hold: the phone box has at least 10 characters and
        ' the computed size is over 80.
        If (util.BooIF(tb휴대폰.Text.Length >= 10, True, False) And tmp글자수 > 80) Then
            tb답변.ForeColor = Color.Red
        Else
            tb답변.ForeColor = Color.Black
        End If


    End Sub

    ''' <summary>
    ''' Restores the form from the tray icon: hides the icon, shows the form, un-minimizes it and
    ''' focuses it.
    ''' </summary>
    Private Sub Show창창창창창() Handles NotifyIcon1.Click

        Me.NotifyIcon1.Visible = False
        Me.Show()

        Me.WindowState = FormWindowState.Normal
        Me.Focus()

    End Sub

    ''' <summary>
    ''' Opens DeskQnaIntel modally with the current question. On OK it copies two fields of the
    ''' chosen result row into the help label and the reply box. The label and cursor are restored
    ''' whatever the dialog returns.
    ''' </summary>
    Private Sub Do_질문리치(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm유사답변검색.Click

        lb평균처리시간라벨.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim frm As New DeskQnaIntel
        frm.p질문내용 = tb질문.Text

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            lb상세도움말1.Text = util.TRA(util.NullToNum(frm.dt검색결과.Rows(frm.pSel)("")), "", "", -1, -1)
            tb답변.Text = util.NullToStr(frm.dt검색결과.Rows(frm.pSel)(""))
        End If

        lb평균처리시간라벨.Enabled = True
        ' The dialog is disposed only after its result table has been read.
        frm.Dispose()
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub x자동갱신리셋(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb답변자.TextChanged, tb질문.TextChanged, tb검색.TextChanged

        config.x서비스타이머_한번쉬기 = True

    End Sub


    Private Sub xOpenTeltaDex계좌조회() Handles ctm계좌조회.Click
        util.F독립폼관리(New DeskTeltaDex, "", False, False)

    End Sub


    ''' <summary>
    ''' Needs a non-empty grid whose active row is selected. The company name, the item name and
    ''' p_수정번호 are placed in config.OCommMsgBank before DeskTeltaDex opens, so they must be set
    ''' first.
    ''' </summary>
    Private Sub mzz입금확인(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm입금검색.Click

        If fpS.RowCount = 0 Then Return

        Dim nRows As Integer = fpS.ActiveRowIndex

        If Not fpS.IsSelected(nRows, 0) Then
            util.SIGN("", 2, "", True, False, True)
            Return
        End If

        config.OCommMsgBank.Which메신저 = "입금검색"
        config.OCommMsgBank.autokeyQNA = p_수정번호

        config.OCommMsgBank.계좌검색열_상호 = fpS.Cells(nRows, hqk.pos("상호", True, True)).Text
        config.OCommMsgBank.계좌검색열_품명 = get품명()

        util.F독립폼관리(New DeskTeltaDex, "", False, False)

    End Sub


    ''' <summary>
    ''' Checks run in a fixed order and the first match wins. For example, a question that contains
    ''' both 발송완료 and 입금확인 yields "(발송완료처리)", because that test comes first.
    ''' </summary>
    Private Function get품명() As String

        Dim tmp품명 As String = ""
        Dim the_question As String = tb질문.Text
        Dim the_answer As String = tb답변.Text

        If util.drAT존재(the_answer, "") Then Return "(휴대폰광고)"

        If util.drAT존재(the_question, "") Then Return "(입금정보요청)"

        If util.drAT존재(the_question, "발송완료") Then Return "(발송완료처리)"
        If util.drAT존재(the_question, "", "") Then Return ""

        If util.drAT존재(the_question, "입금확인") Then Return "(입금확인)"
        If util.drAT존재(the_answer, "(환영인사)") Then Return "(안녕하세요)"

        Return ""

    End Function


    ''' <summary>
    ''' Auto-refresh is switched off so a timer refresh does not replace the grid while the deposit
    ''' search is open.
    ''' </summary>
    Private Sub arx입금확인(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입금확인.Click
        Me.ck자동갱신.Checked = False
        mzz입금확인(sender, e)
    End Sub


    Private Sub vrm용지주문메신저(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm용지주문메신저.Click
        Me.ck자동갱신.Checked = False

        util.F독립폼관리(New Desk용지주문관리, "", False, False)

    End Sub

    ''' <summary>
    ''' Builds the order menu from the current grid. The second item is hidden when the grid is
    ''' empty, and the menu opens at the button's top-left corner.
    ''' </summary>
    Private Sub ck용지주문_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt가상주문.Click

        Me.ck자동갱신.Checked = False
        ctm신규용지주문.Visible = True
        ctm이지팩스용지주문.Visible = True

        If fpS.RowCount = 0 Then
            ctm이지팩스용지주문.Visible = False
        End If

        Me.ct가상주문.Show(Me.bt가상주문, New Point(0, 0))

    End Sub

    Private Sub ck주문_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm신규용지주문.Click

        Me.ck자동갱신.Checked = False
        x용지주문("")

    End Sub

    Private Sub ck이지팩스(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm이지팩스용지주문.Click

        Me.ck자동갱신.Checked = False
        x용지주문("")

    End Sub

    ''' <summary>
    ''' Runs the order flow: check the active row, decode its detail text, confirm stock in XBROW,
    ''' read a reservation row and launch the groupware with encoded fields. Every early return
    ''' re-enables the label that was disabled at the start.
    ''' </summary>
    Private Sub x용지주문(ByVal which용지주문 As String)

        lb평균처리시간라벨.Enabled = False

        If which용지주문 = "" Then
            If fpS.RowCount = 0 Then
                util.SIGN("건 선택후 작업하세요", 2, "", True, False, True)
                lb평균처리시간라벨.Enabled = True
                Return
            End If
        End If

        Dim objRow As XBROW
        Dim row As Integer
        Dim ds3 As System.Data.OleDb.OleDbDataAdapter
        Dim dt3 As System.Data.DataTable
        Dim ccols As String()
        Dim sql2 As String
        Dim eorderstr As String
        Dim tcon3 As System.Data.OleDb.OleDbConnection
        Dim iCol As Integer

        Dim ncustom As Integer
        Dim the_order_str As String

        Dim the_order As COrderMsn

        ' Works only on the active row; an empty grid is already rejected above for the "" case.
        row = fpS.ActiveRowIndex

        iCol = CInt(fpS.Cells(row, hqk.pos("코드", True, True)).Text)
        the_order_str = fpS.Cells(row, hqk.pos("세부내역", True, True)).Text

        Dim an상호 As String = fpS.Cells(row, hqk.pos("상호", True, True)).Text
        Dim an상세번호 As String = fpS.Cells(row, hqk.pos("상세번호", True, True)).Text

        the_order = New COrderMsn
        the_order.Decoding(the_order_str)

        ncustom = CInt(util.drVAL(the_order.고객코드, True))


        If which용지주문 = "" AndAlso util.drLEFT(an상세번호, 3) <> "101" Then
            util.SIGN("", 2, "", True, False, True)
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        ' The stock dialog is seeded with the row's company name. Cancelling it aborts the order.
        objRow = New XBROW("재고확인", False, an상호, "")
        If objRow.ShowDialog <> Windows.Forms.DialogResult.OK Then
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        ' Takes the three columns of the dialog's first result row. The first value must be
        ' positive for the order to continue.
        Dim newArr As String() = {CStr(objRow.retArr(0, 0)), CStr(objRow.retArr(0, 1)), CStr(objRow.retArr(0, 2))}

        ccols = newArr

        If CDbl(ccols(0)) <= 0 Then
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        tcon3 = New System.Data.OleDb.OleDbConnection(config.ConnStr)

        sql2 = "예약" & ccols(0)

        ' The adapter opens and closes the connection itself during Fill, since the connection is
        ' passed in closed.
        ds3 = New System.Data.OleDb.OleDbDataAdapter(sql2, tcon3)
        dt3 = New System.Data.DataTable()
        ds3.Fill(dt3)


        ' With no matching row the order stops with no message.
        If dt3.Rows.Count = 0 Then
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        '수정된 세부내역//

        Dim sss As New Collection
        eorderstr = ""

        ' Only the first returned row is used.
        With dt3.Rows(0)

            sss.Add(util.NullToStr(.Item(0)))
            sss.Add(util.NullToStr(.Item(1)))
            sss.Add(util.NullToStr(.Item(2)))
            sss.Add(util.NullToStr(.Item(3)))
            sss.Add(util.NullToStr(.Item(4)))
            sss.Add(util.NullToStr(.Item(5)))
            sss.Add(util.NullToStr(.Item(6)))
            sss.Add(util.NullToStr(.Item(7)))
            sss.Add(util.NullToStr(.Item(8)))
            sss.Add(config.xID)

            ' Fields are joined with ☎. The first string holds columns 0–1 and the user ID; the
            ' second holds columns 0–7 and the short version.
            Dim 첫번째 As String = .Item(0) & "☎" & .Item(1) & "☎" & config.xID
            Dim 두번째 As String = .Item(0) & "☎" & .Item(1) & "☎" & .Item(2) & "☎" & .Item(3) & "☎" & .Item(4) & "☎" & .Item(5) & "☎" & .Item(6) & "☎" & .Item(7) & "☎" & config.short버전

            Dim the_objetId As String = CStr(.Item(0))
            Dim the_objetID2 As String = .Item(0) & "☎" & .Item(1) & "☎" & .Item(2)

            ' Each string is UTF-8 encoded and then Base64 encoded, so Korean text and the ☎
            ' separators reach the launched process as plain ASCII.
            Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(첫번째)
            Dim encode1 As String = System.Convert.ToBase64String(bytes)

            Dim bytes2() As Byte = System.Text.Encoding.UTF8.GetBytes(두번째)
            Dim encode2 As String = System.Convert.ToBase64String(bytes2)


            Dim bytes3() As Byte = System.Text.Encoding.UTF8.GetBytes(the_objetId)
            Dim encode3 As String = System.Convert.ToBase64String(bytes3)

            Dim bytes4() As Byte = System.Text.Encoding.UTF8.GetBytes(the_objetID2)
            Dim encode4 As String = System.Convert.ToBase64String(bytes4)


            ' The four encodings are concatenated after eorderstr, which is still empty here.
            System.Diagnostics.Process.Start("그룹웨어URL", eorderstr & "" & encode1 & "" & encode2 & "" & encode3 & "" & encode4)

        End With

        ' Reloads the grid after the order is handed off.
        새로고침()

        lb평균처리시간라벨.Enabled = True

    End Sub

    ''' <summary>
    ''' Each click moves the date picker back one day from its current value.
    ''' </summary>
    Private Sub bx언제든지전일(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        dt1.Value = dt1.Value.AddDays(-1)
    End Sub

    ''' <summary>
    ''' Auto-refresh is turned off before opening the charge management form, as with the other
    ''' forms opened from this window.
    ''' </summary>
    Private Sub vrm전자충전관리(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전자충전관리메신저.Click
        Me.ck자동갱신.Checked = False
        util.F독립폼관리(New Desk전자충전관리, "", False, False)

    End Sub

End Class
