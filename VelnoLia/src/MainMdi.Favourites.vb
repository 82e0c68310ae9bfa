Imports FarPoint.Win.Spread


Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

#Region "즐겨찾기 변수"
    ''' <summary>
    ''' Not filled: Button_Load즐겨찾기 decodes the favourites that save_cfg즐겨찾기 keeps in x즐겨찾기목록.
    ''' </summary>
    Private aft즐겨찾기 As String
    ''' <summary>
    ''' Layout handed to F즐겨찾기생성 when the user restores defaults.
    ''' </summary>
    Private user즐겨찾기기본설정 As String

    ''' <summary>
    ''' Icon buttons built once by Button_Load즐겨찾기; the array has one more slot than the decoded
    ''' favourites, and Menu_RePost즐겨찾기 uses the extra slot for the weather tile. Before the
    ''' first build it holds one empty slot, which its readers take for no icons built yet.
    ''' </summary>
    Private p즐겨찾기메뉴버튼(0) As Button
    ''' <summary>
    ''' Bounds of each placed button, rebuilt on every Menu_RePost즐겨찾기 pass in the same order as the
    ''' buttons.
    ''' </summary>
    Private al즐겨찾기아이콘쪽번호 As ArrayList
    ''' <summary>
    ''' Whichever button slot held the weather tile on the last layout pass.
    ''' </summary>
    Private p즐겨찾기날씨버튼 As Button

    ''' <summary>
    ''' Caption per menu, indexed in parallel with config.al전체메뉴, so a menu number selects both its
    ''' caption and its icon.
    ''' </summary>
    Private aft즐겨찾기폰트() As String
#End Region

    Private Sub bt즐겨찾기쇼핑몰_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt즐겨찾기쇼핑몰.Click
        ' Focus goes back to the favourites spread before the external launch.
        Me.fp즐겨찾기.Focus()
        Call Process.Start("SHOP_PROGRAM", "SHOP_URL")
    End Sub

    Private Sub bt즐겨찾기충전_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt즐겨찾기충전.Click
        Me.fp즐겨찾기.Focus()
        F시계동기화(False, False)
        ' The wait cursor covers only the MainMenuExcuterGO call and is reset to the arrow
        ' afterwards.
        Me.Cursor = Cursors.WaitCursor
        Call MainMenuExcuterGO("CHARGE_URL", "")
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "즐겨찾기-위로 아래로 맨위로 맨아래로"
    Private Sub ctm즐겨찾기제거_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm즐겨찾기제거.Click
        ' Every edit is refused on an empty sheet or while the move lock is checked.
        If Me.fp즐겨찾기S.RowCount = 0 Or Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub
        Dim r = Me.fp즐겨찾기S.ActiveRowIndex

        ' The sheet is saved first, then the icons are rearranged and redrawn from the remaining
        ' rows.
        Me.fp즐겨찾기S.RemoveRows(r, 1)
        Call save_cfg즐겨찾기()
        Call F즐겨찾기_아이콘재배열()
        Call Menu_RePost즐겨찾기()
    End Sub

    Private Sub ctm위로이동_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm위로이동.Click
        If Me.fp즐겨찾기S.RowCount = 0 Or Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        '--[현재선택된 ROW]
        Dim r = Me.fp즐겨찾기S.ActiveRowIndex
        ' The first row cannot move up.
        If r = 0 Then Exit Sub

        ' Only the single column 0 cell is swapped, because Menu_RePost즐겨찾기 reads favourites from
        ' column 0. For example r=3 swaps rows 3 and 2, and the active cell and selection follow
        ' to row 2.
        Me.fp즐겨찾기S.SwapRange(r, 0, r - 1, 0, 1, 1, True)

        '--[스프레드 포커스 처리]
        Me.fp즐겨찾기S.SetActiveCell(r - 1, 0)

        '--[셀 색 블럭 처리]
        Me.fp즐겨찾기S.AddSelection(r - 1, 0, 1, 1)

        ' Scrolls so the moved entry stays visible; moves save and rearrange but, unlike removal,
        ' do not call Menu_RePost즐겨찾기.
        Me.fp즐겨찾기.ShowRow(0, r - 1, FarPoint.Win.Spread.VerticalPosition.Top)

        Call save_cfg즐겨찾기()
        Call F즐겨찾기_아이콘재배열()
    End Sub

    Private Sub ctm아래로이동_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm아래로이동.Click
        If Me.fp즐겨찾기S.RowCount = 0 Or Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        '--[현재선택된 ROW]
        Dim r = Me.fp즐겨찾기S.ActiveRowIndex
        ' The last row cannot move down.
        If r = Me.fp즐겨찾기S.RowCount - 1 Then Exit Sub

        ' Mirror of the upward move: r=2 swaps with row 3.
        Me.fp즐겨찾기S.SwapRange(r, 0, r + 1, 0, 1, 1, True)

        '--[스프레드 포커스 처리]
        Me.fp즐겨찾기S.SetActiveCell(r + 1, 0)

        '--[셀 색 블럭 처리]
        Me.fp즐겨찾기S.AddSelection(r + 1, 0, 1, 1)

        Me.fp즐겨찾기.ShowRow(0, r + 1, FarPoint.Win.Spread.VerticalPosition.Top)

        Call save_cfg즐겨찾기()
        Call F즐겨찾기_아이콘재배열()
    End Sub

    Private Sub ctm맨위로_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm맨위로.Click
        If fp즐겨찾기S.RowCount = 0 Or Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        '--[현재선택된 ROW]
        Dim r = Me.fp즐겨찾기S.ActiveRowIndex
        ' An entry already at the top is left alone.
        If r = 0 Then Exit Sub

        ' A blank row 0 is inserted, the selected item shifts to r+1, it is swapped into row 0 and
        ' the now-blank row is removed. With r=4 the item ends at 0 and the old rows 0..3 become
        ' 1..4.
        fp즐겨찾기S.AddRows(0, 1)
        fp즐겨찾기S.SwapRange(r + 1, 0, 0, 0, 1, 1, True)
        fp즐겨찾기S.RemoveRows(r + 1, 1)

        '--[스프레드 포커스 처리]
        fp즐겨찾기S.SetActiveCell(0, 0)


        '--[셀 색 블럭 처리]
        fp즐겨찾기S.AddSelection(0, 0, 1, 1)

        fp즐겨찾기.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)

        Call save_cfg즐겨찾기()
        Call F즐겨찾기_아이콘재배열()
    End Sub

    Private Sub ctm맨아래로_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm맨아래로.Click
        If fp즐겨찾기S.RowCount = 0 Or Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        '--[현재선택된 ROW]
        Dim r = Me.fp즐겨찾기S.ActiveRowIndex
        If r = Me.fp즐겨찾기S.RowCount - 1 Then Exit Sub

        ' A blank row is appended, swapped with r, and row r is deleted. With 5 rows and r=1 the
        ' item lands at index 4 and rows 2..4 shift up by one.
        fp즐겨찾기S.AddRows(fp즐겨찾기S.RowCount, 1)
        fp즐겨찾기S.SwapRange(r, 0, fp즐겨찾기S.RowCount - 1, 0, 1, 1, True)
        fp즐겨찾기S.RemoveRows(r, 1)

        '--[스프레드 포커스 처리]
        fp즐겨찾기S.SetActiveCell(fp즐겨찾기S.RowCount - 1, 0)

        '--[셀 색 블럭 처리]
        fp즐겨찾기S.AddSelection(fp즐겨찾기S.RowCount - 1, 0, 1, 1)

        fp즐겨찾기.ShowRow(0, fp즐겨찾기S.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Top)

        Call save_cfg즐겨찾기()
        Call F즐겨찾기_아이콘재배열()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the "descr" spec and redraws; the lock blocks this too.
    ''' </summary>
    Private Sub ctm즐겨찾기초기화_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm즐겨찾기초기화.Click
        If Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        '--[즐겨찾기 초기화]
        Call F즐겨찾기생성("descr")
        Call F즐겨찾기_아이콘재배열()

        Call Menu_RePost즐겨찾기()
    End Sub
    ''' <summary>
    ''' Rebuilds from the user default spec; no redraw call follows here.
    ''' </summary>
    Private Sub ctm즐겨찾기기본값_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm즐겨찾기기본값.Click
        If Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        '--[즐겨찾기 초기화]
        Call F즐겨찾기생성(user즐겨찾기기본설정)
        Call F즐겨찾기_아이콘재배열()
    End Sub

#End Region


#Region "위젯 닫기 환율 날씨"

    ''' <summary>
    ''' Unchecking the widget frees the width that Menu_RePost즐겨찾기 reserves for bt날씨pn, so icons
    ''' reflow after OnOff컨트롤.
    ''' </summary>
    Private Sub bt환율위젯닫기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt환율위젯닫기.Click
        ctm환율정보표시.Checked = False
        OnOff컨트롤()


        Call read현재날씨(False)
        Call Menu_RePost즐겨찾기()

    End Sub

    ''' <summary>
    ''' Closing the weather widget only changes the reserved width when the exchange widget is also
    ''' hidden.
    ''' </summary>
    Private Sub bt날씨위젯닫기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt날씨위젯닫기.Click
        ctm날씨정보표시.Checked = False
        OnOff컨트롤()

        Call Menu_RePost즐겨찾기()

    End Sub

#Region "async날씨 음력 지우기"
    ''' <summary>
    ''' Clicking the weather picture re-enables the widget and rereads weather with True before
    ''' redrawing.
    ''' </summary>
    Private Sub pb현재날씨_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb현재날씨.Click
        ctm날씨정보표시.Checked = True
        OnOff컨트롤()
        Call read현재날씨(True)

        Call Menu_RePost즐겨찾기()

    End Sub
#End Region

#End Region


#Region "pnlogo test"

#Region "pn로고 컨텍스트 위치조정 및 이미지로고"
    ''' <summary>
    ''' Only flips the check state; nothing else is applied here.
    ''' </summary>
    Private Sub ctm최대화면으로시작_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm최대화면으로시작.Click
        '--[토글]
        If ctm최대화면으로시작.Checked = True Then
            ctm최대화면으로시작.Checked = False
        Else

            ctm최대화면으로시작.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' The move lock also blocks switching icon display; the redraw then either lays out buttons or
    ''' hides them all.
    ''' </summary>
    Private Sub ctm즐겨찾기아이콘표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm즐겨찾기아이콘표시.Click

        '--[즐겨찾기 이동잠금 설정표시]
        If Me.ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        '--[토글]
        If ctm즐겨찾기아이콘표시.Checked = True Then
            ctm즐겨찾기아이콘표시.Checked = False
        Else
            ctm즐겨찾기아이콘표시.Checked = True
        End If

        Call F메인로고_이미지()
        Call Menu_RePost즐겨찾기()
    End Sub

#End Region

    ''' <summary>
    ''' Decodes saved favourites, builds each menu's caption, then creates the button pool and lays
    ''' it out.
    ''' </summary>
    Public Sub Button_Load즐겨찾기()

        '--[복원]
        Dim sy As New System.Collections.ArrayList
        ' Any parse exception is swallowed, leaving sy with whatever was added; only sy.Count is
        ' used below, to size the button array.
        Try
            ' Each favourite takes three characters, e.g. "004012" gives c=2 with numbers 4 and
            ' 12.
            Dim c As Integer = LEN(Me.x즐겨찾기목록) / 3

            For i = 1 To c
                Dim num = SUBS(Me.x즐겨찾기목록, (i - 1) * 3 + 1, 3) : Dim n As Integer = Val(num)
                '--[배열 sys 추가]
                If config.al전체메뉴 IsNot Nothing AndAlso n < config.al전체메뉴.Length Then
                    ' Numbers at or beyond the menu count are skipped.
                    sy.Add(config.al전체메뉴(n)) '[arraylist 자동크기조정 으로 sy.add==> 항목추가]
                End If
            Next
        Catch ex As Exception
        End Try
        '--[폰트크기 불러오기]

        Dim sizefont As Integer = cfg숫자(sSEC즐겨찾기, k즐겨찾기폰트크기, "")
        ' Sizes outside 30..150, including 0 when the setting is missing, fall back to 90.
        If sizefont < 30 Then sizefont = 90 * 1.0
        If sizefont > 150 Then sizefont = 90 * 1.0

        ReDim Me.aft즐겨찾기폰트(config.al전체메뉴.Length - 1)
        Dim sm폰트명ALL As String = cfgRead(sSEC즐겨찾기폰트, "", "") '[컨피그]
        sm폰트명ALL = STRT(sm폰트명ALL, kp3STX, kp브레이크)

        '--[array svr폰트수 == 하드폰트수]
        Dim sys As String() = drSPLIT(sm폰트명ALL, kp파이프, 0, 1000)
        ' A stored caption list whose count differs from the menu count is discarded and rebuilt
        ' from the resource.
        If sys.Length <> config.al전체메뉴.Length Then
            sm폰트명ALL = "" '안맞으면 다시 만든다
        End If

        Dim StSpN As Integer
        Dim StSp As Integer

        If sm폰트명ALL.Length > 0 Then
            '--[컨피그에 폰트명이 있으면, 기존 폰트적용]
            Me.aft즐겨찾기폰트 = drSPLIT(sm폰트명ALL, kp파이프, config.al전체메뉴.Length, 1000)
            ' Blank stored captions are regenerated from the menu text; non-blank ones are kept as
            ' saved.
            For i = 0 To Me.aft즐겨찾기폰트.Length - 1
                If Me.aft즐겨찾기폰트(i).Trim.Length = 0 Then
                    ' With the kp문자6 marker the caption is the text after it; otherwise the first
                    ' four characters (kp말머리1칸 prefix) or three are dropped.
                    StSpN = drAT(kp문자6, config.al전체메뉴(i), False)
                    If StSpN > 0 Then '설정번호를 제거한 후에 표시한다

                        ' 전체메뉴명 추출
                        Me.aft즐겨찾기폰트(i) = SUBS(config.al전체메뉴(i), StSpN + 1, 10000000).Trim

                    Else
                        If drLEFT(config.al전체메뉴(i), 1) = kp말머리1칸 Then
                            Me.aft즐겨찾기폰트(i) = SUBS(config.al전체메뉴(i), 5, 10000000).Trim
                        Else
                            Me.aft즐겨찾기폰트(i) = SUBS(config.al전체메뉴(i), 4, 10000000).Trim
                        End If
                    End If

                    ' Anything from kp달러표시 onward is cut, e.g. found at position 6 keeps
                    ' characters 1..5.
                    StSp = drAT(kp달러표시, Me.aft즐겨찾기폰트(i), False)
                    If StSp > 0 Then Me.aft즐겨찾기폰트(i) = SUBS(Me.aft즐겨찾기폰트(i), 1, StSp - 1)

                End If
            Next
        Else
            '--[파일읽기]
            Dim drmymenustr As String = My.Resources.drmymenu
            ' Tab-separated resource lines are split into two lists kept parallel by index, name
            ' to caption.
            Dim drmymenuItems() As String = Split(drmymenustr, drNewLine)

            '****************************************************************************************************************
            ' al메뉴명 comp al메뉴번호  arraylist의 인덱스 번호가 중요하다 
            '****************************************************************************************************************
            Dim al메뉴명 = New ArrayList
            Dim al메뉴번호 = New ArrayList

            For i = 0 To drmymenuItems.Length - 1
                If drAT(vbTab, drmymenuItems(i), False) > 0 Then
                    Dim 임시스트링() As String = drSPLIT(drmymenuItems(i), kpTAB, 2, 1000)
                    al메뉴명.Add(임시스트링(0).Trim)
                    al메뉴번호.Add(임시스트링(1).Trim)
                End If
            Next

            sm폰트명ALL = ""

            Dim c11 As Integer
            For c11 = 0 To config.al전체메뉴.Length - 1
                ' An exact match on the trimmed menu text takes the resource caption; otherwise
                ' the caption is derived as above and the result is saved joined by kp파이프.
                Dim i = al메뉴명.IndexOf(config.al전체메뉴(c11).Trim) '[arraylist의 해당메뉴번호]

                If i > -1 Then
                    aft즐겨찾기폰트(c11) = al메뉴번호(i)
                ElseIf i = -1 Then
                    Dim s1 = drAT(kp문자6, config.al전체메뉴(c11), False)
                    If s1 > 0 Then
                        Me.aft즐겨찾기폰트(c11) = SUBS(config.al전체메뉴(c11), s1 + 1, 10000000).Trim
                    Else
                        If drLEFT(config.al전체메뉴(c11), 1) = kp말머리1칸 Then
                            Me.aft즐겨찾기폰트(c11) = SUBS(config.al전체메뉴(c11), 5, 10000000).Trim
                        Else
                            Me.aft즐겨찾기폰트(c11) = SUBS(config.al전체메뉴(c11), 4, 10000000).Trim
                        End If
                    End If
                    Dim 최종문자열 = drAT(kp달러표시, Me.aft즐겨찾기폰트(c11), False)
                    If 최종문자열 > 0 Then Me.aft즐겨찾기폰트(c11) = SUBS(Me.aft즐겨찾기폰트(c11), 1, 최종문자열 - 1)
                End If

                '--[분석저장]
                sm폰트명ALL = sm폰트명ALL & aft즐겨찾기폰트(c11) & kp파이프

            Next
            '--[컨피그저장]
            Call cfg(sSEC즐겨찾기폰트, sm폰트명ALL)


        End If


        ' ReDim takes an upper bound, so sy.Count=3 yields four buttons, the last for the weather
        ' tile.
        ReDim p즐겨찾기메뉴버튼(sy.Count)
        For i = 0 To p즐겨찾기메뉴버튼.Length - 1
            p즐겨찾기메뉴버튼(i) = New Button
            p즐겨찾기메뉴버튼(i).Parent = Me.pb메인
            p즐겨찾기메뉴버튼(i).FlatStyle = FlatStyle.Flat

            p즐겨찾기메뉴버튼(i).FlatAppearance.MouseDownBackColor = Color.Transparent
            p즐겨찾기메뉴버튼(i).FlatAppearance.MouseOverBackColor = Color.Transparent
            p즐겨찾기메뉴버튼(i).FlatAppearance.BorderSize = 0

            ' Buttons stay hidden until Menu_RePost즐겨찾기 places them.
            p즐겨찾기메뉴버튼(i).Visible = False
            p즐겨찾기메뉴버튼(i).BackgroundImageLayout = ImageLayout.Stretch
            p즐겨찾기메뉴버튼(i).Cursor = Cursors.Hand
            p즐겨찾기메뉴버튼(i).Width = sizefont
            p즐겨찾기메뉴버튼(i).Height = sizefont
            p즐겨찾기메뉴버튼(i).TextAlign = ContentAlignment.BottomCenter

            Me.pb메인.Controls.Add(p즐겨찾기메뉴버튼(i))

            ' Click and the mouse handlers are attached once here; later layout passes only
            ' reposition buttons.
            AddHandler p즐겨찾기메뉴버튼(i).Click, AddressOf F즐겨찾기아이콘_Click

            '--[마우스 이벤트 구독 추가]
            AddHandler p즐겨찾기메뉴버튼(i).MouseDown, AddressOf Me_즐겨찾기_mousedown_fontup
            AddHandler p즐겨찾기메뉴버튼(i).MouseMove, AddressOf F즐겨찾기아이콘_MouseMove
            AddHandler p즐겨찾기메뉴버튼(i).MouseUp, AddressOf F즐겨찾기아이콘_MouseUp

        Next

        ' Performs the first layout.
        Call Menu_RePost즐겨찾기()

    End Sub

    ''' <summary>
    ''' Lays favourites out in sheet order, followed by the weather tile, wrapping rows inside pn로고.
    ''' </summary>
    Private Sub Menu_RePost즐겨찾기()
        Dim aldr즐겨찾기번호Ok = New ArrayList

        If Me.ctm즐겨찾기아이콘표시.Checked = True Then
            ' With no buttons yet, Button_Load즐겨찾기 builds them and calls back here, so this pass
            ' exits.
            If Me.p즐겨찾기메뉴버튼(0) Is Nothing Then Call Button_Load즐겨찾기() : Exit Sub
        Else
            ' With icons off, every button is hidden and nothing is placed.
            If p즐겨찾기메뉴버튼(0) IsNot Nothing Then
                For i = 0 To p즐겨찾기메뉴버튼.Length - 1
                    p즐겨찾기메뉴버튼(i).Visible = False
                Next
            End If
            Exit Sub
        End If

        For i = 0 To Me.fp즐겨찾기S.RowCount - 1

            ' Sheet rows whose text is not found in config.al전체메뉴 are dropped; -1 is appended
            ' below as the weather slot.
            Dim nn = StrASCAN(config.al전체메뉴, Me.fp즐겨찾기S.Cells(i, 0).Text)

            If nn > -1 Then aldr즐겨찾기번호Ok.Add(nn)


        Next

        '--[날씨 버튼 자리]
        aldr즐겨찾기번호Ok.Add(-1)

        Dim x좌표 As Integer = 5 : Const x여백 As Integer = 0
        Dim y좌표 As Integer = 5
        ' Width reserved for bt날씨pn is subtracted when either widget is shown.
        Dim x최대치 As Integer = Me.pn로고.Width - IntIF(ctm날씨정보표시.Checked = True Or ctm환율정보표시.Checked = True, bt날씨pn.Width, 0)
        Dim y최대치 As Integer = Me.pn로고.Height
        Dim sizefont As Integer = cfg숫자(sSEC즐겨찾기, k즐겨찾기폰트크기, "")
        If sizefont < 30 Then sizefont = 90 * 1.0
        If sizefont > 150 Then sizefont = 90 * 1.0

        '--[초기화, 매번처리해주어야 화면에 표시안됨]
        For i = 0 To Me.p즐겨찾기메뉴버튼.Length - 1
            ' Hiding all first leaves unused slots invisible after the list shrinks.
            p즐겨찾기메뉴버튼(i).Visible = False
        Next


        Me.al즐겨찾기아이콘쪽번호 = New ArrayList

        For i = 0 To aldr즐겨찾기번호Ok.Count - 1
            Dim s즐겨찾기번호 = aldr즐겨찾기번호Ok(i)
            Dim n메뉴번호 As Integer
            ' n메뉴번호 starts at -1, so without weather data, or with a state missing from
            ' img날씨아이콘배열문자, image 1 is used.
            If s즐겨찾기번호 = -1 Then

                n메뉴번호 = -1
                p즐겨찾기날씨버튼 = Me.p즐겨찾기메뉴버튼(i)

                '--[날씨]
                If o날씨 IsNot Nothing Then
                    If o날씨.p현재날씨_상태 = "" Then
                        p즐겨찾기메뉴버튼(i).Text = kp느낌표 & "조회중"
                    Else
                        p즐겨찾기메뉴버튼(i).Text = o날씨.p현재날씨_지역괄호제거 & kp래빗 & o날씨.p현재날씨_상태 & kp콤마 & o날씨.p현재날씨_기온 & kp콤마 & o날씨.p현재날씨_습도
                    End If

                    n메뉴번호 = System.Array.IndexOf(config.img날씨아이콘배열문자, o날씨.p현재날씨_상태)
                End If
                ' Tag -1 marks the weather tile; other buttons carry their menu number.
                p즐겨찾기메뉴버튼(i).Tag = -1
                If n메뉴번호 = -1 Then
                    p즐겨찾기메뉴버튼(i).BackgroundImage = config.img날씨아이콘배열(1)
                Else
                    p즐겨찾기메뉴버튼(i).BackgroundImage = config.img날씨아이콘배열(n메뉴번호)
                End If

            Else
                ' The menu number indexes both the caption array and config.img아이콘배열.
                p즐겨찾기메뉴버튼(i).Text = aft즐겨찾기폰트(aldr즐겨찾기번호Ok(i))
                p즐겨찾기메뉴버튼(i).Tag = aldr즐겨찾기번호Ok(i)
                '--[버튼마다 이미지 지정]
                p즐겨찾기메뉴버튼(i).BackgroundImage = config.img아이콘배열(aldr즐겨찾기번호Ok(i))
            End If

            '--[색적용 불투명도 부여]
            If Me.ctm즐겨찾기아이콘제목바탕색불투명.Checked Then
                '--[색적용]
                If cfg숫자(sSEC즐겨찾기, k즐겨찾기아이콘폰트색상번호, "") = 1 Or cfg숫자(sSEC즐겨찾기, k즐겨찾기아이콘폰트색상번호, "") = 3 Then
                    ' Colour numbers 1 and 3 give a white title backing, others black; this
                    ' applies only when the opaque option is checked.
                    p즐겨찾기메뉴버튼(i).BackColor = Color.White
                Else
                    p즐겨찾기메뉴버튼(i).BackColor = Color.Black
                End If
            Else
                p즐겨찾기메뉴버튼(i).BackColor = Color.Transparent
            End If

            '--[불투명 색 테두리 제거]
            p즐겨찾기메뉴버튼(i).FlatAppearance.MouseDownBackColor = Color.Transparent
            p즐겨찾기메뉴버튼(i).FlatAppearance.MouseOverBackColor = Color.Transparent
            p즐겨찾기메뉴버튼(i).FlatAppearance.BorderSize = 0


            p즐겨찾기메뉴버튼(i).Width = sizefont
            p즐겨찾기메뉴버튼(i).Height = sizefont


            '--[자리배정]
            p즐겨찾기메뉴버튼(i).Location = New Point(x좌표, y좌표 + 10)
            ' Visible buttons are brought to the front of pb메인 and their bounds recorded.
            p즐겨찾기메뉴버튼(i).Visible = True
            p즐겨찾기메뉴버튼(i).BringToFront()
            Me.al즐겨찾기아이콘쪽번호.Add(New Rectangle(p즐겨찾기메뉴버튼(i).Location.X, p즐겨찾기메뉴버튼(i).Location.Y, p즐겨찾기메뉴버튼(i).Width, p즐겨찾기메뉴버튼(i).Height))

            ' Wraps when the next icon would overflow: width 500 and size 90 place x at 5, 95,
            ' 185, 275 and 365, then 545 exceeds 500, so x returns to 5 and y drops 100.
            x좌표 = x좌표 + (sizefont + x여백)
            If x좌표 + sizefont > x최대치 Then
                x좌표 = 5
                y좌표 = y좌표 + (sizefont + 10)
            End If

        Next
        Call F즐겨찾기제목색상표시()
    End Sub

    ''' <summary>
    ''' Chooses the white or black stored title setting by colour number; only strings longer than
    ''' 30 after trimming are applied, split as characters 1..30 and the rest.
    ''' </summary>
    Private Sub F즐겨찾기제목색상표시()

        Dim s즐겨찾기제목 As String
        If cfg숫자(sSEC즐겨찾기, k즐겨찾기아이콘폰트색상번호, "") = 1 Or cfg숫자(sSEC즐겨찾기, k즐겨찾기아이콘폰트색상번호, "") = 3 Then
            s즐겨찾기제목 = cfgRead(sSEC즐겨찾기, k즐겨찾기제목흰불투명, "")
        Else
            s즐겨찾기제목 = cfgRead(sSEC즐겨찾기, k즐겨찾기제목검은불투명, "")
        End If

        If s즐겨찾기제목.Trim.Length > 30 Then
            Call F즐겨찾기제목폰트적용(SUBS(s즐겨찾기제목, 1, 30), SUBS(s즐겨찾기제목, 31, 10000000))
        End If


    End Sub

    ''' <summary>
    ''' Saves the dialog's font text followed by its colour under "폰트 pic파일".
    ''' </summary>
    Private Sub Me_즐겨찾기_폰트색상선택(sender As System.Object, e As System.EventArgs) Handles ctm즐겨찾기아이콘폰트검정색바탕.Click

        Dim s세션이름 As String = "폰트 pic파일"
        Dim f1 As New ColorDial
        Dim s문자 As String = ""
        f1.p폰트 = "가나다 ABCDEFG 1234567890 -+&!@"

        If f1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            s문자 = s문자 & f1.p폰트
            s문자 = s문자 & f1.p색상
            Call cfg(s세션이름, s문자)
            ' The choice is applied at once only when k즐겨찾기아이콘폰트검정색바탕 is 0 or 2.
            If cfg숫자(sSEC즐겨찾기, k즐겨찾기아이콘폰트검정색바탕, "") = 0 Or cfg숫자(sSEC즐겨찾기, k즐겨찾기아이콘폰트검정색바탕, "") = 2 Then
                Call F즐겨찾기제목폰트적용(f1.p폰트, f1.p색상)
            End If
        End If


    End Sub



#End Region
End Class
