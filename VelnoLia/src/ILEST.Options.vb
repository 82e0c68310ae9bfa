Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits one of seven printout fonts. The seven are kept together in a single config string, so
    ''' all seven are read, one is replaced, and all seven are written back. The edit is abandoned
    ''' before anything is read if the user lacks 수정 permission under "기타설정".
    ''' </summary>
    Private Sub bt기본폰트_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기본폰트.Click '기본폰트
        If 권한().권한보기("기타설정", et권한종류.수정) = False Then
            Exit Sub
        End If

        Dim 기본폰트 As String = Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트
        Dim cfg As String = Drvb6.visual_basic_6_0.Global_Renamed.상수.ILEST전표폰트
        Dim cvaluestr As String = util.cfgRead(cfg, 기본폰트, "")
        ' If nothing is stored yet, the 기본폰트 constant itself is split into slots as the starting
        ' value.
        If cvaluestr = "" Then cvaluestr = 기본폰트

        ' Each font occupies a fixed 30-character slot. Slot n starts at 30(n−1)+1, so slot 4 is
        ' characters 91–120. These offsets must match the order in which the slots are
        ' concatenated when saving.
        Dim v1 As String = util.SUBS(cvaluestr, 1, 30)
        Dim v2 As String = util.SUBS(cvaluestr, 31, 30)
        Dim v3 As String = util.SUBS(cvaluestr, 61, 30)
        Dim v4 As String = util.SUBS(cvaluestr, 91, 30)
        Dim v5 As String = util.SUBS(cvaluestr, 121, 30)
        Dim v6 As String = util.SUBS(cvaluestr, 151, 30)
        Dim v7 As String = util.SUBS(cvaluestr, 181, 30)

        ' Each slot is turned into a Font, given its own key (cfg & "-1" … "-7") and 기본폰트 as the
        ' fallback.
        Dim curFont As Font = util.F폰트변환(v1, cfg & "-1", Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트)
        Dim curFont2 As Font = util.F폰트변환(v2, cfg & "-2", Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트)
        Dim curFont3 As Font = util.F폰트변환(v3, cfg & "-3", Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트)
        Dim curFont4 As Font = util.F폰트변환(v4, cfg & "-4", Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트)
        Dim curFont5 As Font = util.F폰트변환(v5, cfg & "-5", Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트)
        Dim curFont6 As Font = util.F폰트변환(v6, cfg & "-6", Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트)
        Dim curFont7 As Font = util.F폰트변환(v7, cfg & "-7", Drvb6.visual_basic_6_0.Global_Renamed.상수.기본폰트)

        ' SelectedIndex is zero-based and the slots are one-based, so index 0 edits slot 1. With
        ' no selection (−1) the value is 0 and no case matches. The dialog then opens with its own
        ' current font, and choosing OK changes no slot, but the seven unchanged fonts are still
        ' saved.
        Select Case cb폰트.SelectedIndex + 1
            Case 1 : FontDlg.Font = curFont
            Case 2 : FontDlg.Font = curFont2
            Case 3 : FontDlg.Font = curFont3
            Case 4 : FontDlg.Font = curFont4
            Case 5 : FontDlg.Font = curFont5
            Case 6 : FontDlg.Font = curFont6
            Case 7 : FontDlg.Font = curFont7
        End Select

        ' Cancel leaves before the write, so the stored string stays exactly as it was.
        If FontDlg.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If

        Select Case cb폰트.SelectedIndex + 1
            Case 1 : curFont = FontDlg.Font
            Case 2 : curFont2 = FontDlg.Font
            Case 3 : curFont3 = FontDlg.Font
            Case 4 : curFont4 = FontDlg.Font
            Case 5 : curFont5 = FontDlg.Font
            Case 6 : curFont6 = FontDlg.Font
            Case 7 : curFont7 = FontDlg.Font
        End Select

        ' All seven fonts are serialized again, not just the edited one. The next read splits the
        ' joined string at fixed 30-character offsets, so each piece has to fill exactly its slot
        ' for later slots to line up.
        v1 = util.F폰트문자(curFont)
        v2 = util.F폰트문자(curFont2)
        v3 = util.F폰트문자(curFont3)
        v4 = util.F폰트문자(curFont4)
        v5 = util.F폰트문자(curFont5)
        v6 = util.F폰트문자(curFont6)
        v7 = util.F폰트문자(curFont7)

        util.cfg(cfg, v1 & v2 & v3 & v4 & v5 & v6 & v7)
    End Sub

    Private Sub bt출력추가항목_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt출력추가항목.Click
        ' Opens the extra-field menu 15 pixels right of and below the button's top-left corner.
        ct기타.Show(bt출력추가항목, New Point(15, 15))
    End Sub

    ''' <summary>
    ''' Each menu item flips its own check mark on click. The Checked state of these items records
    ''' which customer fields are switched on for the printout.
    ''' </summary>
    Private Sub ctm거래처전화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처전화.Click
        ctm거래처전화.Checked = Not ctm거래처전화.Checked
    End Sub
    Private Sub ctm거래처전화2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처전화2.Click
        ctm거래처전화2.Checked = Not ctm거래처전화2.Checked
    End Sub

    Private Sub ctm거래처팩스_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처팩스.Click
        ctm거래처팩스.Checked = Not ctm거래처팩스.Checked
    End Sub

    Private Sub ctm거래처주소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처주소.Click
        ctm거래처주소.Checked = Not ctm거래처주소.Checked
    End Sub

    Private Sub ctm거래처이메일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처이메일.Click
        ctm거래처이메일.Checked = Not ctm거래처이메일.Checked
    End Sub

    Private Sub ctm거래처휴대폰_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처휴대폰.Click
        ctm거래처휴대폰.Checked = Not ctm거래처휴대폰.Checked
    End Sub

    Private Sub ctm거래처담당_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처담당.Click
        ctm거래처담당.Checked = Not ctm거래처담당.Checked
    End Sub

    Private Sub ctm거래처관리코드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm거래처관리코드.Click
        ctm거래처관리코드.Checked = Not ctm거래처관리코드.Checked
    End Sub
    ''' <summary>
    ''' The staff-field and account-number items below toggle the same way, independently of one
    ''' another.
    ''' </summary>
    Private Sub ctm사원명_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm사원명.Click
        ctm사원명.Checked = Not ctm사원명.Checked
    End Sub
    Private Sub ctm사원전화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm사원전화.Click
        ctm사원전화.Checked = Not ctm사원전화.Checked
    End Sub
    Private Sub ctm사원휴대폰_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm사원휴대폰.Click
        ctm사원휴대폰.Checked = Not ctm사원휴대폰.Checked
    End Sub
    Private Sub ctm사원주소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm사원주소.Click
        ctm사원주소.Checked = Not ctm사원주소.Checked
    End Sub
    Private Sub ctm사원비고_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm사원비고.Click
        ctm사원비고.Checked = Not ctm사원비고.Checked
    End Sub
    Private Sub ctm계좌번호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm계좌번호.Click
        ctm계좌번호.Checked = Not ctm계좌번호.Checked
    End Sub

    ''' <summary>
    ''' Switches the two memo boxes between a large stacked layout and a compact one. If the 수정
    ''' permission check fails, the method returns before resizing, so the checkbox can end up
    ''' checked while the boxes keep their old size.
    ''' </summary>
    Private Sub ck기타메모확대_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck기타메모확대.CheckedChanged

        If 권한().권한체크(et권한종류.수정, True, False) = False Then Exit Sub

        If ck기타메모확대.Checked Then
            ' Enlarged: tb기타1 spans y 16 to 139 (16 + 123), and tb기타2 starts at 140 and runs to
            ' 280. The two boxes sit directly on top of each other with no overlap.
            tb기타1.Size = New System.Drawing.Size(256, 123)
            tb기타1.Location = New System.Drawing.Point(16, 16)

            tb기타2.Size = New System.Drawing.Size(256, 140)
            tb기타2.Location = New System.Drawing.Point(16, 140)
        Else
            ' Compact: tb기타1 sits at x 112 and ends at y 277 (245 + 32), and tb기타2 is full width
            ' starting at y 280, just below it.
            tb기타1.Size = New System.Drawing.Size(160, 32)
            tb기타1.Location = New System.Drawing.Point(112, 245)
            tb기타2.Size = New System.Drawing.Size(256, 32)
            tb기타2.Location = New System.Drawing.Point(16, 280)
        End If

        tb기타1.Focus()
    End Sub

    Private Sub zzzzBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        config.x모달창카운트 -= 1
    End Sub

    Private Sub cb복수공급자선택_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb복수공급자선택.SelectedIndexChanged
        If is로드완료 = False Then Exit Sub

        ' Stores the zero-based index as text. If the selection is cleared, "-1" is what gets
        ' saved.
        util.cfg(Drvb6.visual_basic_6_0.Global_Renamed.상수.복수공급자선택, CStr(cb복수공급자선택.SelectedIndex))
    End Sub

    Private Sub ck고정항목총계표시_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck고정항목총계표시.CheckedChanged
        If is로드완료 = False Then Exit Sub

        ' Checking one of the two options unchecks the other. The uncheck raises this handler on
        ' the partner box, but with Checked now False it does nothing, so the two handlers never
        ' loop. Both boxes may be off at the same time.
        If ck고정항목총계표시.Checked = True Then
            ck고정항목소계표시.Checked = False
        End If
    End Sub

    Private Sub ck고정항목소계표시_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck고정항목소계표시.CheckedChanged
        If is로드완료 = False Then Exit Sub

        If ck고정항목소계표시.Checked = True Then
            ck고정항목총계표시.Checked = False
        End If
    End Sub

    Private Sub ck사용자엑셀파일1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck사용자엑셀파일1.CheckedChanged
    End Sub

    Private Sub 임시_ILEST정보파일변경(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The file path is the config.XDIR directory joined with a constant file name.
        Dim file As String = config.XDIR & Drvb6.visual_basic_6_0.Global_Renamed.상수.에스텍코리아ILEST전표의정보파일
        Try
            ' File.Delete does not raise an error when the file is already absent, so the message
            ' below appears only when the delete actually fails, for example because the file is
            ' locked.
            System.IO.File.Delete(file)
        Catch ex As Exception
            MsgBox(Drvb6.visual_basic_6_0.Global_Renamed.상수.파일을삭제하지없습니다프로그램실행중이라면종료하시고다시실행하시면됩니다)
        End Try
    End Sub
End Class
