Option Strict Off
Option Explicit On

Imports System
Imports System.Web
Imports System.Web.Services
Imports System.Web.Mail
Imports System.ServiceProcess
Imports System.Management
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32.Registry
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.CompilerServices

Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

    Private is끌기준비 As Boolean


    ''' <summary>
    ''' Opens the colour dialog preset with a stored font, and on OK saves the chosen font text
    ''' followed directly by the colour text, with no separator, as one value under 설정키. It restyles
    ''' the live icons only when one of two numeric settings reads 1 or 3; otherwise only the
    ''' setting is written.
    ''' </summary>
    Private Sub ctm즐겨찾기아이콘폰트흰색바탕_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm즐겨찾기아이콘폰트흰색바탕.Click


        If Not DrCode(14424) Then Exit Sub

        Dim 설정키 As String
        Dim dg As ColorDial


        설정키 = DrCode(2749390)

        dg = New ColorDial

        Dim name As String = ""

        dg.p폰트 = DrCode(2749412)

        ' Cancelling the dialog leaves both the stored value and the icons untouched.
        If dg.ShowDialog = Windows.Forms.DialogResult.OK Then
            name = name & dg.p폰트
            name = name & dg.p색상

            cfg(설정키, name)

            If cfg숫자(DrCode(2749476), DrCode(2749498), "") = 1 Or cfg숫자(DrCode(2749504), DrCode(2749526), "") = 3 Then
                F즐겨찾기아이콘폰트색상적용(dg.p폰트, dg.p색상)
            End If

        End If


    End Sub
    ''' <summary>
    ''' Builds one Font from the font text through F폰트객체생성 and a Color from HTML notation, then
    ''' gives that same Font object and colour to every favourite icon button in p즐겨찾기메뉴버튼.
    ''' </summary>
    Private Sub F즐겨찾기아이콘폰트색상적용(ByVal a As String, ByVal b As String)
        Dim i As Integer
        Dim 폰트 As Font
        Dim 색상 As Color


        폰트 = F폰트객체생성(0, a)
        색상 = System.Drawing.ColorTranslator.FromHtml(b)

        ' An empty first slot means no icon buttons have been built yet, so there is nothing to
        ' restyle.
        If p즐겨찾기메뉴버튼(0) Is Nothing = True Then
            Exit Sub
        End If


        For i = 0 To p즐겨찾기메뉴버튼.Length - 1
            ' Each button is wrapped on its own, so one failing button does not stop the rest from
            ' being restyled.
            Try
                p즐겨찾기메뉴버튼(i).Font = 폰트
                p즐겨찾기메뉴버튼(i).ForeColor = 색상
            Catch ex As Exception
                '끊긴 즐겨찾기 메뉴수정
            End Try
        Next

    End Sub


    ''' <summary>
    ''' Flips the check first so that F즐겨찾기제목배치 lays the icons out under the new state.
    ''' </summary>
    Private Sub ctm즐겨찾기아이콘제목바탕색불투명_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm즐겨찾기아이콘제목바탕색불투명.Click
        ctm즐겨찾기아이콘제목바탕색불투명.Checked = Not ctm즐겨찾기아이콘제목바탕색불투명.Checked

        F즐겨찾기제목배치()
    End Sub
    Private is다른아이콘위 As Boolean

    ''' <summary>
    ''' Click handler for an icon button: the menu number comes from the button's Tag. Tag -1 opens
    ''' the weather and exchange form; any other number indexes al전체메뉴 and is run through
    ''' menuGO.MainMenuExcuter.
    ''' </summary>
    Private Sub F즐겨찾기아이콘_Click(ByVal a As System.Object, ByVal b As System.EventArgs)
        If DrCode(14428) Then Exit Sub


        ' is다른아이콘위 is still set when the last drag movement ended over another icon, so the click that
        ' ends a drag does not also launch the menu.
        If is다른아이콘위 = True Then Exit Sub


        Dim 번호 As Integer

        번호 = CInt(DirectCast(a, System.Windows.Forms.Button).Tag)

        fp즐겨찾기.Focus()

        Select Case 번호
            Case -1
                F독립폼관리(New VelnoLia.날씨환율, "", False, False)

            Case Else
                ' One menu entry closes the main form and returns without running anything.
                ' Another saves the environment first and then still runs normally.
                If al전체메뉴(번호) = DrCode(2749532) Then
                    config.n메인폼.Close()
                    Exit Sub
                ElseIf al전체메뉴(번호) = DrCode(2749554) Then
                    F환경저장()
                End If

                Cursor = Cursors.WaitCursor
                menuGO.MainMenuExcuter(al전체메뉴(번호))
                Cursor = Cursors.Arrow
        End Select

    End Sub
    ''' <summary>
    ''' Icon buttons whose Tag holds the menu number; index i matches entry i of aftm in the hit
    ''' test in F즐겨찾기아이콘_MouseMove.
    ''' </summary>
    Private aftl() As System.Windows.Forms.Button

    ''' <summary>
    ''' Items whose Bounds are hit-tested while dragging; only the first aftm.Count buttons are
    ''' scanned against them.
    ''' </summary>
    Private aftm As System.Collections.ArrayList

    Private is끌기중 As Boolean


    ''' <summary>
    ''' Drag handler that moves the sender so the grab point (n잡기위치X, n잡기위치Y) stays under the cursor. It
    ''' then looks for the first other icon under the pointer, shades it LightGray, and records its
    ''' tag in n놓을아이콘태그 as the drop target.
    ''' </summary>
    Private Sub F즐겨찾기아이콘_MouseMove(ByVal a As System.Object, ByVal b As System.Windows.Forms.MouseEventArgs) '최대창 아이콘 이동
        Dim i As Integer

        Dim Point_Mouse, 전점2, FormP As Point
        Dim panelWidth As Integer


        If Not DrCode(14436) Then Exit Sub

        If ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        ' Reset on every move so is다른아이콘위 reflects only the latest pointer position.
        is다른아이콘위 = False

        ' is끌기준비 set by a mouse-down arms dragging on the first movement that follows.
        If is끌기준비 = True Then is끌기중 = True


        If is끌기중 = True Then
            a.Location = New Point((a.Location.X + b.X) - n잡기위치X, (a.Location.Y + b.Y) - n잡기위치Y)

            Me.Refresh()

            Point_Mouse = PointToClient(System.Windows.Forms.Control.MousePosition)

            panelWidth = 0

            If pn내비.Visible = True Then panelWidth = pn내비.Width + Splitter1.Width


            ' With the nav panel 200 wide, the splitter 3 wide, pointer X 500, b.X 10 and n잡기위치X 10,
            ' FormP.X = 500+10-10-203 = 297, which is in the icons' own coordinates.
            FormP = New Point(Point_Mouse.X + b.X - n잡기위치X - panelWidth, Point_Mouse.Y + b.Y - n잡기위치Y)

            전점2 = New Point(a.Left, a.Top)


            ' -1 means no target was found; F즐겨찾기아이콘_MouseUp then moves the dragged entry to the end.
            n놓을아이콘태그 = -1


            For i = 0 To al즐겨찾기아이콘쪽번호.Count - 1
                p즐겨찾기메뉴버튼(i).BackColor = Color.Transparent
            Next


            For i = 0 To al즐겨찾기아이콘쪽번호.Count - 1
                ' Skips the dragged icon itself, whose tag is n끄는아이콘태그.
                If n끄는아이콘태그 <> p즐겨찾기메뉴버튼(i).Tag Then
                    If p즐겨찾기메뉴버튼(i).Bounds.Contains(FormP) Then

                        '아이콘 영역표시
                        p즐겨찾기메뉴버튼(i).BackColor = Color.LightGray
                        n놓을아이콘태그 = p즐겨찾기메뉴버튼(i).Tag

                        is다른아이콘위 = True

                        Exit For
                    End If


                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Drop handler that ends the drag, hides every button, and reorders x즐겨찾기목록 when a target was
    ''' hit. It then rebuilds the icons from x즐겨찾기목록, saves them, and rearranges them; that last part
    ''' runs even when nothing moved.
    ''' </summary>
    Private Sub F즐겨찾기아이콘_MouseUp(ByVal a As System.Object, ByVal b As System.EventArgs)
        Dim i As Integer


        If Not DrCode(14440) Then Exit Sub

        If ctm즐겨찾기이동잠금.Checked = True Then Exit Sub


        is끌기중 = False
        is끌기준비 = False

        For i = 0 To p즐겨찾기메뉴버튼.Length - 1
            p즐겨찾기메뉴버튼(i).Visible = False
        Next

        If is다른아이콘위 = True Then '즐겨찾기 메뉴간 이동 합치기

            Dim 문자10, 문자3, 현재10 As String
            Dim ls As Integer

            현재10 = x즐겨찾기목록

            문자10 = drSTR(n놓을아이콘태그, 3)
            문자3 = drSTR(n끄는아이콘태그, 3)


            ' n놓을아이콘태그 is also -1 when the target is the icon tagged -1 (the weather button in F즐겨찾기아이콘_Click),
            ' so dropping there appends as well.
            If n놓을아이콘태그 = -1 Then

                현재10 = STRT(현재10, 문자3, "")
                현재10 = 현재10 & 문자3

                x즐겨찾기목록 = 현재10


            Else


                '문자10 위치를 찾고
                ls = drAT(문자10, 현재10, False)

                If ls > 0 Then
                    현재10 = STRT(현재10, 문자3, "")

                    '문자10 위치를 찾고
                    ls = drAT(문자10, 현재10, False)


                    ' Inserts the dragged entry before the target. For example, "001002003" with
                    ' 003 dropped on 001 becomes "001002", then ls = 1, then "003001002". The
                    ' large length simply takes the rest of the string.
                    x즐겨찾기목록 = SUBS(현재10, 1, ls - 1) & 문자3 & SUBS(현재10, ls, 10000000)

                End If

            End If


        End If

        F즐겨찾기생성(x즐겨찾기목록)

        save_cfg즐겨찾기()
        F즐겨찾기_아이콘재배열()

    End Sub
    ''' <summary>
    ''' n잡기위치X and n잡기위치Y are the grab offset inside the dragged button; n끄는아이콘태그 is the dragged button's
    ''' tag.
    ''' </summary>
    Private n잡기위치X, n잡기위치Y, n끄는아이콘태그 As Integer

    Private Sub afxw(ByVal a As System.Object, ByVal b As System.EventArgs)
        ' Layout is redone only once is지역목록완료 is set.
        If is지역목록완료 Then F즐겨찾기제목배치()
    End Sub

    Private Sub Splitter1_SplitterMoved(ByVal a As System.Object, ByVal b As System.Windows.Forms.SplitterEventArgs) Handles Splitter1.SplitterMoved
        If is지역목록완료 Then F즐겨찾기제목배치()
    End Sub



    ''' <summary>
    ''' n놓을아이콘태그 is the drop target's tag during a drag; n선택아이콘태그 is the icon that the rename and delete
    ''' commands act on.
    ''' </summary>
    Private n놓을아이콘태그, n선택아이콘태그 As Integer



    Private Sub ctm즐겨찾기아이콘1개삭제_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm즐겨찾기아이콘1개삭제.Click
        Dim 즐겨찾기 As String

        If ctm즐겨찾기이동잠금.Checked = True Then Exit Sub


        즐겨찾기 = STRT(x즐겨찾기목록, drSTR(n선택아이콘태그, 3), "")

        즐겨찾기 = StrIF(즐겨찾기.Length = 0, DrCode(2749868), 즐겨찾기)

        F즐겨찾기생성(즐겨찾기)

        save_cfg즐겨찾기()
        F즐겨찾기_아이콘재배열()

        F즐겨찾기제목배치()

    End Sub

    ''' <summary>
    ''' Renames one icon by asking for a new name, which starts as the current one. It then rewrites
    ''' the whole name setting: every name in al전체메뉴 order, each followed by a DrCode suffix, with
    ''' only entry n선택아이콘태그 replaced.
    ''' </summary>
    Private Sub ctm즐겨찾기아이콘이름변경_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm즐겨찾기아이콘이름변경.Click
        If Not DrCode(14444) Then Exit Sub

        If ctm즐겨찾기이동잠금.Checked = True Then Exit Sub

        If n선택아이콘태그 < 0 Then Exit Sub

        Dim sx, 새이름 As String
        Dim i As Integer

        새이름 = aftx(n선택아이콘태그)

        새이름 = InputBox(DrCode(2749874), 새이름, 새이름)

        ' InputBox returns an empty string on Cancel, so Cancel and a blank name both leave the
        ' names unchanged.
        If 새이름.Trim.Length = 0 Then Exit Sub


        sx = ""
        For i = 0 To al전체메뉴.Length - 1
            If i = n선택아이콘태그 Then
                sx = sx & 새이름 & DrCode(2749914)
            Else
                sx = sx & aftx(i) & DrCode(2749920)
            End If
        Next


        cfg(DrCode(2749926), sx)

        F즐겨찾기_아이콘재배열()

        F즐겨찾기제목배치()

    End Sub
    ''' <summary>
    ''' Display names indexed in parallel with al전체메뉴.
    ''' </summary>
    Private aftx() As String


    ''' <summary>
    ''' Toggles drag-to-move mode and shows or hides the finish button with it. Nothing happens
    ''' before icons exist.
    ''' </summary>
    Private Sub ctm즐겨찾기메뉴이동드래그_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm즐겨찾기메뉴이동드래그.Click

        If p즐겨찾기메뉴버튼(0) Is Nothing = True Then Exit Sub

        If ctm즐겨찾기메뉴이동드래그.Checked = True Then
            ctm즐겨찾기메뉴이동드래그.Checked = False
            bt즐겨찾기이동끝.Visible = False
        Else
            ctm즐겨찾기메뉴이동드래그.Checked = True
            bt즐겨찾기이동끝.Visible = True
            bt즐겨찾기이동끝.BringToFront()
        End If

    End Sub

    Private Sub bt즐겨찾기이동끝_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt즐겨찾기이동끝.Click
        ctm즐겨찾기메뉴이동드래그.Checked = False
        bt즐겨찾기이동끝.Visible = False
    End Sub


    Private afub As C달력

    ''' <summary>
    ''' Switches to the MDI layout. Both forms save their environment before FORM is set to 0, then
    ''' the style is applied, the main form is readjusted, and only the first of the three layout
    ''' menu items is ticked.
    ''' </summary>
    Public Sub ctm메뉴스타일_표준메뉴MDI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메뉴스타일_표준메뉴MDI.Click

        Cursor = Cursors.WaitCursor
        F환경저장()


        config.n메인폼.F환경저장()

        cfg("FORM", 0) '표준메뉴 mdi

        F메뉴스타일적용()

        F메뉴스타일_표준()


        config.n메인폼.F폼조정Main()


        config.n메인폼.ctm메인화면전환0.Checked = True
        config.n메인폼.ctm메인화면전환1.Checked = False
        config.n메인폼.ctm메인화면전환2.Checked = False


        Cursor = Cursors.Arrow


    End Sub
    Public Sub ctm메뉴스타일_표준메뉴넓은독립창_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메뉴스타일_표준메뉴넓은독립창.Click
        If DrCode(14448) Then Exit Sub


        Dim ls As String = ""


        ' CountForm fills ls with the open windows; switching is refused while any are open. The
        ' MDI switch has no such check.
        If config.n메인폼.CountForm(ls) Then
            MsgBox(DrCode(2749964) & ls, MsgBoxStyle.Information, DrCode(2750034))
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor
        F환경저장()


        config.n메인폼.F환경저장()

        cfg("FORM", 1) '표준메뉴 넓은독립창


        F메뉴스타일적용()

        F메뉴스타일_표준()


        config.n메인폼.F폼조정Main()


        config.n메인폼.ctm메인화면전환0.Checked = False
        config.n메인폼.ctm메인화면전환1.Checked = True
        config.n메인폼.ctm메인화면전환2.Checked = False

        Cursor = Cursors.Arrow

    End Sub
    Public Sub ctm메뉴스타일_간편메뉴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm메뉴스타일_간편메뉴.Click
        If DrCode(14452) Then Exit Sub


        Dim ls As String = ""


        If config.n메인폼.CountForm(ls) Then
            MsgBox(DrCode(2750068) & ls, MsgBoxStyle.Information, DrCode(2750138))
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor


        F환경저장()

        config.n메인폼.F환경저장()

        cfg("FORM", 2) '간편메뉴


        F메뉴스타일적용()


        F메뉴스타일_간편()


        config.n메인폼.F폼조정Main()


        config.n메인폼.ctm메인화면전환0.Checked = False
        config.n메인폼.ctm메인화면전환1.Checked = False
        config.n메인폼.ctm메인화면전환2.Checked = True

        Cursor = Cursors.Arrow


    End Sub


    ''' <summary>
    ''' Applies the standard layout. A numeric setting decides whether the window-related menus on
    ''' the main form are shown. When another setting reads 0, the form is maximised and 최대화면으로시작 is
    ''' set to 1.
    ''' </summary>
    Public Sub F메뉴스타일_표준()
        Dim 전Main As Main


        If Not DrCode(14456) Then Exit Sub


        전Main = config.n메인폼


        If cfg숫자(DrCode(2750172), DrCode(2750188), "") = 0 Then
            전Main.Menu창.Visible = True
            전Main.Menu열린창목록.Visible = True
            전Main.Menu현재창즐겨찾기추가.Visible = True
        Else
            전Main.Menu창.Visible = False
            전Main.Menu열린창목록.Visible = False
            전Main.Menu현재창즐겨찾기추가.Visible = False
        End If


        F메인로고_이미지()

        OnOff컨트롤()

        read현재날씨(False)

        If cfg숫자(DrCode(2750194), DrCode(2750214), "") = 0 Then
            전Main.WindowState = FormWindowState.Maximized

            cfg("최대화면으로시작", 1)

        End If

        전Main = Nothing

    End Sub


    ''' <summary>
    ''' Applies the simple layout. It forces the icon-related checks on, turns weather, exchange,
    ''' favourites menu and pinning off, and saves the pinned state. It hides the window menus and
    ''' puts the form in Normal state.
    ''' </summary>
    Public Sub F메뉴스타일_간편()
        Dim 전Main As Main

        If Not DrCode(14460) Then Exit Sub


        전Main = config.n메인폼


        ctm날씨정보표시.Checked = False
        ctm환율정보표시.Checked = False

        ctm메인메뉴간단표시.Checked = True
        ctm즐겨찾기아이콘표시.Checked = True
        ctm아이콘메뉴.Checked = True


        ctm최대화면으로시작.Checked = False

        ctm즐겨찾기메뉴표시.Checked = False

        ctm즐겨찾기고정.Checked = False

        cfg(DrCode(2750240), StrIF(ctm즐겨찾기고정.Checked, DrCode(2750262), DrCode(2750268)))

        전Main.Menu창.Visible = False
        전Main.Menu열린창목록.Visible = False
        전Main.Menu현재창즐겨찾기추가.Visible = False


        전Main.WindowState = FormWindowState.Normal

        F메인로고_이미지()

        OnOff컨트롤()

        read현재날씨(False)


        ' Only when this setting reads 0 is the form sized to 639 by 468, after which 간단메뉴로시작 is
        ' set to 1.
        If cfg숫자(DrCode(2750274), DrCode(2750294), "") = 0 Then
            전Main.Width = 639
            전Main.Height = 468

            cfg("간단메뉴로시작", 1)

        End If

        전Main = Nothing

    End Sub

    ''' <summary>
    ''' Chooses the logo. For paying VIP users a setting of 1 keeps the current image. When
    ''' favourite icons are shown the logo is cleared. Otherwise colour 1 gives white, 3 gives blue,
    ''' and 2 or any other value gives black.
    ''' </summary>
    Public Sub F메인로고_이미지()
        Dim 색상 As Decimal

        If DrCode(14464) Then Exit Sub


        If VIP유료(False) Then
            If cfg숫자(DrCode(2750320), DrCode(2750342), "") = 1 Then Exit Sub
        End If


        If ctm즐겨찾기아이콘표시.Checked = True Then
            pb메인.Image = Nothing

        Else
            색상 = cfg숫자(DrCode(2750348), DrCode(2750370), "")

            If 색상 = 1 Then
                pb메인.Image = New Bitmap(My.Resources.logo_white2019)
            ElseIf 색상 = 2 Then
                pb메인.Image = New Bitmap(My.Resources.logo_black2019)
            ElseIf 색상 = 3 Then
                pb메인.Image = New Bitmap(My.Resources.logo_blue2019)
            Else
                pb메인.Image = New Bitmap(My.Resources.logo_black2019)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Each of these toggles only flips its own check; OnOff컨트롤 then applies all the display
    ''' options together.
    ''' </summary>
    Private Sub ctm메인메뉴간단표시_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm메인메뉴간단표시.Click
        ctm메인메뉴간단표시.Checked = Not ctm메인메뉴간단표시.Checked

        OnOff컨트롤()
    End Sub

    Private Sub ctm메인화면항상보이기_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm메인화면항상보이기.Click
        ctm메인화면항상보이기.Checked = Not ctm메인화면항상보이기.Checked

        OnOff컨트롤()
    End Sub

    Private Sub ctm메인화면최대최소화방지_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm메인화면최대최소화방지.Click
        ctm메인화면최대최소화방지.Checked = Not ctm메인화면최대최소화방지.Checked

        OnOff컨트롤()
    End Sub

    Private Sub ctm아이콘메뉴필수항목만_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm아이콘메뉴필수항목만.Click
        ctm아이콘메뉴필수항목만.Checked = Not ctm아이콘메뉴필수항목만.Checked

        OnOff컨트롤()
    End Sub

    Private Sub pn즐겨찾기하단광고_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles pn즐겨찾기하단광고.Click

        System.Diagnostics.Process.Start(DrCode(2750376), DrCode(2750404))
    End Sub

    Private Sub ctm즐겨찾기이동잠금_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm즐겨찾기이동잠금.Click
        ctm즐겨찾기이동잠금.Checked = Not ctm즐겨찾기이동잠금.Checked

        OnOff컨트롤()
    End Sub


    ''' <summary>
    ''' Shared handler for the four background items; the clicked item's Tag is stored as the colour
    ''' number.
    ''' </summary>
    Private Sub ctm바탕색변경_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm바탕색변경0.Click, _
ctm바탕색변경1.Click, ctm바탕색변경2.Click, ctm바탕색변경3.Click


        If DrCode(14468) Then Exit Sub

        cfg("바탕변경", a.Tag)


        ctm바탕색변경0.Checked = False
        ctm바탕색변경1.Checked = False
        ctm바탕색변경2.Checked = False
        ctm바탕색변경3.Checked = False

        Dim 색상 As Decimal

        색상 = cfg숫자(DrCode(2750496), DrCode(2750518), "")

        If 색상 = 1 Then
            ctm바탕색변경1.Checked = True
        ElseIf 색상 = 2 Then
            ctm바탕색변경2.Checked = True
        ElseIf 색상 = 3 Then
            ctm바탕색변경3.Checked = True
        Else
            ctm바탕색변경0.Checked = True
        End If


        F로고_이미지변경()

        ' The calendar, when one exists, takes bt날씨's colour as its cell background and is redrawn
        ' for today.
        If afub IsNot Nothing Then
            afub.color셀바탕색 = bt날씨.BackColor

            afub.F달력표시(Today, True, False)

        End If

    End Sub

End Class
