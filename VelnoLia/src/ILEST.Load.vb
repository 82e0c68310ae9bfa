Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

#Region " INIT "
    ''' <summary>
    ''' Set to True only as the last step of F화면초기화, after every control has been restored from the
    ''' stored string.
    ''' </summary>
    Private is로드완료 As Boolean
    ''' <summary>
    ''' vxh is the settings key for the flag string, and vxi is the fallback used when nothing is
    ''' stored under it. s출력설정 keeps the string as loaded, so closing can skip writing an unchanged
    ''' value.
    ''' </summary>
    Private vxh As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("ILEST.vxh"), vxi As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("ILEST.vxi"), s출력설정 As String
    ''' <summary>
    ''' Its only use here is to get the 90-degree text rotation during initialization.
    ''' </summary>
    Private ct세로글자 As FarPoint.Win.Spread.CellType.TextCellType

    ''' <summary>
    ''' Turns the dialog into one fixed-position string that F화면초기화 reads back. Characters 1-2 and
    ''' 3-4 hold the two combo indexes, and characters 5 to 37 each hold one "1" or "0", in exactly
    ''' the order the load reads them. A new option must be added at the end and read at the same
    ''' position on load, or every later flag shifts. The string is written under vxh only when it
    ''' differs from s출력설정.
    ''' </summary>
    Private Sub ILEST_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim xc As String = ""
        ' Each index takes two characters, so the loader can read it back with SUBS at positions 1
        ' and 3.
        xc = xc & StrZero(cb양식.SelectedIndex, 2)
        xc = xc & StrZero(cb일자표시.SelectedIndex, 2)
        ' This is position 5. Each StrIF below adds one character, so the n-th flag line after
        ' this one lands at position 5 + n.
        xc = xc & StrIF(ck납품예정일.Checked, "1", "0")
        xc = xc & StrIF(ck유효일.Checked, "1", "0")
        xc = xc & StrIF(ck납품장소.Checked, "1", "0")
        xc = xc & StrIF(ck계약금.Checked, "1", "0")
        xc = xc & StrIF(ck중도금.Checked, "1", "0")
        xc = xc & StrIF(ck기타.Checked, "1", "0")
        xc = xc & StrIF(ck적요.Checked, "1", "0")
        xc = xc & StrIF(ck단가금액.Checked, "1", "0")
        xc = xc & StrIF(ck영문.Checked, "1", "0")
        xc = xc & StrIF(ck특수.Checked, "1", "0")
        xc = xc & StrIF(ctm거래처전화.Checked, "1", "0")
        '----- 현재 위치: 16번째열
        xc = xc & StrIF(ctm거래처전화2.Checked, "1", "0")
        xc = xc & StrIF(ctm거래처팩스.Checked, "1", "0")
        xc = xc & StrIF(ctm사원명.Checked, "1", "0")
        '----- 현재 위치: 19번째열
        xc = xc & StrIF(ctm사원전화.Checked, "1", "0")
        ' This is position 20. ctm계좌번호 follows at 21, although its menu item is declared last
        ' among the fields.
        xc = xc & StrIF(ck관리코드고정양식.Checked, "1", "0")
        xc = xc & StrIF(ctm계좌번호.Checked, "1", "0")
        xc = xc & StrIF(ck합계표시.Checked, "1", "0")
        xc = xc & StrIF(ck공급가부가세표시.Checked, "1", "0")
        '----- 현재 위치: 24번째열
        xc = xc & StrIF(ctm거래처주소.Checked, "1", "0")
        xc = xc & StrIF(ctm거래처이메일.Checked, "1", "0")
        xc = xc & StrIF(ctm거래처휴대폰.Checked, "1", "0")
        xc = xc & StrIF(ck기타제목기억.Checked, "1", "0")
        xc = xc & StrIF(ctm거래처담당.Checked, "1", "0")
        xc = xc & StrIF(ctm사원휴대폰.Checked, "1", "0")
        xc = xc & StrIF(ck고정항목총계표시.Checked, "1", "0")
        xc = xc & StrIF(ctm거래처관리코드.Checked, "1", "0")
        xc = xc & StrIF(ck품목가나다순인쇄.Checked, "1", "0")
        '----- 현재 위치: 33번째열
        xc = xc & StrIF(ck사용자엑셀파일1.Checked, "1", "0")
        ' Positions 34 to 37 continue here, and ck사용자엑셀파일2 ends the string at position 37.
        xc = xc & StrIF(ctm사원주소.Checked, "1", "0")
        xc = xc & StrIF(ck고정항목소계표시.Checked, "1", "0")
        xc = xc & StrIF(ctm사원비고.Checked, "1", "0")
        xc = xc & StrIF(ck사용자엑셀파일2.Checked, "1", "0")
        '----- 현재 위치: 37번째열

        If s출력설정 <> xc Then cfg(vxh, xc)
        ' The three free-text boxes are saved only while ck기타제목기억 is ticked. Unticking it leaves
        ' the last saved texts in the settings rather than clearing them.
        If ck기타제목기억.Checked Then
            cfg_vbCrLf("대한인쇄견적서-1", tb기타1.Text)
            cfg_vbCrLf("대한인쇄견적서-2", tb기타2.Text)
            cfg("대한인쇄견적서-3", tb제목.Text)
        End If
        is납품예정일체크 = ck납품예정일.Checked


    End Sub

    Private Sub ILEST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        F화면초기화()
    End Sub

    Private Sub F화면초기화()
        Me.KeyPreview = True
        x모달창카운트 = x모달창카운트 + 1
        ' When cfgFCOLOR is 0, the form keeps the system colour. Any other value applies cfg메뉴바탕색
        ' and passes the five buttons to F버튼색상처리 so they match.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt기본폰트, bt양식변경, bt인쇄, bt출력추가항목, bt취소)
        End If

        ' When the stored value is empty it falls back to vxi, so a first run restores whatever
        ' flags vxi encodes.
        s출력설정 = cfgRead(vxh, vxi, "")
        If s출력설정 = "" Then s출력설정 = vxi
        ' The stored flags below are applied after F초기화 returns, so they take precedence over any
        ' state it gives these controls.
        F초기화()

        ct세로글자.TextOrientation = FarPoint.Win.TextOrientation.TextRotate90
        ' Val turns a non-numeric two-character field into 0, so a garbled prefix selects index 0.
        cb양식.SelectedIndex = CInt(Val(SUBS(s출력설정, 1, 2)))
        cb일자표시.SelectedIndex = CInt(Val(SUBS(s출력설정, 3, 2)))
        ' Each flag is one character, and only "1" ticks the box. Any other character leaves it
        ' unticked.
        ck납품예정일.Checked = BooIF(SUBS(s출력설정, 5, 1) = "1", True, False)
        ck유효일.Checked = BooIF(SUBS(s출력설정, 6, 1) = "1", True, False)
        ck납품장소.Checked = BooIF(SUBS(s출력설정, 7, 1) = "1", True, False)
        ck계약금.Checked = BooIF(SUBS(s출력설정, 8, 1) = "1", True, False)
        ck중도금.Checked = BooIF(SUBS(s출력설정, 9, 1) = "1", True, False)
        ck기타.Checked = BooIF(SUBS(s출력설정, 10, 1) = "1", True, False)
        ck적요.Checked = BooIF(SUBS(s출력설정, 11, 1) = "1", True, False)
        ck단가금액.Checked = BooIF(SUBS(s출력설정, 12, 1) = "1", True, False)
        ck영문.Checked = BooIF(SUBS(s출력설정, 13, 1) = "1", True, False)
        ck특수.Checked = BooIF(SUBS(s출력설정, 14, 1) = "1", True, False)
        ctm거래처전화.Checked = BooIF(SUBS(s출력설정, 15, 1) = "1", True, False)
        ctm거래처전화2.Checked = BooIF(SUBS(s출력설정, 16, 1) = "1", True, False)
        ctm거래처팩스.Checked = BooIF(SUBS(s출력설정, 17, 1) = "1", True, False)
        ctm사원명.Checked = BooIF(SUBS(s출력설정, 18, 1) = "1", True, False)
        ctm사원전화.Checked = BooIF(SUBS(s출력설정, 19, 1) = "1", True, False)

        ' The captions for these menu items come from SaName lookups. Only their Checked state is
        ' kept in the flag string.
        ctm사원명.Text = SaName("company")
        ctm사원전화.Text = SaName("phone") & "(TEL)"

        '----- 현재 위치: 20번째열
        ck관리코드고정양식.Checked = BooIF(SUBS(s출력설정, 20, 1) = "1", True, False)
        ctm계좌번호.Checked = BooIF(SUBS(s출력설정, 21, 1) = "1", True, False)
        ck합계표시.Checked = BooIF(SUBS(s출력설정, 22, 1) = "1", True, False)
        ck공급가부가세표시.Checked = BooIF(SUBS(s출력설정, 23, 1) = "1", True, False)
        '----- 현재 위치: 24번째열
        ctm거래처주소.Checked = BooIF(SUBS(s출력설정, 24, 1) = "1", True, False)
        ctm거래처이메일.Checked = BooIF(SUBS(s출력설정, 25, 1) = "1", True, False)
        ctm거래처휴대폰.Checked = BooIF(SUBS(s출력설정, 26, 1) = "1", True, False)

        ck기타제목기억.Checked = BooIF(SUBS(s출력설정, 27, 1) = "1", True, False)
        ctm거래처담당.Checked = BooIF(SUBS(s출력설정, 28, 1) = "1", True, False)
        ctm사원휴대폰.Checked = BooIF(SUBS(s출력설정, 29, 1) = "1", True, False)
        ctm사원휴대폰.Text = SaName("phone2") & "(HP)"
        ck고정항목총계표시.Checked = BooIF(SUBS(s출력설정, 30, 1) = "1", True, False)
        ctm거래처관리코드.Checked = BooIF(SUBS(s출력설정, 31, 1) = "1", True, False)
        ck품목가나다순인쇄.Checked = BooIF(SUBS(s출력설정, 32, 1) = "1", True, False)

        '----- 현재 위치: 33번째열
        ck사용자엑셀파일1.Checked = BooIF(SUBS(s출력설정, 33, 1) = "1", True, False)
        ' F특수업종(5) decides whether the first file option is available. When it is not, the box is
        ' also unticked, so the next close stores "0" at position 33.
        ck사용자엑셀파일1.Enabled = F특수업종(5)
        If ck사용자엑셀파일1.Enabled = False Then ck사용자엑셀파일1.Checked = False
        ck사용자엑셀파일2.Enabled = F특수업종(5)
        If ck사용자엑셀파일2.Enabled = False Then ck사용자엑셀파일2.Checked = False

        ctm사원주소.Checked = BooIF(SUBS(s출력설정, 34, 1) = "1", True, False)
        ctm사원주소.Text = SaName("address1") & " "

        ck고정항목소계표시.Checked = BooIF(SUBS(s출력설정, 35, 1) = "1", True, False)
        ctm사원비고.Checked = BooIF(SUBS(s출력설정, 36, 1) = "1", True, False)
        ctm사원비고.Text = SaName("bigo") & " "

        ck사용자엑셀파일2.Checked = BooIF(SUBS(s출력설정, 37, 1) = "1" AndAlso ck사용자엑셀파일2.Enabled, True, False)
        ' Saved texts are restored only when all three boxes are still blank after trimming, so
        ' text already in them at load time is not overwritten.
        If (tb기타1.Text & tb기타2.Text & tb제목.Text).Trim = "" AndAlso ck기타제목기억.Checked Then
            tb기타1.Text = cfgRead_vbCrLf("대한인쇄견적서-1", "", "", False)
            tb기타2.Text = cfgRead_vbCrLf("대한인쇄견적서-2", "", "", False)
            tb제목.Text = cfgRead("대한인쇄견적서-3", "", "")
        End If
        If MAINWORK = ("재무") Then bt양식변경.Enabled = False

        dt납기.Enabled = BooIF(InWorkKind = 14, True, False)

        ' The saved supplier index defaults to 0 when nothing is stored.
        Dim x복수공급자 As Integer = Convert.ToInt32(cfg숫자("복수공급자선택", CStr(0), ""))
        F복수공급자컨트롤제어(cb복수공급자선택)
        F복수공급자배열작성()
        ' The stored index is used only if it falls inside xl복수공급자. For example, with three
        ' suppliers, an index of 0 to 2 rebuilds the list and selects that entry. An index of 3 or
        ' -1 disables the combo and leaves its items as F복수공급자컨트롤제어 left them.
        If x복수공급자 >= 0 AndAlso x복수공급자 < xl복수공급자.Count Then
            cb복수공급자선택.Items.Clear()

            For i As Integer = 0 To xl복수공급자.Count - 1
                ' Each entry is shown as element 1, a colon, then element 0 of that supplier's
                ' row.
                cb복수공급자선택.Items.Add(xl복수공급자(i)(1) & ":" & xl복수공급자(i)(0))
            Next

            cb복수공급자선택.SelectedIndex = x복수공급자
        Else
            cb복수공급자선택.Enabled = False
        End If
        ' A non-zero x복수공급자고정 locks the combo even when a valid index was selected above.
        If x복수공급자고정 <> 0 Then cb복수공급자선택.Enabled = False

        is로드완료 = True
    End Sub


#End Region
End Class
