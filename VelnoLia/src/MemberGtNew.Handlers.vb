Partial Public Class MemberGtNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by cb성별_SelectedIndexChanged only while cboxchangeallowed is True, so it records a user
    ''' change to the multi combo box and not one made while the gate is closed.
    ''' </summary>
    Private changef_cbox As Boolean
    Private cboxchangeallowed As Boolean
    ''' <summary>
    ''' When this holds the string "0", 이메일체크 skips all validation and returns True.
    ''' </summary>
    Private emailcheckuse As String
    ''' <summary>
    ''' Record code from the last bt매입처_Click lookup; it is 0 when the lookup returned a value not
    ''' above zero.
    ''' </summary>
    Private reccode0 As Integer
    ''' <summary>
    ''' Passed to G_EDIT on each lookup and then set to True, so only a lookup started by Enter in
    ''' the workplace box passes False.
    ''' </summary>
    Private gothan As Boolean
    ''' <summary>
    ''' True while tb직장 has been edited since the last lookup; bt매입처_Click resets it.
    ''' </summary>
    Private changecboxflag As Boolean
    ''' <summary>
    ''' Form IME mode saved when tb이메일 gains focus and put back when it loses focus.
    ''' </summary>
    Private sBefore As System.Windows.Forms.ImeMode

    Private Sub bt우편번호1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt우편번호1.Click
        ZipFind(tb우편번호1, tb주소1, True, False)
    End Sub

    Private Sub bt우편번호2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt우편번호2.Click
        ZipFind(tb우편번호2, tb주소2, True, False)
    End Sub

    ''' <summary>
    ''' One handler serves every text box so Enter walks a fixed field order, wrapping from tb비고4
    ''' back to tb성명.
    ''' </summary>
    Private Sub tb관리코드_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb성명.KeyUp, tb관리코드.KeyUp, tb직장.KeyUp, tb부서.KeyUp, tb직책.KeyUp, tb직위.KeyUp, tb전화.KeyUp, tb휴대폰.KeyUp, tb팩스.KeyUp, tb이메일.KeyUp, tb특이사항.KeyUp, tb우편번호1.KeyUp,
    tb우편번호2.KeyUp, tb주소1.KeyUp, tb주소2.KeyUp, tb비고1.KeyUp, tb비고2.KeyUp, tb비고3.KeyUp, tb비고4.KeyUp, tb메모.KeyUp, tb자녀나이.KeyUp, tb자녀수.KeyUp, tb가족수.KeyUp
        If e.KeyCode = Keys.Enter Then

            ' A case runs only when the sender's string form equals one literal exactly; for
            ' example, a sender whose string is "VelnoLia.TextBox, Text: 부서, has no lines: []"
            ' moves focus to tb직책. A sender matching no literal leaves focus where it is.
            Select Case sender.ToString
                Case "VelnoLia.TextBox, Text: , has no lines: []"
                    tb관리코드.Focus()
                Case "VelnoLia.TextBox, Text: 관리코드, has no lines: []"
                    tb직장.Focus()
                Case "VelnoLia.TextBox, Text: 직장명, has no lines: []"
                    '직장코드찾아주기
                    If e.KeyCode = Keys.Enter Then
                        e.Handled = True
                        ' Cleared just before the lookup so G_EDIT receives False on this path;
                        ' bt매입처_Click sets it back to True afterwards.
                        gothan = False
                        bt매입처_Click(sender, e)
                    End If
                    tb부서.Focus()
                Case "VelnoLia.TextBox, Text: 부서, has no lines: []"
                    tb직책.Focus()
                Case "VelnoLia.TextBox, Text: 직책, has no lines: []"
                    tb직위.Focus()
                Case "VelnoLia.TextBox, Text: 직위, has no lines: []"
                    tb전화.Focus()
                Case "VelnoLia.TextBox, Text: 전화, has no lines: []"
                    tb휴대폰.Focus()
                Case "VelnoLia.TextBox, Text: 휴대폰, has no lines: []"
                    tb팩스.Focus()
                Case "VelnoLia.TextBox, Text: 팩스, has no lines: []"
                    tb이메일.Focus()
                Case "VelnoLia.TextBox, Text: 이메일, has no lines: []"
                    If 이메일체크() Then
                        tb가족수.Focus()
                    End If
                Case "VelnoLia.TextBox, Text: 가족, has no lines: []"
                    tb자녀수.Focus()
                Case "VelnoLia.TextBox, Text: 자녀수, has no lines: []"
                    tb자녀나이.Focus()
                Case "VelnoLia.TextBox, Text: 자녀나이, has no lines: []"
                    tb우편번호1.Focus()
                Case "VelnoLia.TextBox, Text: 우편번호1, has no lines: []"
                    tb우편번호2.Focus()
                Case "VelnoLia.TextBox, Text: 우편번호2, has no lines: []"
                    tb특이사항.Focus()
                Case "VelnoLia.TextBox, Text: 특이사항, has no lines: []"
                    tb주소1.Focus()
                Case "VelnoLia.TextBox, Text: 기본주소입력, has no lines: []"
                    ' With an address typed, the search goes through the button handler; with an
                    ' empty box it calls MAINUT3.ZipFind directly. Both pass the same arguments.
                    If tb주소1.Text.Length > 0 Then
                        bt우편번호1_Click(sender, e)
                    Else
                        MAINUT3.ZipFind(tb우편번호1, tb주소1, True, False)
                    End If
                    tb주소2.Focus()

                Case "VelnoLia.TextBox, Text: 상세주소, has no lines: []"
                    If tb주소2.Text.Length > 0 Then
                        bt우편번호2_Click(sender, e)
                    Else
                        MAINUT3.ZipFind(tb우편번호2, tb주소2, True, False)
                    End If
                    tb비고1.Focus()

                Case "VelnoLia.TextBox, Text: 비고1, has no lines: []"
                    tb비고2.Focus()
                Case "VelnoLia.TextBox, Text: 비고2, has no lines: []"
                    tb비고3.Focus()
                Case "VelnoLia.TextBox, Text: 비고3, has no lines: []"
                    tb비고4.Focus()
                Case "VelnoLia.TextBox, Text: 비고4, has no lines: []"
                    tb성명.Focus()
            End Select
        End If
    End Sub


    Private Sub bt사진찾기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사진찾기.Click
        ' Starts at the C: root and lists only bmp, jpg and gif files; a cancelled dialog leaves
        ' the path and picture unchanged.
        Dim re As New OpenFileDialog()
        re.InitialDirectory = "c:\"
        re.Filter = "이미지 파일들(*.bmp,*.jpg,*.gif) |*.bmp;*.jpg;*.gif"
        If re.ShowDialog() = DialogResult.OK Then
            Me.tb위치.Text = re.FileName
            ' Any exception from setting the image location is swallowed, so the path text stays
            ' even if no picture appears.
            Try
                pb품목사진.ImageLocation = tb위치.Text
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub bt확대_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확대.Click
        Dim sd As String = tb위치.Text
        ' The zoom dialog gets the current path both as its constructor argument and as its title,
        ' and is shown modally.
        Dim dd As New ZoomImage(sd)
        dd.Text = tb위치.Text
        dd.ShowDialog()
    End Sub

    Private Sub pb품목사진_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pb품목사진.Click
        bt확대_Click(sender, e)
    End Sub

    Private Sub bturl입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bturl입력.Click
        Dim re = tb위치.Text
        ' An empty path box is seeded from the saved 직원사진경로 setting so the prompt opens with the
        ' last used location.
        If re.Length = 0 Then
            re = cfgRead("직원사진경로", "", "")
        End If
        re = InputBox("경로를 입력하세요", "", re)
        ' An empty reply from InputBox (for example after Cancel) keeps the old path and writes
        ' nothing to the config; a non-empty reply is both shown and saved as the new default.
        If re.Length > 0 Then
            tb위치.Text = re
            cfg("직원사진경로", re)
        End If
        ' Runs whether or not the path changed, reloading the picture from whatever tb위치 now
        ' holds.
        Try
            pb품목사진.ImageLocation = tb위치.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt사진삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사진삭제.Click
        If MsgBox("현재 이미지를 삭제하시겠습니까?", MsgBoxStyle.YesNo, "이미지 삭제") = MsgBoxResult.Yes Then
            ' Clearing both the path and the image keeps the two in step.
            tb위치.Text = ""
            pb품목사진.Image = Nothing
        End If
    End Sub


    Private Sub 직원정보입력_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                ' Setting DialogResult before Close lets the caller read Cancel.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
        End Select
    End Sub

    Private Sub tb성명_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb성명.GotFocus
        ' cfgFHAN_ON1 of 1 selects Hangul input and 2 selects Alpha; any other value leaves the
        ' name box's IME mode untouched.
        Select Case cfgFHAN_ON1
            Case 1
                Me.tb성명.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                Me.tb성명.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    Private Sub ck확대_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck확대.CheckedChanged
        ' Checked makes the memo box cover the form from the top-left corner at 830 by 515;
        ' unchecked returns it to 381 by 120 at (380, 268).
        If ck확대.Checked = True Then
            tb메모.Size = New System.Drawing.Size(830, 515)
            tb메모.Location = New System.Drawing.Point(5, 5)
        Else
            tb메모.Size = New System.Drawing.Size(381, 120)
            tb메모.Location = New System.Drawing.Point(380, 268)
        End If
        tb메모.Focus()
    End Sub

    Private Sub tb직장_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb직장.TextChanged 'TextBox
        changecboxflag = True
    End Sub

    ''' <summary>
    ''' Asks G_EDIT for a workplace matching the typed text; element 0 is the code and element 1 the
    ''' name written back into tb직장. For example, a result of {"12", "X"} gives reccode0 = 12 and
    ''' the text "X". A code not above zero clears both. A non-numeric code makes CDbl throw.
    ''' </summary>
    Private Sub bt매입처_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt매입처.Click
        reccode0 = 0
        Dim sResult() As String
        sResult = G_EDIT(0, tb직장.Text, False, gothan, False, False)
        gothan = True
        If CDbl(sResult(0)) > 0 Then
            reccode0 = CInt(sResult(0))
            tb직장.Text = sResult(1)
        Else
            reccode0 = 0
            tb직장.Text = ""
        End If
        ' Must follow the write to tb직장.Text, because that write raises TextChanged and sets the
        ' flag True again.
        changecboxflag = False

    End Sub

    '멀티콤보박스의 선택이 변하면....
    Private Sub cb성별_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb성별.SelectedIndexChanged
        If cboxchangeallowed = False Then Return
        changef_cbox = True  '콤보박스에 변경이 생긴경우(멀티)
    End Sub

    Private Sub cb이메일_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb이메일.SelectedIndexChanged
        ' Index 0 is ignored, so picking the first item leaves the address alone.
        If cb이메일.SelectedIndex = 0 Then Return
        Dim goindex = drAT("@", tb이메일.Text, False)
        ' When drAT reports an "@", everything before that position is kept and the chosen domain
        ' replaces the rest; otherwise "@" and the domain are appended, so "kim" becomes "kim@"
        ' plus the picked item's text.
        If goindex > 0 Then
            tb이메일.Text = SUBS(tb이메일.Text, 1, goindex - 1) & "@" & cb이메일.Text
        Else
            tb이메일.Text = tb이메일.Text & "@" & cb이메일.Text
        End If
    End Sub

    Private Sub tb이메일_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb이메일.GotFocus
        ' Saved first so LostFocus can restore the form's mode after Alpha input is forced for
        ' typing the address.
        sBefore = Me.ImeMode
        Me.tb이메일.ImeMode = ImeMode.Alpha
        Me.ImeMode = Windows.Forms.ImeMode.Alpha
    End Sub

    Private Sub tb이메일_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb이메일.LostFocus
        Me.ImeMode = sBefore
    End Sub

    ''' <summary>
    ''' Returns False only when the user declines to keep an address that EmailAddressCheck rejects,
    ''' after putting focus back on tb이메일. Blank text, accepted text, or a Yes answer all return
    ''' True.
    ''' </summary>
    Public Function 이메일체크() As Boolean
        If emailcheckuse = "0" Then
            Return True
        End If

        ' The text is rewritten with STRT, using a space and an empty string as its arguments,
        ' before the check, so the box shows the rewritten address even if validation then fails.
        tb이메일.Text = STRT(tb이메일.Text, " ", "")
        If tb이메일.Text.Trim.Length > 0 Then
            If EmailAddressCheck(tb이메일.Text, True) = False Then
                If MsgBox("이메일 주소가 확실치 않습니다.그래도 입력하시겠습니까?", MsgBoxStyle.YesNo, tb이메일.Text) = MsgBoxResult.No Then
                    tb이메일.Focus()
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.tb성명.Focus()
    End Sub
End Class
