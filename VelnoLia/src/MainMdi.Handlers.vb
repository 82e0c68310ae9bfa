Option Strict Off
Option Explicit On
Imports VelnoLia.Protection
Imports FarPoint.Win.Spread
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Threading

Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one settings string s1 by appending a piece for each option in a fixed order, so
    ''' where each value sits is fixed by this order: adding, removing or moving a piece moves every
    ''' piece after it. Numbers go through util.drSTR with a set width: 3 for panel width, region
    ''' index and similar, 4 for size, 5 for position.
    ''' </summary>
    Public Sub F환경저장()
        If ProtectedStrings.IsSkipped(14344) Then Exit Sub
        Dim s, s1 As String
        s1 = ""
        ' The two checkboxes give four combinations, each mapped to its own text; the Else branch
        ' is the case where both are checked.
        If ctm아이콘메뉴.Checked = True And ctm즐겨찾기메뉴표시.Checked = False Then
            s1 = ProtectedStrings.Text(2745900)
        ElseIf ctm아이콘메뉴.Checked = False And ctm즐겨찾기메뉴표시.Checked = True Then
            s1 = ProtectedStrings.Text(2745906)
        ElseIf ctm아이콘메뉴.Checked = False And ctm즐겨찾기메뉴표시.Checked = False Then
            s1 = ProtectedStrings.Text(2745912)
        Else
            s1 = ProtectedStrings.Text(2745918)
        End If
        s1 &= util.StrIF(ctm메인메뉴간단표시.Checked = True, ProtectedStrings.Text(2745924), ProtectedStrings.Text(2745930))
        s1 &= util.StrIF(ctm메인화면항상보이기.Checked = True, ProtectedStrings.Text(2745936), ProtectedStrings.Text(2745942))
        s1 &= util.StrIF(ctm메인화면최대최소화방지.Checked = True, ProtectedStrings.Text(2745948), ProtectedStrings.Text(2745954))
        If ctm즐겨찾기아이콘표시.Checked = True Then
            s1 = s1 & ProtectedStrings.Text(2745960)
        Else
            s1 = s1 & ProtectedStrings.Text(2745966)
        End If
        ' After the flags come the navigation panel width, the form height and width, then top and
        ' left, each at its own width.
        s1 = s1 & util.drSTR(pn내비.Width, 3)

        s1 = s1 & util.drSTR(Me.Height, 4)
        s1 = s1 & util.drSTR(Me.Width, 4)
        s1 = s1 & util.drSTR(Me.Top, 5)
        s1 = s1 & util.drSTR(Me.Left, 5)

        If ctm최대화면으로시작.Checked = True Then
            s1 = s1 & ProtectedStrings.Text(2745972)
        Else
            s1 = s1 & ProtectedStrings.Text(2745978)
        End If
        s1 &= util.StrIF(ctm날씨정보표시.Checked = True, ProtectedStrings.Text(2745984), ProtectedStrings.Text(2745990))

        s1 = s1 & util.drSTR(cb지역.SelectedIndex, 3)
        s1 &= util.StrIF(ctm아이콘메뉴필수항목만.Checked = True, ProtectedStrings.Text(2745996), ProtectedStrings.Text(2746002))

        s1 &= util.StrIF(ctm환율정보표시.Checked = True, ProtectedStrings.Text(2746008), ProtectedStrings.Text(2746014))
        If ctm추억의아이콘2006.Checked = True Then
            s1 = s1 & ProtectedStrings.Text(2746020)
        ElseIf ctm추억의아이콘2016.Checked = True Then
            s1 = s1 & ProtectedStrings.Text(2746026)
        Else
            s1 = s1 & ProtectedStrings.Text(2746032)
        End If
        s1 &= util.StrIF(ctm즐겨찾기이동잠금.Checked = True, ProtectedStrings.Text(2746038), ProtectedStrings.Text(2746044))
        ' The settings string is written only when it differs from x이전환경설정. The key is picked from
        ' a환경설정키 by a number read from config.
        If x이전환경설정 <> s1 Then
            util.cfg(a환경설정키(CInt(util.cfg숫자(ProtectedStrings.Text(2746050), ProtectedStrings.Text(2746066), ""))), s1)
        End If
        ' Unlike the settings string, this value is written on every call, whether or not it
        ' changed.
        util.cfg(ProtectedStrings.Text(2746072), util.StrIF(ctm즐겨찾기고정.Checked = True, ProtectedStrings.Text(2746094), ProtectedStrings.Text(2746100)))

        s = util.STRT(tb메모.Text, ProtectedStrings.Text(2746106), ProtectedStrings.Text(2746114)) '매번 삭제
        s = util.STRT(s, ProtectedStrings.Text(2746124), ProtectedStrings.Text(2746130)) '매번 삭제
        util.cfg(ProtectedStrings.Text(2746140), s)
        ' x즐겨찾기목록 is filled by save_cfg즐겨찾기, so the favourites saved here reflect the grid as of
        ' its last call.
        s = x즐겨찾기목록
        ' An empty list is swapped for a fixed text before it is compared and stored.
        If s = "" Then s = ProtectedStrings.Text(2746158)
        ' Changed favourites are written twice: through Initial.svWrite under config.xID, and to
        ' the local config through util.cfg, both under x즐겨찾기키.
        If x이전즐겨찾기 <> s Then
            Initial.svWrite(x즐겨찾기키, s, False, config.xID)
            util.cfg(x즐겨찾기키, s)
        End If
    End Sub
    ''' <summary>
    ''' Hides every existing favourite button, then rebuilds them through Button_Load즐겨찾기 only when
    ''' icon display is on; the cursor goes back to an arrow on both paths.
    ''' </summary>
    Public Sub F즐겨찾기_아이콘재배열()
        Cursor = Cursors.WaitCursor
        ' If slot 0 of p즐겨찾기메뉴버튼 is empty, the whole hide loop is skipped.
        If Not p즐겨찾기메뉴버튼(0) Is Nothing Then
            Dim i As Integer
            For i = 0 To p즐겨찾기메뉴버튼.Length - 1
                p즐겨찾기메뉴버튼(i).Visible = False
            Next
        End If
        If ctm즐겨찾기아이콘표시.Checked = False Then
            Cursor = Cursors.Arrow
        Else
            Button_Load즐겨찾기()
            Cursor = Cursors.Arrow
        End If

    End Sub
    ''' <summary>
    ''' Turns the favourites grid into a chain of menu indexes: each row's column-0 text is looked
    ''' up in config.al전체메뉴, and only found entries (index above -1) are appended, each at width 3.
    ''' Rows naming unknown menus are dropped. For example, rows matching indexes 5 and 12 give
    ''' util.drSTR(5,3) followed by util.drSTR(12,3). The result is only kept in x즐겨찾기목록; F환경저장
    ''' stores it.
    ''' </summary>
    Public Sub save_cfg즐겨찾기()
        Dim i, ix As Integer, s, s1 As String
        s = ""
        For i = 0 To fp즐겨찾기S.RowCount - 1
            s1 = fp즐겨찾기S.Cells(i, 0).Text
            ix = util.StrASCAN(config.al전체메뉴, s1)
            If ix > -1 Then
                s &= util.drSTR(ix, 3)
            End If
        Next
        x즐겨찾기목록 = s
    End Sub
#Region "주식 메모 타이머"
    ''' <summary>
    ''' Each tick does the screen work that the worker threads request through flags (is_disp현재날씨요청,
    ''' is일정표시요청, config.xis일정변경, config.x메인달력갱신요청). Each flag is cleared before its work runs, so
    ''' each request is handled once. Nothing else runs while config.x절전모드 is set.
    ''' </summary>
    Private Sub tm_500ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_500ms.Tick
        If ProtectedStrings.IsSkipped(14348) Then Exit Sub
        If config.x절전모드 Then Exit Sub

        ' A calendar refresh requested here is handled further down in this same tick.
        If Format(config.x가상시계, ProtectedStrings.Text(2746164)) = ProtectedStrings.Text(2746184) Then config.x메인달력갱신요청 = True

        ' Takes five characters from position 4 of the date text; if the first of them matches a
        ' set text, it is replaced and the rest is kept.
        lb오늘날짜.Text = util.SUBS(util.DTOC(Me.dt1.Value, False, 0), 4, 5)
        If util.drLEFT(lb오늘날짜.Text, 1) = ProtectedStrings.Text(2746204) Then lb오늘날짜.Text = ProtectedStrings.Text(2746210) & util.SUBS(lb오늘날짜.Text, 2, 10000000)
        ' The language decides whether util.YOIL gets True or False as its second argument.
        Select Case config.x언어
            Case ProtectedStrings.Text(2746216), ProtectedStrings.Text(2746224)
                lb요일.Text = ProtectedStrings.Text(2746234) & util.YOIL(dt1.Value, True) & ProtectedStrings.Text(2746240)
            Case Else
                lb요일.Text = ProtectedStrings.Text(2746246) & util.YOIL(dt1.Value, False) & ProtectedStrings.Text(2746252)
        End Select
        ' This handler only ever shows the warning labels; it never hides them again.
        If config.isDB서버임대기간만료 = True Then
            Me.lb경고1.Visible = True
            Me.lb경고2.Visible = True
            Me.lb경고1.Text = ProtectedStrings.Text(2746258)
            Me.lb경고2.Text = ProtectedStrings.Text(2746332)
        End If
        If config.is호스트OK Then
            Try
                '날씨 정보 갱신
                If x날씨갱신시각 = Format(Now, ProtectedStrings.Text(2746426)) Then
                    read현재날씨(False)
                End If
                ' Weather, exchange rates and notices are redrawn together from one flag, which
                ' F현재날씨thread sets.
                If is_disp현재날씨요청 Then is_disp현재날씨요청 = False : F날씨화면표시2() : F환율화면표시() : F공지사항표시()
                If is일정표시요청 Then is일정표시요청 = False : F일정화면표시()
            Catch
            End Try

        Else
            ' Reached only when config.is호스트OK was false, so both AndAlso conditions come out
            ' false and the weather and exchange panels are hidden.
            Me.bt날씨pn.Visible = ctm날씨정보표시.Checked AndAlso config.is호스트OK
            bt날씨주간pn.Visible = bt날씨.Visible
            Me.Fp환율pn.Visible = ctm환율정보표시.Checked AndAlso config.is호스트OK
        End If

        ' F일정표시 starts a worker only when the host is available; otherwise the cleared flag is
        ' simply lost.
        If config.xis일정변경 Then
            config.xis일정변경 = False
            Try : F일정표시() : Catch : End Try
        End If


        If config.is호스트OK Then
            If config.x메인달력갱신요청 Then
                config.x메인달력갱신요청 = False
                ' Setting dt1.Value raises dt1_ValueChanged if the value changes, which redraws
                ' the current o달력 and starts a schedule load before the calendar below is rebuilt.
                dt1.Value = config.x가상시계
                Try
                    o달력 = New C달력(Fp달력, Fps달력, New Button, dt1.Value, 17, BackColor)
                    F일정표시()
                    '날씨 정보 갱신
                    read현재날씨(False)
                Catch
                End Try
            End If
        End If

        ' The alarm check runs only while the shown date equals the virtual clock and the last two
        ' characters of its long time text match a set text.
        If dt1.Value.Date = config.x가상시계.Date AndAlso util.drRIGHT(config.x가상시계.ToLongTimeString, 2) = ProtectedStrings.Text(2746440) Then
            Try : F실시간알람() : Catch : End Try  '알람 체크
        End If
    End Sub
#End Region

    Private Sub pb제품_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb제품.Click
        Process.Start(ProtectedStrings.Text(2746448), ProtectedStrings.Text(2746476))
    End Sub
    ''' <summary>
    ''' One handler for four links. The link number is the last character of a property read by name
    ''' from the sender; link n opens the help page for notice key n-1, e.g. LinkLabel3 uses index
    ''' 2.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked, LinkLabel3.LinkClicked, LinkLabel2.LinkClicked, LinkLabel1.LinkClicked
        If ProtectedStrings.IsSkipped(14352) Then Exit Sub
        bt더미.Focus()

        Dim i As Integer = CInt(util.drRIGHT(CStr(CallByName(sender, ProtectedStrings.Text(2746532), CallType.Get)), 1))
        Cursor = Cursors.WaitCursor
        Dim help As New QNAhelp
        help.url = UtilWebService.url_Help(o날씨.pa공지사항_autokey(i - 1))
        help.Show()
        Cursor = Cursors.Arrow
        ' The one-character string is compared with integer cases, which Option Strict Off allows
        ' by converting it.
        Select Case util.drRIGHT(CStr(CallByName(sender, ProtectedStrings.Text(2746544), CallType.Get)), 1)
            Case 1 : LinkLabel1.LinkVisited = True
            Case 2 : LinkLabel2.LinkVisited = True
            Case 3 : LinkLabel3.LinkVisited = True
            Case 4 : LinkLabel4.LinkVisited = True
        End Select

    End Sub
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        bt더미.Focus()
        Cursor = Cursors.WaitCursor
        menuGO.MainMenuExcuterGO(ProtectedStrings.Text(2746556), "")
        Cursor = Cursors.Arrow
    End Sub
#Region "일정"


#End Region
    Private Sub ctm새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm새로고침.Click
        F일정표시()
    End Sub



    Private Sub bt더미_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt더미.Click
        F더미초기화()
    End Sub
    ''' <summary>
    ''' Runs on the schedule worker thread. Loads anniversaries, then reads the alarms for the shown
    ''' date. config.x일정관리 always gets the virtual clock's date: the table already read is reused
    ''' when the two dates match, and otherwise it is read again. Every path returns True, so
    ''' is일정표시요청 becomes True whenever this finishes, including when the read returns Nothing and
    ''' config.x일정관리 is left unchanged.
    ''' </summary>
    Private Function F초기화_일정() As Boolean
        o일정 = New CSchedule
        o일정.F기념일(False)

        dt일정 = New System.Data.DataTable
        dt일정 = o일정.F실시간알람읽기(dt1.Value.Date)
        If dt일정 Is Nothing Then Return True
        If config.x가상시계.Date = dt1.Value.Date Then
            config.x일정관리 = dt일정
        Else
            config.x일정관리 = o일정.F실시간알람읽기(config.x가상시계.Date)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Goes through fps in row order, skipping anniversary rows. It picks the first row whose
    ''' column-0 text compares as a string at or after the formatted virtual clock, selects that
    ''' cell, and centres the row in Fp.
    ''' </summary>
    Private Sub F실시간알람()
        If ProtectedStrings.IsSkipped(14356) Then Exit Sub
        Dim r As Integer
        For r = 0 To fps.RowCount - 1
            If fps.Cells(r, 0).Text = ProtectedStrings.Text(2746572) Then Continue For '기념일 제외
            If fps.Cells(r, 0).Text >= Format(config.x가상시계, ProtectedStrings.Text(2746582)) Then
                fps.SetActiveCell(r, 0)
                fps.AddSelection(r, 0, 1, 1)
                Fp.ShowRow(0, r, VerticalPosition.Center)
                Exit For

            End If
        Next
    End Sub
    Private Sub dt1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        ' Date changes are ignored until o달력 has been built.
        If o달력 Is Nothing Then Exit Sub
        o달력.F달력표시(dt1.Value, False, False)  '날짜 선택이벤트 코딩
        F일정표시()
    End Sub

    Private Sub bt다음달_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다음달.Click
        ' AddMonths moves to the last valid day when needed, e.g. 31 January becomes the end of
        ' February.
        dt1.Value = dt1.Value.AddMonths(1)
    End Sub

    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
        dt1.Value = dt1.Value.AddMonths(-1)
    End Sub
    Private Sub bt오늘로_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘로.Click
        dt1.Value = config.x가상시계
    End Sub

    Private Sub Fp달력_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp달력.SizeChanged
        If o달력 Is Nothing Then Exit Sub
        o달력.F달력SizeChanged()
    End Sub

    Private Sub Fp달력_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp달력.CellClick
        Dim r, c As Integer
        r = e.Row : c = e.Column
        ' The flag is raised before dt1.Value changes, so it is already set when dt1_ValueChanged
        ' calls o달력.F달력표시.
        o달력.is날짜이벤트금지 = True '달력 날짜 바뀌어도 이벤트 금지
        dt1.Value = util.CTOD(o달력.a날짜(r, c))

    End Sub
    Private Sub Fp달력_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp달력.CellDoubleClick
        Dim r, c As Integer
        r = e.Row : c = e.Column
        menuGO.MainMenuExcuterGO(ProtectedStrings.Text(2746596), o달력.a날짜(r, c))
    End Sub

    Private Sub Fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellDoubleClick
        ' Uses the selected calendar date, not the row that was double-clicked.
        menuGO.MainMenuExcuterGO(ProtectedStrings.Text(2746608), util.DTOC4(dt1.Value, False))
    End Sub
    Private Sub ctm일정입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm일정입력.Click
        menuGO.MainMenuExcuterGO(ProtectedStrings.Text(2746620), util.DTOC4(dt1.Value, False))
    End Sub
    Private Sub ctm즐겨찾기도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm즐겨찾기도움말.Click
        Cursor = Cursors.WaitCursor
        Dim help As New QNAhelp
        help.url = UtilWebService.url_Help(1495)
        help.Show()
        Cursor = Cursors.Arrow
    End Sub
    Private Sub ct바탕화면메뉴_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct바탕화면메뉴.Popup
        If ProtectedStrings.IsSkipped(14360) Then Exit Sub
        ' The schedule-entry caption names the date only when the shown date is not the virtual
        ' clock's.
        If dt1.Value.Date = config.x가상시계.Date Then
            ctm일정입력.Text = ProtectedStrings.Text(2746632)
        Else
            ctm일정입력.Text = util.DTOC4(dt1.Value, False) & ProtectedStrings.Text(2746654)
        End If
        ' A stored value of 1 for the first key, or 3 for the second, shows the white-background
        ' font option; any other values show the black one.
        If util.cfg숫자(ProtectedStrings.Text(2746670), ProtectedStrings.Text(2746692), "") = 1 Or util.cfg숫자(ProtectedStrings.Text(2746698), ProtectedStrings.Text(2746720), "") = 3 Then
            ctm즐겨찾기아이콘폰트흰색바탕.Visible = True : ctm즐겨찾기아이콘폰트검정색바탕.Visible = False
        Else
            ctm즐겨찾기아이콘폰트흰색바탕.Visible = False : ctm즐겨찾기아이콘폰트검정색바탕.Visible = True
        End If

        ' Reset first, so that with no icon under the mouse the number stays -1 and the delete and
        ' rename items stay hidden.
        n선택아이콘번호 = -1
        ctm즐겨찾기아이콘1개삭제.Visible = False
        ctm즐겨찾기아이콘이름변경.Visible = False

        If al즐겨찾기아이콘쪽번호 Is Nothing Then Exit Sub
        If p즐겨찾기메뉴버튼(0) Is Nothing Then Exit Sub
        If fp즐겨찾기S.RowCount = 0 Then Exit Sub
        Dim i As Integer
        ' Area i pairs with button i. The first area whose property, read by name with p마우스위치, is
        ' true sets the selected icon from that button's Tag.
        For i = 0 To al즐겨찾기아이콘쪽번호.Count - 1
            If CallByName(al즐겨찾기아이콘쪽번호(i), ProtectedStrings.Text(2746726), CallType.Get, p마우스위치) Then
                n선택아이콘번호 = p즐겨찾기메뉴버튼(i).Tag
                ctm즐겨찾기아이콘1개삭제.Text = ProtectedStrings.Text(2746746) & p즐겨찾기메뉴버튼(i).Text & ProtectedStrings.Text(2746776)
                ctm즐겨찾기아이콘1개삭제.Visible = True
                ctm즐겨찾기아이콘이름변경.Text = ProtectedStrings.Text(2746782) & p즐겨찾기메뉴버튼(i).Text & ProtectedStrings.Text(2746816)
                ctm즐겨찾기아이콘이름변경.Visible = True
                Exit For
            End If
        Next

    End Sub
    Private Sub bt메뉴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt메뉴.Click
        bt더미.Focus()
        ct바탕화면메뉴.Show(config.n메인폼, New Point(0, 0))
    End Sub
    Private Sub ctm즐겨찾기1개삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unchecks the favourites-menu option, then reuses its click handler to apply the change.
        ctm즐겨찾기메뉴표시.Checked = False
        ctm즐겨찾기메뉴표시_Click(sender, e)
    End Sub
    Private Sub ctm초보가이드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm초보가이드.Click
        Cursor = Cursors.WaitCursor
        Dim help As New QNAhelp
        help.url = UtilWebService.url_Help(530)
        help.Show()

        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm전자계산서안내_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm전자계산서안내.Click
        Cursor = Cursors.WaitCursor
        Dim help As New QNAhelp
        help.url = UtilWebService.url_Help(1358)
        help.Show()
        Cursor = Cursors.Arrow
    End Sub
    '------------
    Public Sub read현재날씨(Optional ByVal is날씨버튼클릭 As Boolean = True)
        ' The thread entry takes no arguments, so the click flag is passed through a field; no
        ' thread starts when the host is unavailable.
        is날씨버튼클릭요청 = is날씨버튼클릭
        If config.is호스트OK Then

            th날씨 = New Thread(AddressOf F현재날씨thread)
            th날씨.Start()
        End If
    End Sub
    ''' <summary>
    ''' Runs off the UI thread and only sets flags; tm_500ms_Tick draws the result. The click flag
    ''' is cleared after the call, and the result is copied to is_disp날씨정보요청_외부.
    ''' </summary>
    Private Sub F현재날씨thread()
        is_disp현재날씨요청 = o날씨.client날씨환율공지(index지역, is날씨버튼클릭요청)
        is날씨버튼클릭요청 = False
        is_disp날씨정보요청_외부 = is_disp현재날씨요청
    End Sub
    ''' <summary>
    ''' Each call starts a new thread; the result reaches the screen through is일정표시요청 on a later
    ''' tick.
    ''' </summary>
    Private Sub F일정표시()
        If config.is호스트OK Then
            th일정 = New Thread(AddressOf F초기화_일정thread)
            th일정.Start()
        End If
    End Sub
    Private ReadOnly o일정잠금 As New Object
    Private Sub F초기화_일정thread()
        SyncLock o일정잠금
            is일정표시요청 = F초기화_일정()
        End SyncLock
    End Sub


End Class
