Imports VelnoLia.util

Partial Public Class GuraeGet
    Inherits System.Windows.Forms.Form


    Private Sub bt우편번호찾기1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt우편번호찾기1.Click
        Call ZipFind(tb우편번호1, tb주소1, True, False)
    End Sub
    Private Sub bt우편번호찾기2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt우편번호찾기2.Click
        Call ZipFind(tb우편번호2, tb주소2, True, False)
    End Sub
    '_____________________________________________________________TAB 기본형식
    Private Sub bt구분찾기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt구분찾기.Click
        ' Opens the category picker with the current n거래처구분 as its default selection, so a second
        ' click starts on the previously chosen category.
        Dim nRet As Integer = Get_GURGUBUN(n거래처구분)

        ' The value 10 is refused: a message is shown and both n거래처구분 and tb구분 keep their previous
        ' values.
        If nRet = 10 Then
            MsgBox("선택사항중에 이항목을 선택할수없습니다.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "구분선택")
            Exit Sub
        Else
            ' Any other returned value becomes the new n거래처구분, and the matching label in GURARR is
            ' shown, so n거래처구분 and tb구분 stay in step.
            n거래처구분 = nRet
            tb구분.Text = GURARR(nRet)
        End If
    End Sub
    ''' <summary>
    ''' Builds two parallel arrays, labels in strARR and GURARR indices in nARR, in the order given
    ''' by GURARR인덱스정렬, hands them to frmGURSEL2 and returns the dialog's nReturn. Position 0 of
    ''' GURARR is never offered because the loops start at 1.
    ''' </summary>
    Private Function Get_GURGUBUN(ByVal nDefalut As Integer) As Integer
        Dim nReturn As Integer
        Dim strARR() As String
        Dim nARR() As Integer
        ReDim nARR(-1) : ReDim strARR(-1)

        Dim Dial As frmGURSEL2

        ' Only indices listed here survive the filter used when teq = 1.
        Dim DISARR() As Integer = {1, 2, 3, 4, 5, 6, 7, 8, 9}

        Dim nINDEX As Integer
        Dim idx As Integer
        ' With teq = 1, an index is added only if it is in 1..9. Example: if the ordering yields
        ' 3, 11, 1, then 3 and 1 are added and 11 is skipped. Because label and index are added
        ' together, the arrays stay aligned.
        If teq = 1 Then
            For nINDEX = 1 To GURARR.GetUpperBound(0)
                idx = GURARR인덱스정렬(nINDEX)
                ' A match jumps to arrstr담기기 to add the label; a miss jumps past it, so no label
                ' is ever added without its index.
                If Array.IndexOf(DISARR, idx) <> -1 Then
                    AADD(nARR, idx)
                    GoTo arrstr담기기
                End If
                GoTo 다음루트
arrstr담기기:
                arrStrADD(strARR, GURARR(idx))
다음루트:
            Next
        Else
            ' Without the filter, every entry from 1 to the upper bound is offered in the sorted
            ' order.
            For nINDEX = 1 To GURARR.GetUpperBound(0)
                idx = GURARR인덱스정렬(nINDEX)
                AADD(nARR, idx)
                arrStrADD(strARR, GURARR(idx))
            Next
        End If
        ' A zero default is raised to 1 so the dialog always starts with an entry selected.
        If nDefalut = 0 Then nDefalut = 1
        Dial = New frmGURSEL2(nDefalut, False)
        ' The dialog receives clones, so it cannot change these local arrays.
        Dial.MARR = strARR.Clone
        Dial.MARRNO = nARR.Clone
        Dial.ShowDialog()                : nReturn = Dial.nReturn
        Dial.Dispose()
        Get_GURGUBUN = nReturn
    End Function

    '_____________________________________________________________TAB3 입금/ 외상금액
    Private Sub bt연간거래_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt연간거래.Click
        ' When n멀티커넥션 is positive, the annual-trade dialog is blocked and only a notice is shown.
        If n멀티커넥션 > 0 Then
            Call SIGN("업무 제한", 2, "본 사이트에 접속중이므로 이어서 직접로그인하실수 없습니다. 로그아웃후 재접속 부탁드립니다.", True, False, True)
            Exit Sub
        End If
        ' The wait cursor stays until the modal GuraeGet3 closes, because ShowDialog blocks until
        ' then.
        Cursor = Cursors.WaitCursor
        Dim dial As New GuraeGet3
        dial.c코드 = n거래처코드
        dial.c멀티커넥션 = n멀티커넥션
        dial.c이름 = tb상호.Text
        dial.pWORK = s작업
        dial.WORK = "GURA연간거래"
        dial.ShowDialog()
        dial.Dispose()
        Cursor = Cursors.Arrow
    End Sub
    '______________________________________________________________TAB4 기타사항
    Private Sub bt기타_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기타.Click
        ' GuraeGet2 gets the record dt거래처사본 and the current trade name. Its controls are read back
        ' after it closes, which works because ShowDialog does not dispose it; it is disposed after.
        Dim dial As New GuraeGet2
        dial.c코드 = n거래처코드
        dial.c이름 = tb상호.Text
        dial.pWORK = "기타사항"
        dial.dt레코드 = dt거래처사본
        dial.ShowDialog()
        ' n지점선택 takes the branch combo's selected index, and n사원고정 takes the number derived from
        ' cb사원고정's text through SUBS and drVAL.
        n지점선택 = dial.cb지점.SelectedIndex
        n사원고정 = CInt(drVAL(SUBS(dial.cb사원고정.Text, 51, 10000000), True))
        dial.Dispose()
    End Sub
    Private Sub tb이메일_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb이메일.GotFocus
        ' The form's IME mode is saved in tek before it is forced to Alpha. LostFocus restores it
        ' from tek, so this must run first.
        tek = ImeMode
        tb이메일.ImeMode = ImeMode.Alpha
        ImeMode = ImeMode.Alpha
    End Sub
    Private Sub tb이메일_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb이메일.LostFocus
        ImeMode = tek
    End Sub
    ''' <summary>
    ''' Returns False only when the user rejects an address that failed EmailAddressCheck; in 조회
    ''' mode, empty input or a valid address it returns True.
    ''' </summary>
    Function 이메일체크() As Boolean
        If s작업 = "조회" Then Return True
        ' Strips the text through STRT before the check, so what is checked is also what stays in
        ' the box.
        tb이메일.Text = STRT(tb이메일.Text, " ", "")
        If tb이메일.Text.Trim.Length > 0 Then
            If (EmailAddressCheck(tb이메일.Text, True) = False) Then
                ' A Yes answer keeps the doubtful address and returns True; No puts focus back on
                ' tb이메일.
                If (MsgBox("", MsgBoxStyle.YesNo, tb이메일.Text) = MsgBoxResult.No) Then
                    tb이메일.Focus()
                    Return False
                End If
            End If
        End If
        Return True
    End Function
    Private Sub tb입력_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb상호.KeyUp, _
tb관리코드.KeyUp, _
tb대표.KeyUp, _
tb사업자번호.KeyUp, _
tb주민번호.KeyUp, _
tb전화.KeyUp, _
tb전화2.KeyUp, _
tb팩스.KeyUp, _
tb업태.KeyUp, _
tb종목.KeyUp, _
tb휴대폰.KeyUp, _
tb우편번호1.KeyUp, _
tb주소1.KeyUp, _
tb우편번호2.KeyUp, _
tb주소2.KeyUp, _
tb부서.KeyUp, _
tb담당.KeyUp, _
tb이메일.KeyUp, _
tb통장명.KeyUp, _
tb예금주.KeyUp, _
tb계좌.KeyUp, _
tb황외상.KeyUp, _
tb적외상.KeyUp, _
tb비고4.KeyUp
        ' Only the Enter key acts. Each branch moves focus to the next field in a fixed loop that
        ' ends back at tb상호, and a few fields also run a check or a lookup on the way.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The control name is read late-bound from sender. tb비고4 matches no branch, so Enter there
        ' does not move focus.
        Dim strWhere As String = sender.Name.ToString
        If strWhere = "" Then
            tb관리코드.Focus()
        ElseIf strWhere = "tb관리코드" Then
            tb대표.Focus()
        ElseIf strWhere = "tb대표" Then
            tb사업자번호.Focus()
        ElseIf strWhere = "tb사업자번호" Then
            ' The warning is shown only when the IDCHECK check passes, 휴폐업사업자번호조회 fills 경고문구, and
            ' the text does not begin with "포스시스템". Focus moves on either way.
            If IDCHECK(" 사업자번호", tb사업자번호.Text, True) Then
                Dim 사업자번호, 경고문구 As String
                사업자번호 = tb사업자번호.Text : 경고문구 = ""
                휴폐업사업자번호조회(사업자번호, 경고문구, False)
                If 경고문구 <> "" AndAlso drLEFT(경고문구, 5) <> "포스시스템" Then
                    MsgBox(경고문구, MsgBoxStyle.Information, 사업자번호)
                End If
            End If
            tb전화.Focus()
        ElseIf strWhere = "tb전화" Then
            tb전화2.Focus()
        ElseIf strWhere = "tb전화2" Then
            tb팩스.Focus()
        ElseIf strWhere = "tb팩스" Then
            tb업태.Focus()
        ElseIf strWhere = "tb업태" Then
            tb종목.Focus()
        ElseIf strWhere = "tb종목" Then
            tb휴대폰.Focus()
        ElseIf strWhere = "tb휴대폰" Then
            tb우편번호1.Focus()
        ElseIf strWhere = "tb우편번호1" Then
            tb주소1.Focus()
        ElseIf strWhere = "tb주소1" Then
            ' Both branches run the same ZipFind on tb우편번호1 and tb주소1 before focus moves to the
            ' second postal code.
            If tb주소1.Text.Length > 0 Then
                bt우편번호찾기1_Click(sender, e)
            Else
                Call ZipFind(tb우편번호1, tb주소1, True, False)
            End If
            tb우편번호2.Focus()
        ElseIf strWhere = "tb우편번호2" Then
            tb주소2.Focus()
        ElseIf strWhere = "tb주소2" Then
            If tb주소2.Text.Length > 0 Then
                bt우편번호찾기2_Click(sender, e)
            Else
                Call ZipFind(tb우편번호2, tb주소2, True, False)
            End If
            tb부서.Focus()
        ElseIf strWhere = "tb부서" Then
            tb담당.Focus()
        ElseIf strWhere = "tb담당" Then
            ' Focus moves on and F최근담당추가 receives the contact name entered in tb담당.
            tb이메일.Focus() : F최근담당추가(tb담당.Text)
        ElseIf strWhere = "tb이메일" Then
            이메일체크()
            ' The result of 이메일체크 is not used, so focus goes to tb주민번호 whatever the outcome.
            tb주민번호.Focus()
        ElseIf strWhere = "tb주민번호" Then
            IDCHECK(" 주민번호", tb주민번호.Text, True)
            tb통장명.Focus()
        ElseIf strWhere = "tb통장명" Then
            tb예금주.Focus()
        ElseIf strWhere = "tb예금주" Then
            tb계좌.Focus()
        ElseIf strWhere = "tb계좌" Then
            tb황외상.Focus()
        ElseIf strWhere = "tb황외상" Then
            tb적외상.Focus()
        ElseIf strWhere = "tb적외상" Then
            tb상호.Focus()
        End If
    End Sub
    Private Sub tb상호_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb상호.GotFocus
        ' The 한글영문전환 setting picks the input mode: 1 gives Hangul, 2 gives Alpha, and any other
        ' value leaves the IME mode unchanged.
        Select Case cfg숫자("", "한글영문전환", "")
            Case 1
                tb상호.ImeMode = ImeMode.Hangul
                ImeMode = ImeMode.Hangul
            Case 2
                tb상호.ImeMode = ImeMode.Alpha
                ImeMode = ImeMode.Alpha
        End Select
    End Sub
    Private Sub 폼_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape is marked handled and the form closes with Cancel, so a caller using
                ' ShowDialog sees DialogResult.Cancel.
                e.Handled = True
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
        End Select
    End Sub
    Private Sub vip상호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip상호.Click
        tb상호.Text = vip상호.Text
    End Sub
    Private Sub vip업태_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip업태.Click
        tb업태.Text = vip업태.Text
    End Sub
    Private Sub vip종목_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip종목.Click
        tb종목.Text = vip종목.Text
    End Sub
    Private Sub vip대표자_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip대표자.Click
        tb대표.Text = vip대표자.Text
    End Sub
    Private Sub vip사업번호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip사업번호.Click
        tb사업자번호.Text = vip사업번호.Text
    End Sub
    Private Sub vip주소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip주소.Click
        tb주소1.Text = vip주소.Text
    End Sub
    Private Sub vip전화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip전화.Click
        ' The phone and fax suggestions are passed through SUBS from position 4 before they are
        ' copied; the other suggestion labels are copied as they are.
        tb전화.Text = SUBS(vip전화.Text, 4, 10000000)
    End Sub
    Private Sub vip팩스_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip팩스.Click
        tb팩스.Text = SUBS(vip팩스.Text, 4, 10000000)
    End Sub
    Private Sub vip제품_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip제품.Click
        tb관리코드.Text = vip제품.Text
    End Sub
    Private Sub vip우편번호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip우편번호.Click
        tb우편번호1.Text = vip우편번호.Text
    End Sub
    Private Sub ck확대_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck확대.CheckedChanged
        ' Switches tb비고4 between a large area at 8,8 and its normal 368×104 box at 432,288. Focus
        ' is then returned so typing can continue.
        If ck확대.Checked Then
            tb비고4.Size = New Size(795, 384)
            tb비고4.Location = New Point(8, 8)
        Else
            tb비고4.Size = New Size(368, 104)
            tb비고4.Location = New Point(432, 288)
        End If
        tb비고4.Focus()
    End Sub
    Private Sub 모달창카운트_감소(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Lowers the shared counter x모달창카운트 by one on each call.
        x모달창카운트 -= 1
    End Sub
    Private Sub vip휴대폰_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip휴대폰.Click
        tb휴대폰.Text = vip휴대폰.Text
    End Sub
    Private Sub vip이메일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vip이메일.Click
        tb이메일.Text = vip이메일.Text
    End Sub
    Private Sub rd검색종류_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd지번검색.CheckedChanged, rd도로명검색5.CheckedChanged, rd도로명검색6.CheckedChanged
        ' CheckedChanged fires on both the button being cleared and the one being set. Each call
        ' writes the currently checked option, so the last write always matches the selection.
        If rd도로명검색6.Checked Then
            cfg("도로명검색종류6", "Checked")
        ElseIf rd도로명검색5.Checked Then
            cfg("도로명검색종류5", "Checked")
        Else
            cfg("지번검색", "Checked")
        End If
    End Sub
    Private Sub tb종번_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb종번.LostFocus
        ' A positive value is rewritten through STRZERO with width 4. Anything drVAL turns into
        ' zero or less clears the box.
        Dim dec종번 As Decimal = drVAL(tb종번.Text.Trim, True)
        If dec종번 > 0 Then
            tb종번.Text = STRZERO(dec종번, 4)
        Else
            tb종번.Text = ""
        End If
    End Sub
    Private Sub bt관리카드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt관리카드.Click
        ' Opens the menu ct체인모터 just right of the button's top-left corner.
        ct체인모터.Show(bt관리카드, New Point(18, 0))
    End Sub
    Private Sub ctm관리카드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm관리카드.Click
        Cursor = Cursors.WaitCursor
        Dim dial As New ValraTraCredit
        dial.pWORK = s작업
        dial.dt거래처 = dt거래처사본
        ' Only an OK result runs bt저장_Click with the same sender and args; a cancel leaves the form
        ' unchanged. The same pattern is used by the next two menu handlers.
        If dial.ShowDialog() = Windows.Forms.DialogResult.OK Then
            bt저장_Click(sender, e)
        End If
        dial.Dispose()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm담당리스트_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm담당리스트.Click
        Cursor = Cursors.WaitCursor
        Dim dial As New ValraTraDAM
        dial.pWORK = s작업
        dial.dt거래처 = dt거래처사본
        If dial.ShowDialog() = Windows.Forms.DialogResult.OK Then
            bt저장_Click(sender, e)
        End If
        dial.Dispose()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm채권회수계획서_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm채권회수계획서.Click
        Cursor = Cursors.WaitCursor
        Dim dial As New ValraTraMoneyPlan
        dial.pWORK = s작업
        dial.dt거래처 = dt거래처사본
        If dial.ShowDialog() = Windows.Forms.DialogResult.OK Then
            bt저장_Click(sender, e)
        End If
        dial.Dispose()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ctm거래관리카드팝업_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래관리카드팝업.Click
        ' The popup opens only when the 거래관리카드팝업 setting equals 1.
        If cfg숫자("", "거래관리카드팝업", "") = 1 Then
            Dim dial5 As New ValraTraPopUp
            dial5.pWORK = s작업
            dial5.dt거래처 = dt거래처사본
            dial5.ShowDialog()
            dial5.Dispose()
        End If
    End Sub

    Private Sub ck사진ON_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck사진ON.CheckedChanged
        ' Checking or unchecking both show the notice, save the option and close this form. The
        ' message says the photo takes effect after a restart.
        MsgBox("프로그램을 재부팅하시면 사진을 인식하게됩니다.")
        cfg("사진ON", "Checked")
        Close()
    End Sub

    Private Sub bt사진등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사진등록.Click
        frm사진편집.ShowDialog()
        ' The button caption and colour follow whether frm사진편집.tb위치 holds a path: 사진보기 in normal text
        ' if it does, blue 사진등록 if not.
        If frm사진편집.tb위치.Text.Length > 0 Then
            bt사진등록.Text = "사진보기" : bt사진등록.ForeColor = SystemColors.ControlText
        Else
            bt사진등록.Text = "사진등록" : bt사진등록.ForeColor = Color.Blue
        End If
    End Sub
    Private Sub bt메신저정보_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전화.Click, _
                                                                             bt주소2.Click, _
                                                                             bt주소1.Click

        Dim bt As System.Windows.Forms.Button = CType(sender, Button)
        ' Cuts the button name through SUBS from position 3; the Select cases expect the name
        ' after its "bt" prefix.
        Dim strIDX As String = SUBS(bt.Name, 3, 10000000)
        Try
            Select Case strIDX
                Case "전화"
                    tb전화.Text = read메신저거래처(strIDX)
                Case "주소1"
                    tb주소1.Text = read메신저거래처(strIDX)
                Case "주소2"
                    tb주소2.Text = read메신저거래처(strIDX)
                    ' Taking the second address also sets cb디엠발송지 to index 1.
                    cb디엠발송지.SelectedIndex = 1
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Public Function read메신저거래처(ByVal KEY As String) As String
        ' A missing key gives an empty string rather than an error. A found value has trailing
        ' whitespace trimmed.
        If x메신저_거래처정보.Contains(KEY) Then
            Return x메신저_거래처정보.Item(KEY).ToString.TrimEnd
        End If
        Return ""
    End Function
    Private Sub bt색상지정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt색상지정.Click
        Dim Dial As ColorForeBackDial
        Dial = New ColorForeBackDial
        ' Colours pass to and from the dialog as one "back/fore" string of HTML colour text, e.g.
        ' "White/Black" or "#FF8000/Black".
        Dial.p색상 = ColorTranslator.ToHtml(tb색상지정.BackColor) & "/" & ColorTranslator.ToHtml(tb색상지정.ForeColor)
        Dial.is폰트Off = True
        If Dial.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The string is split on "/" back into its two parts. A cancelled dialog keeps both
            ' colours.
            Dim strARR() As String = drSPLIT(Dial.p색상, "/", 2, 1000)
            tb색상지정.BackColor = ColorTranslator.FromHtml(strARR(0))
            tb색상지정.ForeColor = ColorTranslator.FromHtml(strARR(1))
        End If
        Dial.Dispose()
    End Sub
    Private Sub bt담당_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt담당.Click
        ' F최근담당목록읽기 runs before the recent-search menu is shown.
        F최근담당목록읽기()
        ct최근검색처.Show(bt담당, New Point(18, 0))
    End Sub
    Private Sub ctm최근검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근검색1.Click, _
         ctm최근검색2.Click, _
         ctm최근검색3.Click, _
         ctm최근검색4.Click, _
         ctm최근검색5.Click, _
         ctm최근검색6.Click, _
         ctm최근검색7.Click, _
         ctm최근검색8.Click, _
         ctm최근검색9.Click, _
         ctm최근검색10.Click, _
         ctm최근검색11.Click, _
         ctm최근검색12.Click, _
         ctm최근검색13.Click, _
         ctm최근검색14.Click, _
         ctm최근검색15.Click, _
         ctm최근검색16.Click, _
         ctm최근검색17.Click, _
         ctm최근검색18.Click, _
         ctm최근검색19.Click, _
         ctm최근검색20.Click
        ' All twenty recent-search items share this handler; the clicked item's text becomes the
        ' contact name.
        tb담당.Text = sender.Text
    End Sub
End Class
