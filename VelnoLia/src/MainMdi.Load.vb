Imports System.Threading

Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

#Region "클래스변수 인스턴스화- 게층별(Layer)메뉴구축 클래스"
    ''' <summary>
    ''' c환경설정값 holds the settings string read in 환경읽기, which is parsed by 1-based character position;
    ''' c즐겨찾기설정 holds the favourites text read in 환경복구; aftb stands in for an empty favourites string
    ''' in F즐겨찾기생성.
    ''' </summary>
    Dim c환경설정값, c즐겨찾기설정, afta, aftb As String
    Dim aftg As String
    ''' <summary>
    ''' Indexed by a numeric setting in 환경읽기 to pick the key for the settings string, so that
    ''' setting must stay within the array's bounds.
    ''' </summary>
    Dim afth() As String
    ''' <summary>
    ''' Receives a clone of LinkLabel1's image during 환경복구.
    ''' </summary>
    Dim afua As System.Drawing.Image
    ''' <summary>
    ''' kill스레드 aborts each of these three threads if it was ever assigned.
    ''' </summary>
    Dim afui As Thread
    Dim afuj As Thread
    Dim afuk As Thread
#End Region

#Region "멤버메소드 및 함수"

    ''' <summary>
    ''' Places the window at the top-left corner of the screen.
    ''' </summary>
    Private Sub MainMdi_Load(ByVal a As Object, ByVal b As EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0

    End Sub
    ''' <summary>
    ''' A Final slash of each thread.
    ''' </summary>
    Public Sub kill스레드()
        ' Each thread is checked against Nothing, so a thread that was never created is skipped;
        ' Abort raises ThreadAbortException inside a running thread.
        If afui IsNot Nothing Then
            afui.Abort()
        End If
        If afuj IsNot Nothing Then
            afuj.Abort()
        End If
        If afuk IsNot Nothing Then
            afuk.Abort()
        End If
    End Sub
    Private Sub MainMdi_FormClosing(ByVal a As Object, ByVal b As FormClosingEventArgs) Handles Me.FormClosing
        ' The threads are stopped before anything else, so they stop even on the path that skips
        ' saving; when config.x종료 is set, F환경저장 is not called.
        kill스레드()
        If config.x종료 Then Exit Sub
        F환경저장()
    End Sub

    ''' <summary>
    ''' 엔터키로 기본 메뉴를 실행하고 Esc키로 메인폼을 닫는다.
    ''' </summary>
    Private Sub MainMdi_KeyDown(ByVal a As Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        ' Keys are ignored while the focused control has this particular name, so Enter and Esc
        ' keep their normal meaning in that control.
        If Me.ActiveControl.Name = AppCommonStrings.Decoder.GetString(2745074) Then Exit Sub

        ' Enter runs the user's default screen; Esc closes the form held in config.n메인폼.
        Select Case b.KeyCode
            Case System.Windows.Forms.Keys.Enter
                기본메뉴실행()
            Case System.Windows.Forms.Keys.Escape
                config.n메인폼.Close()
        End Select
    End Sub

    Private Sub 기본메뉴실행()
        ' Does nothing when the decoder check fails.
        If Not AppCommonStrings.Decoder.Check(14328) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' A numeric setting from 0 to 8 picks the screen, so a value of 3 opens SUB전표입력(3) and 8
        ' opens JAJEMENU(1); any other value opens nothing, but the cursor is still reset
        ' afterwards.
        Select Case util.cfg숫자(AppCommonStrings.Decoder.GetString(2745086), AppCommonStrings.Decoder.GetString(2745102), "")
            Case 0
                menuGO.MainMenuExcuter(Initial.SUB거래명세표(2))
            Case 1
                menuGO.MainMenuExcuter(Initial.SUB전표입력(0))
            Case 2
                menuGO.MainMenuExcuter(Initial.SUB전표입력(2))
            Case 3
                menuGO.MainMenuExcuter(Initial.SUB전표입력(3))
            Case 4
                menuGO.MainMenuExcuter(Initial.SUB전표입력(4))
            Case 5
                menuGO.MainMenuExcuter(Initial.SUB거래명세표(0))
            Case 6
                menuGO.MainMenuExcuter(Initial.SUB거래명세표(3))
            Case 7
                menuGO.MainMenuExcuter(Initial.SUB거래명세표(8))
            Case 8
                menuGO.MainMenuExcuter(Initial.JAJEMENU(1))
        End Select

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' 즐겨찾기메뉴표시를 켜거나 끈다.
    ''' </summary>
    Private Sub ctm즐겨찾기메뉴표시_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm즐겨찾기메뉴표시.Click
        ' Turning the favourites menu off asks for confirmation, and answering No returns before
        ' OnOff컨트롤 runs, so the layout is left unchanged; turning it on needs no confirmation.
        If ctm즐겨찾기메뉴표시.Checked = True Then
            If MsgBox(AppCommonStrings.Decoder.GetString(2745108), MsgBoxStyle.YesNo, AppCommonStrings.Decoder.GetString(2745230)) = MsgBoxResult.No Then
                Exit Sub
            Else
                ctm즐겨찾기메뉴표시.Checked = False
            End If
        Else
            ctm즐겨찾기메뉴표시.Checked = True
        End If
        Me.OnOff컨트롤()

    End Sub

#End Region

    Public Sub lb사용회사엄마_표시()
        ' When the numeric setting is 0, the label shows the substituted company name, a separator
        ' string and config.svCOMPENG; any other value shows the substituted name alone; either
        ' text is trimmed and passed through util.Label_Amp_And.
        Select Case util.cfg숫자(AppCommonStrings.Decoder.GetString(2745248), AppCommonStrings.Decoder.GetString(2745262), "")
            Case 0
                lb사용회사.Text = util.Label_Amp_And((VatUtil.sv공급자대체(AppCommonStrings.Decoder.GetString(2745268), "", "", False, 0) + AppCommonStrings.Decoder.GetString(2745276) + config.svCOMPENG).Trim)
            Case Else
                lb사용회사.Text = util.Label_Amp_And(VatUtil.sv공급자대체(AppCommonStrings.Decoder.GetString(2745282), "", "", False, 0).Trim)
        End Select
    End Sub

    Private Sub ctm아이콘메뉴_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm아이콘메뉴.Click
        ' Flips the check state, makes the toolbar's visibility match it, then asks the main form
        ' to adjust its window layout.
        If ctm아이콘메뉴.Checked = True Then
            ctm아이콘메뉴.Checked = False
        Else
            ctm아이콘메뉴.Checked = True
        End If
        ToolStrip엄마.Visible = ctm아이콘메뉴.Checked
        config.n메인폼.MainMdi창조정()
    End Sub
    ''' <summary>
    ''' 이전의 모든 상황을 복구한다.
    ''' </summary>
    Private Sub 환경복구()
        ' Restores the memo text, the favourites pin option, the menu options and the grid
        ' layouts, then starts the timer; it does nothing when the decoder check fails.
        If Not AppCommonStrings.Decoder.Check(14332) Then Exit Sub

        Dim s As String = util.cfgRead(AppCommonStrings.Decoder.GetString(2745290), "", "")
        ' Two util.STRT substitutions are applied to the stored memo text before it is shown.
        s = util.STRT(s, AppCommonStrings.Decoder.GetString(2745308), AppCommonStrings.Decoder.GetString(2745318))
        s = util.STRT(s, AppCommonStrings.Decoder.GetString(2745326), AppCommonStrings.Decoder.GetString(2745336))
        tb메모.Text = s
        ' The pin option is checked unless the stored value equals one particular string, so a
        ' missing or empty value leaves it checked.
        ctm즐겨찾기고정.Checked = util.BooIF(util.cfgRead(AppCommonStrings.Decoder.GetString(2745342), "", "") = AppCommonStrings.Decoder.GetString(2745364), False, True)

        ' The menu and display options are read before the grids are configured; 환경읽기 already
        ' calls OnOff컨트롤 twice.
        Me.환경읽기()

        Me.afua = CType(LinkLabel1.Image.Clone, System.Drawing.Image)
        With Fp
            .SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, System.Windows.Forms.Cursors.Arrow)
            .ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End With
        ' The menu grid gets hidden headers, locked text cells, single whole-row selection and two
        ' columns 34 and 284 wide; it starts with no rows.
        With fps
            .RowHeaderVisible = False
            .ColumnHeaderVisible = False
            .ColumnHeader.Columns.Default.Resizable = False
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell

            .Rows.Default.Resizable = False
            .Rows.Default.Height = 18
            .DefaultStyle.Font = config.font맑은고딕10
            .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

            .OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
            .ColumnHeader.Cells(0, 0).Text = AppCommonStrings.Decoder.GetString(2745370)
            .ColumnHeader.Cells(0, 1).Text = AppCommonStrings.Decoder.GetString(2745378)
            .Columns(0).Width = 34
            .Columns(0).Font = New Font(AppCommonStrings.Decoder.GetString(2745386), 9, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
            .Columns(1).Width = 284
            .RowCount = 0
        End With
        With fp즐겨찾기
            .SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, System.Windows.Forms.Cursors.Arrow)
            .ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End With
        ' The favourites grid uses one column 500 wide and starts empty; F즐겨찾기생성 fills it.
        With fp즐겨찾기S
            .RowHeaderVisible = False
            .ColumnHeaderVisible = False
            .ColumnHeader.Columns.Default.Resizable = False
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell


            .Rows.Default.Resizable = False


            .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            .OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
            .Columns(0).Width = 500
            .RowCount = 0
        End With

        fp즐겨찾기.ContextMenu = ct즐겨찾기제거
        ' The favourites string is read using aftg and aftb, and F즐겨찾기생성 both rebuilds the grid
        ' from it and saves the result.
        c즐겨찾기설정 = util.cfgRead(aftg, aftb, "") '과거이력
        F즐겨찾기생성(c즐겨찾기설정)
        bt즐겨찾기이동끝.Text = AppCommonStrings.Decoder.GetString(2745402)

        ' The number is the current year minus 1990, so it rises by one each year, followed by a
        ' suffix string.
        lb25년전통.Text = CStr(Today.Year - 1990) + AppCommonStrings.Decoder.GetString(2745472)
        ' Each language case replaces a blank memo with that language's default text, and the
        ' first two cases also replace a memo that equals a particular placeholder string.
        Select Case config.x언어
            Case AppCommonStrings.Decoder.GetString(2745508)
                lb즐겨찾기.Text = AppCommonStrings.Decoder.GetString(2745516)
                If tb메모.Text.Trim.Length = 0 Or tb메모.Text.Trim = AppCommonStrings.Decoder.GetString(2745544) Then tb메모.Text = AppCommonStrings.Decoder.GetString(2745560)
            Case AppCommonStrings.Decoder.GetString(2745592)
                If tb메모.Text.Trim.Length = 0 Or tb메모.Text.Trim = AppCommonStrings.Decoder.GetString(2745602) Then tb메모.Text = AppCommonStrings.Decoder.GetString(2745618)
            Case Else
                If tb메모.Text.Trim.Length = 0 Then tb메모.Text = AppCommonStrings.Decoder.GetString(2745650)
        End Select
        ' The 500 ms timer is enabled only after every control above has been set up.
        Me.tm_500ms.Enabled = True
    End Sub

    Private Sub 환경읽기()
        If Not AppCommonStrings.Decoder.Check(14336) Then Exit Sub

        ' A numeric setting indexes afth to pick the key, and the string read with it encodes
        ' options by position: 1 for menus, 2 to 4 for flags, 5 for favourites icons, 6 to 8 for
        ' panel width, 27 for maximized start, 28 and above for host-only options.
        c환경설정값 = util.cfgRead(afth(Convert.ToInt32(util.cfg숫자(AppCommonStrings.Decoder.GetString(2745666), AppCommonStrings.Decoder.GetString(2745682), ""))), "", "") '기본
        ' Three recognised first characters choose which of the two menus is shown; any other
        ' value, including an empty string, shows both.
        Select Case util.SUBS(c환경설정값, 1, 1)
            Case AppCommonStrings.Decoder.GetString(2745688)
                ctm아이콘메뉴.Checked = True
                ctm즐겨찾기메뉴표시.Checked = False
            Case AppCommonStrings.Decoder.GetString(2745694)
                ctm아이콘메뉴.Checked = False
                ctm즐겨찾기메뉴표시.Checked = True
            Case AppCommonStrings.Decoder.GetString(2745700)
                ctm아이콘메뉴.Checked = False
                ctm즐겨찾기메뉴표시.Checked = False
            Case Else
                ctm아이콘메뉴.Checked = True
                ctm즐겨찾기메뉴표시.Checked = True
        End Select

        ctm메인메뉴간단표시.Checked = util.BooIF(util.SUBS(c환경설정값, 2, 1) = AppCommonStrings.Decoder.GetString(2745706), True, False)
        ctm메인화면항상보이기.Checked = util.BooIF(util.SUBS(c환경설정값, 3, 1) = AppCommonStrings.Decoder.GetString(2745712), True, False)
        ctm메인화면최대최소화방지.Checked = util.BooIF(util.SUBS(c환경설정값, 4, 1) = AppCommonStrings.Decoder.GetString(2745718), True, False)
        ' This and the later single-flag checks only ever switch an item on, so an item already
        ' checked stays checked whatever the string holds.
        If util.SUBS(c환경설정값, 5, 1) <> AppCommonStrings.Decoder.GetString(2745724) Then
            ctm즐겨찾기아이콘표시.Checked = True
        End If
        ' Characters 6 to 8 give the panel width, so "209" sets a width of 209.
        pn내비.Width = CInt(util.drVAL(util.SUBS(c환경설정값, 6, 3), True))

        ' When this numeric setting is 0, both menus are forced on and the width is reset to 209,
        ' overriding what c환경설정값 set above.
        If util.cfg숫자(AppCommonStrings.Decoder.GetString(2745730), AppCommonStrings.Decoder.GetString(2745752), "") = 0 Then ctm아이콘메뉴.Checked = True : ctm즐겨찾기메뉴표시.Checked = True : pn내비.Width = 209

        ' Values 1 to 3 check the matching background colour item, and any other value checks item
        ' 0; the other items are not unchecked here.
        Select Case util.cfg숫자(AppCommonStrings.Decoder.GetString(2745758), AppCommonStrings.Decoder.GetString(2745780), "")
            Case 1
                ctm바탕색변경1.Checked = True
            Case 2
                ctm바탕색변경2.Checked = True
            Case 3
                ctm바탕색변경3.Checked = True
            Case Else
                ctm바탕색변경0.Checked = True
        End Select

        ' OnOff컨트롤 runs here for the menu flags and again below, after the host-only and icon
        ' options are set.
        Me.OnOff컨트롤()

        ToolStrip엄마.Visible = ctm아이콘메뉴.Checked

        If util.SUBS(c환경설정값, 27, 1) = AppCommonStrings.Decoder.GetString(2745786) Then '//// 최대로 시작 
            ctm최대화면으로시작.Checked = True
        End If


        ' Weather, region, required-icon, exchange-rate and move-lock options are read only when
        ' config.is호스트OK is true, and o날씨 is created only here.
        If config.is호스트OK Then

            If util.SUBS(c환경설정값, 28, 1) <> AppCommonStrings.Decoder.GetString(2745792) Then
                ctm날씨정보표시.Checked = True
            End If
            Dim s지역 As String = util.SUBS(c환경설정값, 29, 3)
            ' Three characters give the region index, so "012" gives 12, while a negative result
            ' is stored as 0.
            If util.drVAL(s지역, True) < 0 Then
                index지역 = 0
            Else
                index지역 = CInt(util.drVAL(s지역, True))
            End If
            ' If character 32 is one of two recognised values it decides the option directly;
            ' otherwise a numeric setting of exactly 2 turns it on.
            Select Case util.SUBS(c환경설정값, 32, 1)
                Case AppCommonStrings.Decoder.GetString(2745798), AppCommonStrings.Decoder.GetString(2745804)
                    ctm아이콘메뉴필수항목만.Checked = util.BooIF(util.SUBS(c환경설정값, 32, 1) = AppCommonStrings.Decoder.GetString(2745810), True, False)
                Case Else
                    If util.cfg숫자(AppCommonStrings.Decoder.GetString(2745816), AppCommonStrings.Decoder.GetString(2745832), "") = 2 Then ctm아이콘메뉴필수항목만.Checked = True Else ctm아이콘메뉴필수항목만.Checked = False
            End Select
            If util.SUBS(c환경설정값, 33, 1) <> AppCommonStrings.Decoder.GetString(2745838) Then
                ctm환율정보표시.Checked = True
            End If
            If util.SUBS(c환경설정값, 35, 1) = AppCommonStrings.Decoder.GetString(2745844) Then ' 이동잠금
                ctm즐겨찾기이동잠금.Checked = True
            End If
            o날씨 = New CWeather
        End If

        Select Case util.cfg숫자(AppCommonStrings.Decoder.GetString(2745850), AppCommonStrings.Decoder.GetString(2745866), "")
            Case 1
                ctm추억의아이콘2006.Checked = True
            Case 2
                ctm추억의아이콘2016.Checked = True
            Case Else
                ctm현재아이콘.Checked = True
        End Select

        Me.OnOff컨트롤()

        ' All three styles are cleared first, so values 0 to 2 leave exactly one checked and any
        ' other value leaves none checked.
        ctm메뉴스타일_표준메뉴MDI.Checked = False
        ctm메뉴스타일_표준메뉴넓은독립창.Checked = False
        ctm메뉴스타일_간편메뉴.Checked = False
        Select Case util.cfg숫자(AppCommonStrings.Decoder.GetString(2745872), AppCommonStrings.Decoder.GetString(2745888), "")
            Case 0
                ctm메뉴스타일_표준메뉴MDI.Checked = True
            Case 1
                ctm메뉴스타일_표준메뉴넓은독립창.Checked = True
            Case 2
                ctm메뉴스타일_간편메뉴.Checked = True
        End Select

    End Sub
    ''' <summary>
    ''' Reads the string as 3-character menu indices into config.al전체메뉴, so "003017" fills two rows
    ''' from entries 3 and 17; one special string empties the grid and x즐겨찾기목록 and returns without
    ''' saving, and an empty string falls back to aftb.
    ''' </summary>
    Public Sub F즐겨찾기생성(ByVal c즐겨찾기 As String)
        If Not AppCommonStrings.Decoder.Check(14340) Then Exit Sub
        Dim al메뉴 As New ArrayList
        c즐겨찾기 = c즐겨찾기.TrimEnd
        If c즐겨찾기 = AppCommonStrings.Decoder.GetString(2745894) Then
            fp즐겨찾기S.RowCount = 0
            x즐겨찾기목록 = "" '초기화
            Exit Sub
        End If

        If c즐겨찾기 = "" Then
            c즐겨찾기 = aftb
        End If

        Dim idx2, p2, p1 As Integer

        Try
            ' CInt rounds the length divided by 3, so a length of 8 gives 3 and the third slice
            ' holds only two characters, while a length of 7 gives 2.
            idx2 = CInt(util.LEN(c즐겨찾기) / 3)
            For p1 = 1 To idx2
                p2 = CInt(Val(util.SUBS(c즐겨찾기, ((p1 - 1) * 3) + 1, 3)))

                If config.al전체메뉴 IsNot Nothing Then
                    ' Indices at or beyond the array's length are skipped, and if config.al전체메뉴 is
                    ' Nothing no entries are added.
                    If p2 < config.al전체메뉴.Length Then
                        al메뉴.Add(config.al전체메뉴(p2)) ''index error에 대해서;
                    End If
                End If
            Next p1
        Catch e As Exception

        End Try

        ' Any exception stops the parsing, but the entries already collected are still shown, and
        ' save_cfg즐겨찾기 runs only after the grid is rebuilt.
        fp즐겨찾기S.RowCount = al메뉴.Count
        For Idx0 As Integer = 0 To al메뉴.Count - 1
            fp즐겨찾기S.Cells(Idx0, 0).Text = CStr(al메뉴(Idx0))
        Next Idx0
        save_cfg즐겨찾기()
    End Sub
End Class
