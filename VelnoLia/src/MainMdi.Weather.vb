Imports FarPoint.Win.Spread

Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

#Region "날씨 "

    ''' <summary>
    ''' Rebuilds everything inside pbx날씨 from o날씨: a date label and a row of hourly buttons for
    ''' today, then the same for tomorrow. Each hourly item is an indexed record: (0) is shown
    ''' through util.STRT, (1) is the temperature, (2) is appended after it, and (3) is the icon
    ''' key. With nY starting at 2, the today label sits at y=4, today's buttons at y=14, the
    ''' tomorrow label at y=87 and tomorrow's buttons at y=97.
    ''' </summary>
    Private Sub 주간예보로드()
        Dim n높이, i, n최고위치, n최저위치 As Integer
        Dim is휴일 As Boolean
        Dim lbl내일, lbl오늘 As Label
        Dim n기온, n최고기온, n최저기온, n아이콘위치, n너비, nX As Integer
        Dim nX시작 As Integer = 0
        nX = nX시작
        Dim nY As Integer = 2
        n너비 = 35
        n높이 = 70
        ' Old buttons and labels are removed here, so every call starts from an empty panel and
        ' never stacks duplicates.
        Do While pbx날씨.Controls.Count > 0
            pbx날씨.Controls(0).Dispose()
        Loop
        lbl오늘 = New Label
        lbl내일 = New Label
        is휴일 = False
        ' is휴일 is passed into F오늘기념일 and read straight after, so the red-day colour covers both
        ' weekends and whatever that call reports as a holiday.
        Dim str기념일 As String = o일정.F오늘기념일(util.DTOC4(Today, False), is휴일)
        lbl오늘.Text = "" & Format(Today, "") & "" & util.YOIL(Today, False) & "" & str기념일
        If Today.DayOfWeek = DayOfWeek.Sunday Or Today.DayOfWeek = DayOfWeek.Saturday Or is휴일 Then
            lbl오늘.ForeColor = config.color휴일
        Else
            lbl오늘.ForeColor = Color.Black
        End If
        ' is휴일 is not reset before this call, so tomorrow's colour depends on the value F오늘기념일
        ' leaves in it.
        str기념일 = o일정.F오늘기념일(util.DTOC4(Today.AddDays(1), False), is휴일)
        lbl내일.Text = "" & Format(Today.AddDays(1), "") & "" & util.YOIL(Today.AddDays(1), False) & "" & str기념일
        If Today.AddDays(1).DayOfWeek = DayOfWeek.Sunday Or Today.AddDays(1).DayOfWeek = DayOfWeek.Saturday Or is휴일 Then
            lbl내일.ForeColor = config.color휴일
        Else
            lbl내일.ForeColor = Color.Black
        End If
        lbl오늘.Parent = pbx날씨
        lbl오늘.AutoSize = True
        lbl오늘.Font = New Font("", 9.0F, FontStyle.Bold)
        lbl오늘.BackColor = Color.Transparent
        pbx날씨.Controls.Add(lbl오늘)
        lbl내일.Parent = pbx날씨
        lbl내일.AutoSize = True
        lbl내일.Font = lbl오늘.Font
        lbl내일.BackColor = Color.Transparent
        pbx날씨.Controls.Add(lbl내일)
        lbl오늘.Location = New Point(2, nY + 2)
        ' The sentinels mean a reading must be below 100 to become the lowest and above -100 to
        ' become the highest. With an empty list both positions stay -1 and no button is coloured.
        n최저기온 = 100
        n최고기온 = -100
        nX = nX시작
        n최저기온 = 100
        n최고기온 = -100
        n최저위치 = -1
        n최고위치 = -1
        nY = nY + 12
        ' The array gets Count+1 slots, because a VB upper bound is inclusive, and the previous
        ' button references are dropped.
        ReDim btn오늘날씨(o날씨.al오늘.Count)
        For i = 0 To o날씨.al오늘.Count - 1
            btn오늘날씨(i) = New Button
            btn오늘날씨(i).Parent = pbx날씨
            btn오늘날씨(i).FlatStyle = FlatStyle.Flat
            btn오늘날씨(i).FlatAppearance.BorderSize = 0
            btn오늘날씨(i).TextAlign = ContentAlignment.BottomCenter
            ' Icons are matched by position: the index of the code in img날씨아이콘배열문자 picks the image
            ' at the same index in img날씨아이콘배열24. An unknown code (-1) leaves the button without an
            ' image.
            n아이콘위치 = Array.IndexOf(config.img날씨아이콘배열문자, o날씨.al오늘(i)(3))
            If n아이콘위치 = -1 Then
                btn오늘날씨(i).Image = Nothing
            Else
                btn오늘날씨(i).Image = config.img날씨아이콘배열24(n아이콘위치)
            End If
            btn오늘날씨(i).ImageAlign = ContentAlignment.TopCenter
            btn오늘날씨(i).TextAlign = ContentAlignment.BottomCenter
            ' The text from util.drVAL is converted with CInt, which rounds, so a fractional
            ' reading is compared and shown as a whole number.
            n기온 = CInt(util.drVAL(CStr(o날씨.al오늘(i)(1)), True))
            btn오늘날씨(i).Text = n기온 & "" & o날씨.al오늘(i)(2) & "" & util.STRT(CStr(o날씨.al오늘(i)(0)), "", "")
            btn오늘날씨(i).BackColor = Color.Transparent
            btn오늘날씨(i).Width = n너비
            btn오늘날씨(i).Height = n높이
            ' Buttons are laid out edge to edge at 35-pixel steps (x = 0, 35, 70, …) with no gap.
            btn오늘날씨(i).Location = New Point(nX, nY)
            btn오늘날씨(i).Visible = True
            btn오늘날씨(i).BringToFront()
            nX = nX + (n너비 + 0)
            pbx날씨.Controls.Add(btn오늘날씨(i))
            ' The comparisons are strict, so on ties the first hour wins. For example,
            ' temperatures 3, 7, 7, 1 give the highest at index 1 and the lowest at index 3.
            If n기온 > n최고기온 Then
                n최고기온 = n기온
                n최고위치 = i
            End If
            If n기온 < n최저기온 Then
                n최저기온 = n기온
                n최저위치 = i
            End If
        Next
        If n최고위치 > -1 Then
            btn오늘날씨(n최고위치).ForeColor = Color.Red
        End If
        If n최저위치 > -1 Then
            btn오늘날씨(n최저위치).ForeColor = Color.Blue
        End If
        ' Tomorrow's row resets x and both extremes, so its red and blue marks are computed
        ' independently of today's.
        nX = nX시작
        lbl내일.Location = New Point(2, nY + (n높이 + 3))
        n최저기온 = 100
        n최고기온 = -100
        n최저위치 = -1
        n최고위치 = -1
        nY = nY + (n높이 + 13)
        ReDim btn내일날씨(o날씨.al내일.Count)
        For i = 0 To o날씨.al내일.Count - 1
            ' When btn내일날씨 has fewer slots than tomorrow's list, the loop stops and the remaining
            ' hours are not shown.
            If btn내일날씨.Length <= i Then Exit For
            btn내일날씨(i) = New Button
            btn내일날씨(i).Parent = pbx날씨
            btn내일날씨(i).FlatStyle = FlatStyle.Flat
            btn내일날씨(i).FlatAppearance.BorderSize = 0
            btn내일날씨(i).TextAlign = ContentAlignment.BottomCenter
            n아이콘위치 = Array.IndexOf(config.img날씨아이콘배열문자, o날씨.al내일(i)(3))
            If n아이콘위치 = -1 Then
                btn내일날씨(i).Image = Nothing
            Else
                btn내일날씨(i).Image = config.img날씨아이콘배열24(n아이콘위치)
            End If
            btn내일날씨(i).ImageAlign = ContentAlignment.TopCenter
            btn내일날씨(i).TextAlign = ContentAlignment.BottomCenter
            n기온 = CInt(util.drVAL(CStr(o날씨.al내일(i)(1)), True))
            btn내일날씨(i).Text = n기온 & "" & o날씨.al내일(i)(2) & "" & util.STRT(CStr(o날씨.al내일(i)(0)), "", "")
            btn내일날씨(i).BackColor = Color.Transparent
            btn내일날씨(i).Width = n너비
            btn내일날씨(i).Height = n높이
            btn내일날씨(i).Location = New Point(nX, nY)
            btn내일날씨(i).Visible = True
            btn내일날씨(i).BringToFront()
            nX = nX + (n너비 + 0)
            pbx날씨.Controls.Add(btn내일날씨(i))
            If n기온 > n최고기온 Then
                n최고기온 = n기온
                n최고위치 = i
            End If
            If n기온 < n최저기온 Then
                n최저기온 = n기온
                n최저위치 = i
            End If
        Next
        If n최고위치 > -1 Then
            btn내일날씨(n최고위치).ForeColor = Color.Red
        End If
        If n최저위치 > -1 Then
            btn내일날씨(n최저위치).ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the current weather first, then offers the weekly summary in a Yes/No box. Only
    ''' Yes opens the InterNet form through util.F독립폼관리.
    ''' </summary>
    Private Sub bt날씨_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt날씨.Click
        Me.read현재날씨(True)

        Dim msV As MsgBoxResult
        msV = MsgBox(o날씨.p주간현황 & "", MsgBoxStyle.YesNo, "날씨보기")
        If msV = MsgBoxResult.Yes Then
            Dim 인터넷 As New InterNet("")
            Call util.F독립폼관리(인터넷, "", False, False)
        End If
    End Sub
    Private Sub cb지역_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb지역.SelectedIndexChanged
        ' While is지역목록완료 is False (F지역초기화 is filling the list), selection changes are ignored, so index지역 and the weather
        ' display update only once the flag is True.
        If is지역목록완료 = False Then Exit Sub
        index지역 = cb지역.SelectedIndex
        Me.read현재날씨(True)
    End Sub
    Private Sub ctm날씨정보표시_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm날씨정보표시.Click
        ' The check mark is toggled by hand and then read by OnOff컨트롤 to show or hide the panel.
        ' The layout is recalculated afterwards by SizeSetting.
        ctm날씨정보표시.Checked = Not ctm날씨정보표시.Checked
        Me.OnOff컨트롤()
        Me.read현재날씨(True)
        Me.SizeSetting()
    End Sub
    Private Sub ctm환율정보표시_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm환율정보표시.Click
        ctm환율정보표시.Checked = Not ctm환율정보표시.Checked
        Me.OnOff컨트롤()
        ' Same sequence as the weather toggle, but read현재날씨 is called with False.
        Me.read현재날씨(False)
        Me.SizeSetting()
    End Sub
    Private Sub ctm추억의아이콘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm추억의아이콘.Click
    End Sub
    Private Sub ctm현재아이콘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm현재아이콘.Click
        ' The three icon items act as one radio group: store the choice, check exactly one item,
        ' then let OnOff컨트롤 apply it through F추억의아이콘.
        cfg("추억의아이콘", CStr(0))
        Me.ctm현재아이콘.Checked = True
        Me.ctm추억의아이콘2006.Checked = False
        Me.ctm추억의아이콘2016.Checked = False
        Me.OnOff컨트롤()
    End Sub
    Private Sub ctm추억의아이콘2006_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm추억의아이콘2006.Click
        cfg("추억의아이콘", CStr(1))
        Me.ctm현재아이콘.Checked = False
        Me.ctm추억의아이콘2006.Checked = True
        Me.ctm추억의아이콘2016.Checked = False
        Me.OnOff컨트롤()
    End Sub
    Private Sub ctm추억의아이콘2016_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm추억의아이콘2016.Click
        cfg("추억의아이콘", CStr(2))
        Me.ctm현재아이콘.Checked = False
        Me.ctm추억의아이콘2006.Checked = False
        Me.ctm추억의아이콘2016.Checked = True
        Me.OnOff컨트롤()
    End Sub
    ''' <summary>
    ''' Applies every view option held in the context menu's check states to n메인폼: icon theme, menu
    ''' label set, window buttons, TopMost, toolbar buttons and side panels. Each toggle handler
    ''' calls it after flipping its own check mark.
    ''' </summary>
    Public Sub OnOff컨트롤()
        With n메인폼
            .F추억의아이콘()
            Call SizeSetting()
            ' Both label sets are indexed 0 to 7 in the same menu order, so each entry maps to a
            ' fixed top menu.
            If Me.ctm메인메뉴간단표시.Checked = True Then
                .Menu판매.Text = VelnoLia.MainMenuTop간편메뉴(0)
                .Menu고객.Text = VelnoLia.MainMenuTop간편메뉴(1)
                .Menu재고.Text = VelnoLia.MainMenuTop간편메뉴(2)
                .Menu원장.Text = VelnoLia.MainMenuTop간편메뉴(3)
                .Menu어음.Text = VelnoLia.MainMenuTop간편메뉴(4)
                .Menu기타.Text = VelnoLia.MainMenuTop간편메뉴(5)
                .Menu창.Text = VelnoLia.MainMenuTop간편메뉴(6)
                .Menu열린창목록.Text = VelnoLia.MainMenuTop간편메뉴(7)
            Else
                .Menu판매.Text = VelnoLia.MainMenuTop표준(0)
                .Menu고객.Text = VelnoLia.MainMenuTop표준(1)
                .Menu재고.Text = VelnoLia.MainMenuTop표준(2)
                .Menu원장.Text = VelnoLia.MainMenuTop표준(3)
                .Menu어음.Text = VelnoLia.MainMenuTop표준(4)
                .Menu기타.Text = VelnoLia.MainMenuTop표준(5)
                .Menu창.Text = VelnoLia.MainMenuTop표준(6)
                .Menu열린창목록.Text = VelnoLia.MainMenuTop표준(7)
            End If
            ' When the prevention item is checked, both the maximize and minimize boxes are
            ' hidden.
            .MaximizeBox = Me.ctm메인화면최대최소화방지.Checked = False
            .MinimizeBox = Me.ctm메인화면최대최소화방지.Checked = False

            ' Stays on top only when the menu item is checked and the stored TopMost value is
            ' above zero.
            .TopMost = Me.ctm메인화면항상보이기.Checked AndAlso cfg숫자("TopMost", "", "") > 0

            ' In essentials-only mode the listed buttons are hidden outright. Otherwise their
            ' state is left to .Menu권한.
            If Me.ctm아이콘메뉴필수항목만.Checked Then
                .bt전체입력.Visible = False
                .bt매출.Visible = False
                .bt매입.Visible = False
                .bt견적.Visible = False
                .bt거래처.Visible = False
                .bt품목.Visible = False
                .bt계산서.Visible = False
                .bt거래장.Visible = False
                .bt품목장.Visible = False
                .bt미수장.Visible = False
                .bt수불장.Visible = False
                .bt종료.Visible = False
            Else
                .Menu권한()
            End If
            .ToolStrip2019.Visible = Me.ctm아이콘메뉴.Checked
        End With
        ' Both info panels also require is호스트OK, so a checked item alone does not show them.
        bt날씨pn.Visible = Me.ctm날씨정보표시.Checked AndAlso is호스트OK
        ' The weekly panel follows bt날씨's visibility, not a menu item of its own.
        bt날씨주간pn.Visible = bt날씨.Visible
        Fp환율pn.Visible = Me.ctm환율정보표시.Checked AndAlso is호스트OK

        ' When the weather panel is hidden, the exchange-rate panel moves up into its spot.
        ' Otherwise it goes back to p환율기본위치.Y.
        If bt날씨pn.Visible = True Then
            Fp환율pn.Location = New Point(bt날씨pn.Location.X, p환율기본위치.Y)
        Else
            Fp환율pn.Location = New Point(bt날씨pn.Location.X, bt날씨pn.Location.Y)
        End If

        ' The navigation pane and its splitter are shown together, and Menu사용회사 appears only while
        ' the pane is hidden.
        pn내비.Visible = Me.ctm즐겨찾기메뉴표시.Checked
        Splitter1.Visible = pn내비.Visible
        n메인폼.Menu사용회사.Visible = Not pn내비.Visible
    End Sub
#End Region
    Private Sub bt날씨주간_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt날씨주간.MouseEnter
        ' intFocusDc tells StatusOnOff what the pointer is over: 1 for the weekly button, 0 for
        ' the weather button, 2 after leaving either.
        intFocusDc = 1
        Call StatusOnOff()
    End Sub

    Private Sub bt날씨주간_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt날씨주간.MouseLeave
        intFocusDc = 2
        Call StatusOnOff()
    End Sub
    Private Sub bt날씨_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt날씨.MouseEnter
        intFocusDc = 0
        Call StatusOnOff()
    End Sub
    Private Sub bt날씨_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt날씨.MouseLeave
        intFocusDc = 2
        Call StatusOnOff()
    End Sub


#Region "로고 이미지 설정 !!!"
    ''' <summary>
    ''' Resets the logo via F로고_초기화, then picks a background from 로고배경색 (1, 2, 3, anything else) and
    ''' copies it to the form. The weather, exchange-rate and region controls all take bt날씨's
    ''' colour, and F메인로고_이미지 runs last.
    ''' </summary>
    Private Sub F로고_이미지변경()
        F로고_초기화()
        Dim 배경색 As Decimal = cfg숫자("로고배경색", "", "")
        Select Case 배경색
            Case 1
                pn로고.BackColor = Color.White
                ' The banner width alternates between 248 and 249 depending on the chosen
                ' background.
                web우하단배너.Width = 248
            Case 2
                pn로고.BackColor = Color.Black
                web우하단배너.Width = 249
            Case 3
                pn로고.BackColor = Me.ConvertToRbg("ededed")
                web우하단배너.Width = 248
            Case Else
                pn로고.BackColor = Me.ConvertToRbg("#ffffe0")
                web우하단배너.Width = 249
        End Select
        Me.BackColor = pn로고.BackColor

        ' Both branches give bt날씨 WhiteSmoke. Only the link colours differ: DimGray for background
        ' 1 or 꽃배경 3, WhiteSmoke otherwise.
        If cfg숫자("로고배경색", "", "") = 1 Or cfg숫자("꽃배경", "", "") = 3 Then
            bt날씨.BackColor = Color.WhiteSmoke
            LinkLabel1.LinkColor = Color.DimGray
            LinkLabel2.LinkColor = Color.DimGray
            LinkLabel3.LinkColor = Color.DimGray
            LinkLabel4.LinkColor = Color.DimGray
        Else
            bt날씨.BackColor = Color.WhiteSmoke
            LinkLabel1.LinkColor = Color.WhiteSmoke
            LinkLabel2.LinkColor = Color.WhiteSmoke
            LinkLabel3.LinkColor = Color.WhiteSmoke
            LinkLabel4.LinkColor = Color.WhiteSmoke
        End If

        Me.bt날씨주간.BackColor = bt날씨.BackColor
        Me.bt날씨주간pn.BackColor = bt날씨.BackColor
        Me.pn오늘내일.BackColor = bt날씨.BackColor

        Me.Fp환율.BackColor = bt날씨.BackColor
        Me.Fp환율S.DefaultStyle.BackColor = bt날씨.BackColor

        ' The favourites sheet stays WhiteSmoke whatever logo colour is chosen.
        Me.fp즐겨찾기S.DefaultStyle.BackColor = Color.WhiteSmoke

        Me.pbx날씨.BackColor = bt날씨.BackColor
        Me.cb지역.BackColor = bt날씨.BackColor
        Me.Fp환율S.Cells(0, 0).BackColor = bt날씨.BackColor
        F메인로고_이미지()
    End Sub
    ''' <summary>
    ''' Parses an RRGGBB string, with or without '#', into an opaque Color by reading three
    ''' two-character hex pairs through Val("&amp;H…"). For example, "#ffffe0" becomes "ffffe0",
    ''' giving ff=255, ff=255, e0=224 and so Color(255,255,224), while "ededed" gives 237,237,237.
    ''' </summary>
    Public Function ConvertToRbg(ByVal HexColor As String) As Color
        HexColor = Replace(HexColor, "#", "", 1, -1, CompareMethod.Binary)

        Dim str빨, str초, str파 As String

        ' The parsed numbers pass through String variables and are turned back into integers by
        ' CInt on return.
        str빨 = Val("&H" & Mid(HexColor, 1, 2))
        str초 = Val("&H" & Mid(HexColor, 3, 2))
        str파 = Val("&H" & Mid(HexColor, 5, 2))

        Return Color.FromArgb(CInt(str빨), CInt(str초), CInt(str파))
    End Function
#End Region


    ''' <summary>
    ''' Opens a new memo editor non-modally. This handler has no Handles clause and is reached
    ''' through the context-menu forwarder below.
    ''' </summary>
    Private Sub 쪽지추가_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim 쪽지 As New XMEMO_editNew
        쪽지.Show()
    End Sub
    Private Sub 쪽지관리_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The memo list is opened through util.F독립폼관리 rather than shown directly.
        util.F독립폼관리(New XMEMO, "", False, False)
    End Sub
    Private Sub 쪽지추가2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm쪽지추가.Click
        쪽지추가_Click(sender, e)
    End Sub
    Private Sub 쪽지관리2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm쪽지관리.Click
        쪽지관리_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The dialog is preloaded with the current menu font. Any result other than Cancel applies the
    ''' font to the menu strip and the spreads, then stores it under 메인메뉴폰트 as text from F폰트문자열생성.
    ''' </summary>
    Private Sub ctm메인메뉴글씨체_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메인메뉴글씨체.Click
        FontDlg.Font = n메인폼.MainMenuStrip.Font
        If FontDlg.ShowDialog() <> DialogResult.Cancel Then
            n메인폼.MainMenuStrip.Font = FontDlg.Font
            Call n메인폼.F스프레드폰트적용()
            Dim str값 As String = F폰트문자열생성(FontDlg.Font)
            cfg("메인메뉴폰트", str값)
        End If
    End Sub
    Private Sub ctm즐겨찾기고정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm즐겨찾기고정.Click
        ctm즐겨찾기고정.Checked = Not (ctm즐겨찾기고정.Checked)
        ' The stored value is inverted from the check mark: checked saves "0" and unchecked saves
        ' "1". MainMdi창조정 then re-lays the MDI window.
        cfg("즐겨찾기고정", StrIF(ctm즐겨찾기고정.Checked, "0", "1"))
        n메인폼.MainMdi창조정()
    End Sub
    Private Sub fp즐겨찾기_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp즐겨찾기.CellClick
        ' The clicked row is selected in column 0 for either mouse button, so a right click keeps
        ' that row selected but runs nothing.
        If fp즐겨찾기S.RowCount = 0 Then Exit Sub
        Dim n행번호 As Integer = e.Row
        fp즐겨찾기S.SetActiveCell(n행번호, 0)
        fp즐겨찾기S.AddSelection(n행번호, 0, 1, 1)

        If e.Button = MouseButtons.Right Then Exit Sub
        ' e.Cancel stops Spread's own click handling before the menu entry named in column 0 is
        ' executed.
        e.Cancel = True
        Me.Cursor = Cursors.WaitCursor
        MainMenuExcuter(fp즐겨찾기S.Cells(n행번호, 0).Text)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub fp즐겨찾기_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp즐겨찾기.KeyUp
        ' Enter runs the active row's entry, giving the keyboard the same path as a left click.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If fp즐겨찾기S.RowCount = 0 Then Exit Sub
        Dim n행번호 As Integer = fp즐겨찾기S.ActiveRowIndex

        Me.Cursor = Cursors.WaitCursor

        MainMenuExcuter(fp즐겨찾기S.Cells(n행번호, 0).Text)

        Me.Cursor = Cursors.Arrow
    End Sub

End Class
