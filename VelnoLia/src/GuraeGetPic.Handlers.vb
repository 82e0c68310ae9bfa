Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports FarPoint.CalcEngine

Partial Public Class GuraeGetPic
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region


#Region "-"
    ''' <summary>
    ''' Holds the form's IME mode from before the e-mail box took focus, so LostFocus can put it
    ''' back.
    ''' </summary>
    Dim ime이전모드 As ImeMode
    ''' <summary>
    ''' n지점선택 and n사원고정 receive values read back from the extra-settings dialog after it closes. When
    ''' tqt is 1, the group list is restricted to numbers 1 through 9.
    ''' </summary>
    Dim n지점선택, n사원고정, tqt As Integer

    ''' <summary>
    ''' Builds two parallel lists, group names and their numbers, walking config.GURARR in the order
    ''' given by config.GURARR인덱스정렬. Both lists go to the selection dialog, which returns the chosen
    ''' number.
    ''' </summary>
    Private Function 구분선택(ByVal nSEL As Integer) As Integer
        Dim i As Integer
        Dim intNO As Integer
        Dim GURARR() As String
        Dim arrint(), arr구분() As Integer
        ' ReDim to -1 starts both arrays empty, so util.AADD and util.arrStrADD can append to them
        ' from nothing.
        ReDim arrint(-1), GURARR(-1)
        arr구분 = New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9}
        If tqt = 1 Then
            ' The loop starts at index 1, so slot 0 of config.GURARR never appears in the list.
            For i = 1 To config.GURARR.GetUpperBound(0)
                intNO = config.GURARR인덱스정렬(i) '거래처명 순으로 조회
                ' In restricted mode a sorted entry is kept only if its number is 1 to 9. For
                ' example, sorted numbers 3, 12, 1 yield a list of 3 and 1, in that order.
                If Array.IndexOf(arr구분, intNO) <> -1 Then
                    util.AADD(arrint, intNO)
                    ' The name is looked up by the group number, not by the loop position, so each
                    ' name stays paired with the number added on the line above.
                    util.arrStrADD(GURARR, config.GURARR(intNO))
                End If
            Next

        Else
            '정상
            For i = 1 To config.GURARR.GetUpperBound(0)
                intNO = config.GURARR인덱스정렬(i) '거래처명 순으로 조회
                util.AADD(arrint, intNO)
                util.arrStrADD(GURARR, config.GURARR(intNO))
            Next
        End If

        ' No current selection (0) makes the dialog start on the first entry instead.
        If nSEL = 0 Then nSEL = 1
        Dim inCLS As New frmGURSEL2(nSEL, False)
        ' The dialog receives copies, so anything it does to MARR or MARRNO does not reach these
        ' local arrays.
        inCLS.MARR = GURARR.Clone
        inCLS.MARRNO = arrint.Clone
        inCLS.ShowDialog()

        ' The result is read before Dispose, because the value lives on the dialog object.
        nSEL = inCLS.nReturn
        inCLS.Dispose()
        Return nSEL
    End Function


    Private Sub bt구분찾기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt구분찾기.Click
        ' The current n거래처구분 preselects the previous choice in the dialog.
        Dim sint As Integer = 구분선택(n거래처구분)
        ' A returned number of 10 is refused with a message, and n거래처구분 and the text box keep their
        ' earlier values.
        If sint = 10 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683214), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683256))
        Else
            n거래처구분 = sint
            Me.tb구분.Text = config.GURARR(sint)
        End If
    End Sub

    Private Sub bt연간거래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt연간거래.Click
        ' When n멀티커넥션 is above zero, the dialog is never opened; a notice is shown through util.SIGN
        ' instead.
        If n멀티커넥션 > 0 Then
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683276), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683328), True, False, True)
            Exit Sub
        End If

        ' The wait cursor stays on until the modal dialog returns, then goes back to the arrow.
        Me.Cursor = Cursors.WaitCursor
        Dim outCLS As New GuraeGet3
        outCLS.c코드 = n거래처코드
        outCLS.c멀티커넥션 = n멀티커넥션
        outCLS.c이름 = Me.tb상호.Text
        outCLS.pWORK = s작업
        outCLS.WORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683340)
        outCLS.ShowDialog()
        outCLS.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt기타_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt기타.Click
        Dim outCLS As New GuraeGet2
        outCLS.c코드 = n거래처코드
        outCLS.c이름 = Me.tb상호.Text
        outCLS.pWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683354)
        outCLS.dt레코드 = dt거래처사본
        outCLS.ShowDialog()
        ' Both values are read from the dialog's controls after ShowDialog returns, while the
        ' object still exists.
        n지점선택 = outCLS.cb지점.SelectedIndex '200503
        ' util.SUBS cuts the employee combo text starting at position 51, with a length large
        ' enough to reach the end. The remainder is turned into a number by util.drVAL.
        n사원고정 = CInt(util.drVAL(util.SUBS(outCLS.cb사원고정.Text, 51, 10000000), True))
        outCLS.Dispose()
    End Sub

    Private Sub tb이메일_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb이메일.GotFocus
        ' The form-level mode is saved before switching, so typing an address happens in Latin
        ' input and the previous mode can be restored on leave.
        ime이전모드 = Me.ImeMode
        Me.tb이메일.ImeMode = ImeMode.Alpha
        Me.ImeMode = ImeMode.Alpha
    End Sub

    Private Sub tb이메일_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb이메일.LostFocus
        ' The mode is restored first, then the address is checked, so the user's IME setting comes
        ' back even if validation refocuses the box.
        Me.ImeMode = ime이전모드
        이메일체크()
    End Sub

    Function 이메일체크() As Boolean
        ' For one particular s작업 value, any e-mail text is accepted unchecked.
        If s작업 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683364) Then Return True
        ' util.STRT replaces one fixed substring with nothing before the check, and the cleaned
        ' text is written back to the box.
        Me.tb이메일.Text = util.STRT(Me.tb이메일.Text, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683372), "")
        ' Blank or whitespace-only input is allowed and returns True.
        If tb이메일.Text.Trim.Length > 0 Then
            If util.EmailAddressCheck(Me.tb이메일.Text, True) = False Then
                ' A failed check asks Yes/No. No puts focus back in the box and returns False; Yes
                ' keeps the address as typed and returns True.
                If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683378), MsgBoxStyle.YesNo, tb이메일.Text) = MsgBoxResult.No Then
                    Me.tb이메일.Focus()
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    Private Sub 입력칸_KeyUp(ByVal sender As System.Object, _
              ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb관리코드.KeyUp, tb대표.KeyUp, _
        tb사업자번호.KeyUp, tb전화.KeyUp, tb전화2.KeyUp, tb팩스.KeyUp, tb적외상.KeyUp, _
      tb업태.KeyUp, tb종목.KeyUp, tb이메일.KeyUp, tb주민번호.KeyUp, tb우편번호1.KeyUp, _
       tb주소1.KeyUp, tb주소2.KeyUp, tb우편번호2.KeyUp, _
         tb담당.KeyUp, tb부서.KeyUp, tb예금주.KeyUp, tb통장명.KeyUp, tb계좌.KeyUp, tb황외상.KeyUp, tb상호.KeyUp, tb휴대폰.KeyUp, tb비고4.KeyUp
        ' Only the Enter key drives field-to-field movement; every other key is ignored here.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' A property of the sender is read by name through CallByName. Its text identifies which
        ' box raised the event, letting one handler serve all the boxes listed in Handles.
        Dim thisN As String = CallByName(sender, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683446), CallType.Get).ToString
        If thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683458) Then
            Me.tb관리코드.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683470) Then
            Me.tb대표.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683486) Then
            Me.tb사업자번호.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683498) Then
            ' The business-number box is checked with util.IDCHECK before focus moves on to the
            ' phone box.
            util.IDCHECK(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683516), Me.tb사업자번호.Text, True)
            Me.tb전화.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683528) Then
            Me.tb전화2.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683540) Then
            Me.tb팩스.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683554) Then
            Me.tb휴대폰.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683566) Then
            Me.tb업태.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683580) Then
            Me.tb종목.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683592) Then
            Me.tb이메일.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683604) Then
            Me.tb주민번호.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683618) Then
            ' The resident-number box gets the same util.IDCHECK step before moving to the first
            ' postcode.
            util.IDCHECK(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683634), Me.tb주민번호.Text, True)
            Me.tb우편번호1.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683648) Then
            Me.tb주소1.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683666) Then
            ' If an address is already typed, Enter runs 주소ENTER on it. Otherwise MAINUT3.ZipFind
            ' is called with the postcode and address boxes to fill them.
            If Me.tb주소1.Text.Length > 0 Then
                주소ENTER(sender, e)
            Else
                MAINUT3.ZipFind(Me.tb우편번호1, Me.tb주소1, True, False)
            End If
            Me.tb우편번호2.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683680) Then
            Me.tb주소2.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683698) Then
            ' The second address works the same way, using 주소ENTER2 or ZipFind on the second
            ' postcode and address pair.
            If Me.tb주소2.Text.Length > 0 Then
                주소ENTER2(sender, e)
            Else
                MAINUT3.ZipFind(Me.tb우편번호2, Me.tb주소2, True, False)
            End If
            Me.tb부서.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683712) Then
            Me.tb담당.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683724) Then
            Me.tb통장명.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683736) Then
            Me.tb예금주.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683750) Then
            Me.tb계좌.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683764) Then
            Me.tb황외상.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683776) Then
            Me.tb적외상.Focus()
        ElseIf thisN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683790) Then
            ' This last branch sends focus back to the company-name box, so Enter cycles through
            ' the fields. A sender matching none of the strings leaves focus where it is.
            Me.tb상호.Focus()
        End If

    End Sub

    Private Sub tb상호_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb상호.GotFocus
        ' A configuration number picks the input language for the company name: 1 selects Hangul,
        ' 2 selects Latin, and any other value leaves both the box and the form unchanged.
        Dim intSET = util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683804), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683824), "")
        If intSET = 1 Then
            tb상호.ImeMode = ImeMode.Hangul
            Me.ImeMode = ImeMode.Hangul
        ElseIf intSET = 2 Then
            tb상호.ImeMode = ImeMode.Alpha
            Me.ImeMode = ImeMode.Alpha
        End If

    End Sub

    Private Sub 폼_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Escape marks the key as handled, sets the Cancel result and closes the form.
            Case Keys.Escape : e.Handled = True : Me.DialogResult = System.Windows.Forms.DialogResult.Cancel : Me.Close()
        End Select
    End Sub

    Private Sub vip상호_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip상호.Click
        ' Each vip button carries a suggested value in its caption; clicking it copies that
        ' caption into the matching field.
        Me.tb상호.Text = Me.vip상호.Text
    End Sub
    Private Sub vip업태_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip업태.Click
        Me.tb업태.Text = Me.vip업태.Text
    End Sub
    Private Sub vip종목_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip종목.Click
        Me.tb종목.Text = Me.vip종목.Text
    End Sub
    Private Sub vip대표자_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip대표자.Click
        Me.tb대표.Text = Me.vip대표자.Text
    End Sub
    Private Sub vip사업번호_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip사업번호.Click
        Me.tb사업자번호.Text = Me.vip사업번호.Text
    End Sub
    Private Sub vip주소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip주소.Click
        Me.tb주소1.Text = Me.vip주소.Text
    End Sub
    Private Sub vip전화_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip전화.Click
        ' Phone and fax captions are passed through util.SUBS from position 4 on, so only the part
        ' after the caption's leading characters lands in the box.
        Me.tb전화.Text = util.SUBS(Me.vip전화.Text, 4, 10000000)
    End Sub
    Private Sub vip팩스_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip팩스.Click
        Me.tb팩스.Text = util.SUBS(Me.vip팩스.Text, 4, 10000000)
    End Sub
    Private Sub vip제품_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip제품.Click
        Me.tb관리코드.Text = Me.vip제품.Text
    End Sub
    Private Sub vip우편번호_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip우편번호.Click
        Me.tb우편번호1.Text = Me.vip우편번호.Text
    End Sub

    Private Sub ck확대_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck확대.CheckedChanged
        If ck확대.Checked = True Then
            ' The checked state spreads the memo box over most of the form. The unchecked state
            ' returns it to its normal size and spot.
            tb비고4.Size = New Size(791, 420)
            tb비고4.Location = New Point(12, 8)
        Else
            tb비고4.Size = New Size(368, 112)
            tb비고4.Location = New Point(432, 313)
        End If

        ' Focus goes back to the memo so typing continues after resizing.
        tb비고4.Focus()
    End Sub
    Private Sub 폼_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' config.x모달창카운트 is a shared count, lowered by one whenever this form closes.
        config.x모달창카운트 -= 1
    End Sub

    Private Sub vip휴대폰_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip휴대폰.Click
        Me.tb휴대폰.Text = Me.vip휴대폰.Text
    End Sub

    Private Sub vip이메일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vip이메일.Click
        Me.tb이메일.Text = Me.vip이메일.Text
    End Sub

    Private Sub 주소검색_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd도로명검색5.CheckedChanged, rd지번검색.CheckedChanged, rd도로명검색6.CheckedChanged
        ' This handler fires for the button losing its check and again for the one gaining it.
        ' Each run writes the setting for whichever button is checked at that moment, so the final
        ' value follows the new choice.
        If rd도로명검색6.Checked = True Then
            util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683830), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683844))
        ElseIf rd도로명검색5.Checked = True Then
            util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683850), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683864))
        Else
            util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683870), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683884))
        End If
    End Sub

    Private Sub tb종번_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb종번.LostFocus
        ' util.drVAL turns the typed text into a number. Zero or less empties the field.
        Dim strVAL As Decimal = CDec(util.drVAL(tb종번.Text.Trim, True))
        If strVAL > 0 Then
            ' Positive values are rewritten by util.STRZERO with width 4.
            tb종번.Text = util.STRZERO(strVAL, 4)
        Else
            tb종번.Text = ""
        End If

    End Sub

    Private Sub bt관리카드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt관리카드.Click
        ' Opens the management-card context menu just to the right of the button's top-left
        ' corner, at offset (18, 0).
        Me.ct체인모터.Show(Me.bt관리카드, New Point(18, 0))
    End Sub

    Private Sub ctm관리카드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm관리카드.Click
        ' The three card dialogs below follow one pattern. Each gets s작업 and dt거래처사본; only an OK
        ' result runs bt저장_Click, with the menu item as sender. The cursor is restored afterwards.
        Me.Cursor = Cursors.WaitCursor
        Dim outCLS As New ValraTraCredit
        outCLS.pWORK = s작업
        outCLS.dt거래처 = dt거래처사본

        If outCLS.ShowDialog = Windows.Forms.DialogResult.OK Then
            bt저장_Click(sender, e)
        End If
        outCLS.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm담당리스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm담당리스트.Click
        Me.Cursor = Cursors.WaitCursor
        Dim outCLS As New ValraTraDAM
        outCLS.pWORK = s작업
        outCLS.dt거래처 = dt거래처사본
        If outCLS.ShowDialog = Windows.Forms.DialogResult.OK Then
            bt저장_Click(sender, e)
        End If
        outCLS.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm채권회수계획서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm채권회수계획서.Click
        Me.Cursor = Cursors.WaitCursor
        Dim outCLS As New ValraTraMoneyPlan
        outCLS.pWORK = s작업
        outCLS.dt거래처 = dt거래처사본
        If outCLS.ShowDialog = Windows.Forms.DialogResult.OK Then
            bt저장_Click(sender, e)
        End If
        outCLS.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm거래관리카드팝업_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래관리카드팝업.Click
        ' This popup opens only when its configuration number equals 1; any other value does
        ' nothing.
        If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683890), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683910), "") <> 1 Then Exit Sub
        Dim outCLS As New ValraTraPopUp
        outCLS.pWORK = s작업
        outCLS.dt거래처 = dt거래처사본
        outCLS.ShowDialog()
        outCLS.Dispose()
    End Sub

    Private Sub bt사진찾기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사진찾기.Click
        Dim fileDlg As New OpenFileDialog
        ' The start folder is chosen in order: the remembered folder if it exists, then a second
        ' configured folder, then a fixed default.
        Dim strFOLDER As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683916), "", "").Trim
        Dim stThis As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683940), "", "").Trim
        If strFOLDER.Length > 0 And IO.Directory.Exists(strFOLDER) = True Then
            fileDlg.InitialDirectory = strFOLDER
        ElseIf stThis.Length > 0 And IO.Directory.Exists(stThis) = True Then
            fileDlg.InitialDirectory = stThis
        Else
            fileDlg.InitialDirectory = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683962)
        End If
        fileDlg.Filter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1683972)

        ' A cancelled dialog changes nothing. On OK, the path, the picture and the remembered
        ' folder are all updated.
        If fileDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.tb위치.Text = fileDlg.FileName
            ' A failure while loading the picture or saving the folder is swallowed; the path
            ' already stored in tb위치 stays.
            Try
                pb품목사진.ImageLocation = Me.tb위치.Text
                util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684178), IO.Path.GetDirectoryName(fileDlg.FileName))
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub bt사진확대_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사진확대.Click
        '-사진확대
        Dim outCLS As New ZoomImage(Me.tb위치.Text)
        outCLS.Text = Me.tb위치.Text
        outCLS.ShowDialog()
        outCLS.Dispose()
    End Sub

    Private Sub bturl입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bturl입력.Click
        Dim strFOLDER As String = tb위치.Text
        ' With no current path, the prompt is pre-filled with the last value entered here.
        If strFOLDER.Length = 0 Then
            strFOLDER = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684200), "", "")
        End If
        strFOLDER = InputBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684222), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684272), strFOLDER)
        ' InputBox returns an empty string on cancel, so neither the path nor the saved setting
        ' changes. The picture is still reloaded from whatever tb위치 now holds.
        If strFOLDER.Length > 0 Then
            Me.tb위치.Text = strFOLDER
            util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684282), strFOLDER)
        End If
        Try
            pb품목사진.ImageLocation = Me.tb위치.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub pb품목사진_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb품목사진.Click
        ' Clicking the picture itself opens the same zoom window as the zoom button.
        bt사진확대_Click(sender, e)  '@200917
    End Sub

    Private Sub bt사진삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사진삭제.Click
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684304), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684328)) = MsgBoxResult.Yes Then
            ' After a Yes, both the stored path and the displayed image are cleared.
            Me.tb위치.Text = ""
            pb품목사진.Image = Nothing
        End If
    End Sub

    Private Sub ck사진OFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck사진OFF.CheckedChanged
        ' Toggling in either direction shows a message, writes a fixed configuration value and
        ' closes the whole form.
        MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684340))
        util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684382), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1684404))
        Me.Close()
    End Sub

    Private Sub 설정콤보_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb단가처리법.SelectedIndexChanged, cb단가등급.SelectedIndexChanged, cb디엠.SelectedIndexChanged, cb디엠발송지.SelectedIndexChanged, cb부가세입력.SelectedIndexChanged, cb발수주처리.SelectedIndexChanged
        ' Changes made while is로드완료 is False do not mark is수정됨.
        If is로드완료 = False Then Exit Sub
        is수정됨 = True
    End Sub

#End Region
End Class
