Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saved window layout, trimmed of trailing blanks; an empty value makes F그리드정의 fall back to the
    ''' default type.
    ''' </summary>
    Dim s폼조정저장값 As String
    ''' <summary>
    ''' Builds the grid's column definitions from the 010품목 template, then applies the saved or
    ''' default widths and options, the check-box columns, the skin and the protection settings, in
    ''' that order.
    ''' </summary>
    Private Sub F그리드정의()

        Dim i As Integer, j As Integer
        Dim 옵션 As String, 폭설정 As String
        '
        Dim fs As Array = FreeFormUtil.F050_전표찾기()
        ' The template's first two characters give the column count; a zero or non-numeric count
        ' makes F그리드정의 use the built-in template fs(0, 0) instead.
        Dim templ = cfgRead("010품목", fs(0, 0), "")
        If drVAL(SUBS(templ, 1, 2), True) = 0 Then templ = fs(0, 0)
        Dim 열 = CInt(drVAL(SUBS(templ, 1, 2), True))
        '
        If Not FreeFormUtil.CHK_FORM(열, fs.GetUpperBound(0), templ, "") Then Exit Sub
        '
        fp그리드유틸 = New fp유틸(Me.Fp) : mCol = fp그리드유틸 : pVal = fp그리드유틸 : xp = fp그리드유틸 : u = fp그리드유틸 : fp유틸 = fp그리드유틸 : fpsCols = fp그리드유틸
        ' Rows 0 and 1 are always date and status; template columns start at row 2, so the array
        ' needs 열 + 2 rows.
        With fp그리드유틸
            .spFIELD = New String(열 + 1, 4) {}
            .spFIELD(0, 0) = "일자"
            .spFIELD(0, 1) = "" : .spFIELD(0, 2) = ""
            '
            .spFIELD(1, 0) = "상태"
            .spFIELD(1, 1) = "" : .spFIELD(1, 2) = ""
            '
            For i = 1 To 열
                ' Each template column takes four characters, with its two-digit index at
                ' positions 4i-1 and 4i; for i = 2 the index is read from characters 7 and 8.
                j = drVAL(SUBS(templ, 4 * i - 1, 2), True)
                .spFIELD(i + 1, 0) = fs(j, 1)
                .spFIELD(i + 1, 1) = fs(j, 2)
                .spFIELD(i + 1, 2) = fs(j, 4)
                ' Stores the template index shifted down by one.
                .spFIELD(i + 1, 4) = j - 1
            Next

            .F항목변경값불러오기("전표찾기용")
            ' Upper bound 42 gives 43 entries, one for each assignment below.
            .spEXTEND = New String(42, 1) {}
            .spEXTEND(0, 0) = "005거래처등록" : .spEXTEND(0, 1) = "거래처상세사항등록 호출"
            .spEXTEND(1, 0) = "품목" : .spEXTEND(1, 1) = "품목 찾기 호출"
            .spEXTEND(2, 0) = "전표보기" : .spEXTEND(2, 1) = "전표보기 호출"
            .spEXTEND(3, 0) = "상태" : .spEXTEND(3, 1) = "상태변경"
            .spEXTEND(4, 0) = "011창고" : .spEXTEND(4, 1) = ""
            .spEXTEND(5, 0) = "중요관리계정" : .spEXTEND(5, 1) = ""
            .spEXTEND(6, 0) = "COL+매출액" : .spEXTEND(6, 1) = "정부미전표로 이동"
            .spEXTEND(7, 0) = "COL+006사원" : .spEXTEND(7, 1) = ""
            .spEXTEND(8, 0) = "COL+비고" : .spEXTEND(8, 1) = ""
            .spEXTEND(9, 0) = "COL+내용" : .spEXTEND(9, 1) = ""
            .spEXTEND(10, 0) = "COL+006담당자" : .spEXTEND(10, 1) = ""

            .spEXTEND(11, 0) = "006담당자번호" : .spEXTEND(11, 1) = ""
            .spEXTEND(12, 0) = config.SaName("006관리부서") : .spEXTEND(12, 1) = ""
            .spEXTEND(13, 0) = "☞선택사원코드추가" : .spEXTEND(13, 1) = ""

            .spEXTEND(14, 0) = "☞계정+거래처" : .spEXTEND(14, 1) = ""
            .spEXTEND(15, 0) = "☞적요" : .spEXTEND(15, 1) = ""
            .spEXTEND(16, 0) = "☞타이틀" : .spEXTEND(16, 1) = ""
            .spEXTEND(17, 0) = "☞코드설정" : .spEXTEND(17, 1) = ""
            .spEXTEND(18, 0) = "☞프로젝트POPUP처리" : .spEXTEND(18, 1) = ""
            .spEXTEND(19, 0) = "☞010품목non-싸이즈" : .spEXTEND(19, 1) = ""
            .spEXTEND(20, 0) = "☞게시판코드변환" : .spEXTEND(20, 1) = ""
            .spEXTEND(21, 0) = "☞항상비용처리" : .spEXTEND(21, 1) = ""
            .spEXTEND(22, 0) = "☞거래처1+거래처2다중검색" : .spEXTEND(22, 1) = ""
            .spEXTEND(23, 0) = "☞CTRL+N엔터적용(2)" : .spEXTEND(23, 1) = ""
            .spEXTEND(24, 0) = "☞전표찾기및입력경과일" : .spEXTEND(24, 1) = ""
            .spEXTEND(25, 0) = "☞품목자동계산" : .spEXTEND(25, 1) = ""
            .spEXTEND(26, 0) = "☞031거래처별단가" : .spEXTEND(26, 1) = ""
            .spEXTEND(27, 0) = "☞003거래처" : .spEXTEND(27, 1) = ""
            .spEXTEND(28, 0) = "☞품목자동계산" : .spEXTEND(28, 1) = ""
            .spEXTEND(29, 0) = "☞031거래처별단가" : .spEXTEND(29, 1) = ""
            .spEXTEND(30, 0) = "☞003사업자" : .spEXTEND(30, 1) = ""
            .spEXTEND(31, 0) = "☞010품목non-사진" : .spEXTEND(31, 1) = ""
            .spEXTEND(32, 0) = "☞품목명자동완성" : .spEXTEND(32, 1) = ""
            .spEXTEND(33, 0) = "☞거래처명자동완성" : .spEXTEND(33, 1) = ""
            .spEXTEND(34, 0) = "☞006사원명자동완성" : .spEXTEND(34, 1) = ""
            .spEXTEND(35, 0) = "☞010품목non-no.부적색처리(지점)" : .spEXTEND(35, 1) = ""
            .spEXTEND(36, 0) = "☞최적품목" : .spEXTEND(36, 1) = ""
            .spEXTEND(37, 0) = "☞포인트" : .spEXTEND(37, 1) = ""
            .spEXTEND(38, 0) = "☞사내메신저" : .spEXTEND(38, 1) = ""
            .spEXTEND(39, 0) = "☞인터넷 여신정보" : .spEXTEND(39, 1) = ""
            .spEXTEND(40, 0) = "☞매출실적" : .spEXTEND(40, 1) = "거래처 내역에 표시"
            .spEXTEND(41, 0) = "☞계정별참조항목원지래처잠금" : .spEXTEND(41, 1) = ""
            .spEXTEND(42, 0) = "☞모니터-비밀번호" : .spEXTEND(42, 1) = ""
            .fp정의(False, True)

        End With

        s폼조정저장값 = cfgRead("전표찾기창폼조정", "", "").TrimEnd
        If s폼조정저장값 = "" Then
            s폼배치 = cfgRead("전표찾기용", "전표찾기기본타입", "")
            ' Chars 1-4, 5-8, 9-13 and 14-18 of the layout string go to F폼조정_독립; column widths
            ' start at character 19.
            F폼조정_독립(Me, drVAL(SUBS(s폼배치, 9, 5), True), drVAL(SUBS(s폼배치, 14, 5), True), drVAL(SUBS(s폼배치, 5, 4), True), drVAL(SUBS(s폼배치, 1, 4), True), False)
            폭설정 = SUBS(s폼배치, 19, 10000000)
            '
            fps.Columns(0).Width = 44
            ' In the default layout, columns 0 and 1 get fixed widths and column 0 cannot be
            ' sorted.
            fps.Columns(0).AllowAutoSort = False
            fps.Columns(1).Width = 67
            ' Reads column i+1 from characters i*3+1 to i*3+3, so the first three width characters
            ' are skipped; a zero or blank width becomes 50.
            For i = 1 To fps.Columns.Count - 2
                j = drVAL(SUBS(폭설정, i * 3 + 1, 3), True)
                fps.Columns(i + 1).Width = IIf(j = 0, 50, j)
            Next
            옵션 = SUBS(폭설정, (fps.Columns.Count - 1) * 3 + 1, 10000000)

        Else : s폼배치 = s폼조정저장값
            ' A saved layout stores a width for every column, starting at column 0, and sorting is
            ' enabled on every column except 치수.
            F폼조정_독립(Me, drVAL(SUBS(s폼배치, 9, 5), True), drVAL(SUBS(s폼배치, 14, 5), True), drVAL(SUBS(s폼배치, 5, 4), True), drVAL(SUBS(s폼배치, 1, 4), True), False)
            '
            폭설정 = SUBS(s폼배치, 19, 10000000)
            ' With 10 columns, the widths fill characters 1-30 and the options begin at character
            ' 31.
            For i = 0 To fps.Columns.Count - 1
                j = drVAL(SUBS(폭설정, i * 3 + 1, 3), True)
                fps.Columns(i).Width = IIf(j = 0, 50, j)
                If i <> fp그리드유틸.pos("치수", True, True) Then fps.Columns(i).AllowAutoSort = True
            Next i
            옵션 = SUBS(폭설정, fps.Columns.Count * 3 + 1, 10000000)

        End If
        ' The first two option characters give the sort choice; an index past the last item, or a
        ' negative one, falls back to 0.
        j = drVAL(SUBS(옵션, 1, 2), True)
        cb정렬.SelectedIndex = IntIF(j <= cb정렬.Items.Count - 1, j, 0)
        If cb정렬.SelectedIndex < 0 Then cb정렬.SelectedIndex = 0
        ' Account colours and expense vouchers stay on unless their flag is "N", so a short or
        ' empty option string turns them on and leaves the other flags off.
        ctm계정색상표시.Checked = BooIF(SUBS(옵션, 3, 1) <> "N", True, False)
        ctmAS상담표시.Checked = BooIF(SUBS(옵션, 4, 1) = "Y", True, False)
        ctm선택사원만표시.Checked = BooIF(SUBS(옵션, 5, 1) = "Y", True, False)
        ctm경비전표표시.Checked = BooIF(SUBS(옵션, 6, 1) <> "N", True, False)
        ctm간단한화면구성.Checked = BooIF(SUBS(옵션, 7, 1) = "Y", True, False)
        ck개별거래처.Checked = BooIF(SUBS(옵션, 8, 1) = "Y", True, False)
        ' The simple layout hides the period panel.
        pn기간.Visible = Not ctm간단한화면구성.Checked
        If is전체입력에서호출 Then ctm경비전표표시.Visible = False
        '
        fps.Columns(0, fps.Columns.Count - 1).Visible = True
        ' Hides 수정전표 and every column after it.
        fps.Columns(fp그리드유틸.pos("수정전표", True, True), fps.Columns.Count - 1).Visible = False
        ' Every column is set black first, so the red set on 중요 and 결번 below must come after this
        ' line.
        fps.Columns(0, fps.Columns.Count - 1).ForeColor = Color.Black
        '
        Dim 체크박스셀타입5 As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        체크박스셀타입5.ThreeState = False
        체크박스셀타입5.TextTrue = "원장여부체크박스"
        체크박스셀타입5.TextFalse = ""
        ' The ledger, important and missing-number columns are unlocked, so their check boxes stay
        ' editable after the sheet is protected and locked by default below.
        fps.Columns(fp그리드유틸.pos("원장", True, True)).CellType = 체크박스셀타입5
        fps.Columns(fp그리드유틸.pos("원장", True, True)).Locked = False
        fps.Columns(fp그리드유틸.pos("원장", True, True)).Width = 50
        '
        Dim 체크박스셀타입2 As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        체크박스셀타입2.ThreeState = False
        체크박스셀타입2.TextTrue = "중요전표여부체크박스"
        체크박스셀타입2.TextFalse = ""
        ' 중요 keeps its current width; only 원장 is forced to 50.
        fps.Columns(fp그리드유틸.pos("중요", True, True)).ForeColor = Color.Red
        fps.Columns(fp그리드유틸.pos("중요", True, True)).CellType = 체크박스셀타입2
        fps.Columns(fp그리드유틸.pos("중요", True, True)).Locked = False
        '
        Dim 체크박스셀타입4 As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        체크박스셀타입4.ThreeState = False
        체크박스셀타입4.TextTrue = "결번여부체크박스"
        체크박스셀타입4.TextFalse = ""
        fps.Columns(fp그리드유틸.pos("결번", True, True)).ForeColor = Color.Red
        fps.Columns(fp그리드유틸.pos("결번", True, True)).CellType = 체크박스셀타입4
        fps.Columns(fp그리드유틸.pos("결번", True, True)).Locked = False

        Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        '
        fps.Rows.Default.Resizable = True
        '
        If config.cfgFCOLOR = 0 Then
            ' Colour scheme 0 uses BlackSkin on the system colour; any other value uses
            ' YellowSkin, the configured background colour and matching buttons.
            fps.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else : fps.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            F버튼색상처리(Me.BackColor, bt기타, bt선택, bt취소)
        End If
        '
        fps.RowHeader.Visible = True
        ' Starts with no rows, and selection is limited to one whole row at a time.
        fps.RowCount = 0
        fps.Protect = True
        fps.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        fps.DefaultStyle.Locked = True
        fps.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fps.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
    End Sub

End Class
