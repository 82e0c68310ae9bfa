Imports dznet
Imports dznet.dou
Imports FarPoint.Win.Spread

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by F정리 when it finds and deletes the marker file under XDIR; it is only ever set to True
    ''' here, never reset.
    ''' </summary>
    Dim _프로그램이미종료된경우 As Boolean
    ''' <summary>
    ''' F정리 always clears this flag to False.
    ''' </summary>
    Dim _변경중인데이터가존재함 As Boolean

    ''' <summary>
    ''' Returns True when at least one MDI child of n메인폼 adds its caption to the list. The list is
    ''' passed back through the ByRef argument as the captions joined with a separator literal. For
    ''' example, two open children titled A and B yield "A" &amp; sep &amp; "B" &amp; sep and True.
    ''' </summary>
    Function CountForm(Optional ByRef c열린창이름 As String = "") As Boolean

        Dim af As Form
        ' Cleared before the loop so a caller who passes a variable gets only the current list,
        ' not text left from an earlier call.
        c열린창이름 = ""
        ' Enumerates n메인폼's children rather than Me's, so the result depends on what n메인폼 refers
        ' to when this is called.
        For Each af In n메인폼.MdiChildren

            If af IsNot Nothing AndAlso af.Name.ToUpper <> "O268NjgLenOE" Then
                c열린창이름 += (af.Text & "Pbc=")
            End If
        Next

        ' Any appended caption makes the string non-empty, even an empty caption, because the
        ' separator is always added.
        If c열린창이름.Length > 0 Then
            Return True
        End If

        Return False
    End Function

#Region "윈도우 메뉴"

    Private Sub win1024_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win1024.Click

        ' Leaves the maximized or minimized state first so the fixed width and height below are
        ' what the window shows.
        Me.WindowState = FormWindowState.Normal

        Me.Width = 1024
        Me.Height = 750
    End Sub

    ''' <summary>
    ''' Sizes and shows or hides the logo form inside the client area. Three things decide it: the
    ''' REDRAW setting, whether child windows are open, and the KEEPLOGO setting. win모든창닫기_Click and
    ''' F메인창조정 call it after the set of windows changes.
    ''' </summary>
    Public Sub MainMdi창조정()

        ' Nothing can be sized before the logo form exists, so an early call is a no-op.
        If n메인로고폼 Is Nothing Then Exit Sub
        ' With REDRAW set to 1, or with no child window open, the logo form always fills the
        ' client area (Else branch).
        If cfg숫자("REDRAW") <> 1 AndAlso CountForm() Then
            ' `And` does not short-circuit, so pn내비.Visible is read even when the KEEPLOGO
            ' comparison already decides the result.
            If Not (cfgRead("KEEPLOGO", "", "") = "Ym80eDoydjo1dUc4N3g=") And n메인로고폼.pn내비.Visible Then
                n메인로고폼.Visible = True
                ' The logo form narrows to the navigation panel's width. Its height is the client
                ' height minus the menu strip, the toolbar when visible, and 27 more pixels. For
                ' example, 700 - 24 - 40 - 27 gives 609.
                n메인로고폼.Size = New Size(n메인로고폼.pn내비.Width, Me.ClientSize.Height - MainMenuStrip.Height - IntIF(ToolStrip2019.Visible, ToolStrip2019.Height, 0) - 27)
            Else
                n메인로고폼.Visible = False
            End If
        Else
            n메인로고폼.Visible = True
            ' Full client width less 5 pixels, with the same height rule as above. With the
            ' toolbar hidden, its height is not subtracted.
            n메인로고폼.Size = New Size(Me.ClientSize.Width - 5, Me.ClientSize.Height - MainMenuStrip.Height - IntIF(ToolStrip2019.Visible, ToolStrip2019.Height, 0) - 27)
        End If
    End Sub

    Private Sub win1366_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win1366.Click

        Me.WindowState = FormWindowState.Normal

        Me.Width = 1366
        Me.Height = 750
    End Sub

    Private Sub win600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win600.Click

        Me.WindowState = FormWindowState.Normal

        Me.Width = 1024
        Me.Height = 582
    End Sub

    Private Sub win800_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win800.Click
        Me.WindowState = FormWindowState.Normal

        Me.Width = 1280
        Me.Height = 782
    End Sub

#End Region

    Private Sub Menu아이콘_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu아이콘.Click

        ' Only lines up minimized children; windows in the normal state are not moved.
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub Menu수직_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu수직.Click

        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub Menu수평_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu수평.Click

        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    ''' <summary>
    ''' Closes every MDI child, then every live form in al독립폼, then refits the logo form because the
    ''' open-window count has changed.
    ''' </summary>
    Private Sub win모든창닫기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win모든창닫기.Click

        Me.Cursor = Cursors.WaitCursor

        Dim childForm As Form

        For Each childForm In Me.MdiChildren
            '2013 업체가 현재창을 한꺼번에 닫으면 튕기는 문제 수정
            If childForm.Name.ToUpper <> "O268NjgLenOE" AndAlso childForm IsNot Nothing Then
                childForm.Close()
            End If
        Next

        ' Each entry of al독립폼 holds its form at index 0. Forms already disposed are skipped,
        ' because closing them again would throw.
        For 열 As Integer = 0 To al독립폼.Count - 1
            childForm = al독립폼(열)(0)
            If Not childForm.IsDisposed Then childForm.Close()
        Next

        ' Must run after the closes, since MainMdi창조정 decides the layout through CountForm.
        MainMdi창조정()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Restores every MDI child and every live form in al독립폼 to the normal state, focusing each in
    ''' turn. The last one focused therefore ends up active.
    ''' </summary>
    Private Sub win모든창보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win모든창보기.Click

        '커서변경
        Me.Cursor = Cursors.WaitCursor

        Dim childForm As Form
        Dim af As Form = Me.ActiveMdiChild
        ' The active child is restored first, before the loop restores the others.
        If af IsNot Nothing Then af.WindowState = FormWindowState.Normal

        For Each childForm In Me.MdiChildren

            If childForm IsNot Nothing Then
                childForm.WindowState = FormWindowState.Normal

                If childForm.Name.ToUpper <> "O268NjgLenOE" Then
                    childForm.Focus()
                End If
            End If
        Next

        For 열 As Integer = 0 To al독립폼.Count - 1
            childForm = al독립폼(열)(0)
            If Not childForm.IsDisposed Then
                childForm.WindowState = FormWindowState.Normal

                If childForm.Name.ToUpper <> "O268NjgLenOE" Then
                    childForm.Focus()
                End If
            End If
        Next

        '커서원복
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Minimizes and focuses every child except the one matching the compared name, which is kept
    ''' in the normal state. The same rule is applied to the live forms in al독립폼.
    ''' </summary>
    Private Sub win모든창감추기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win모든창감추기.Click

        '커서변경
        Me.Cursor = Cursors.WaitCursor

        Dim childForm As Form
        For Each childForm In Me.MdiChildren

            If childForm IsNot Nothing Then
                If childForm.Name.ToUpper = "O268NjgLenOE" Then
                    childForm.WindowState = FormWindowState.Normal
                Else
                    childForm.WindowState = FormWindowState.Minimized
                    childForm.Focus()
                End If
            End If
        Next

        For 열 As Integer = 0 To al독립폼.Count - 1
            childForm = al독립폼(열)(0)
            If Not childForm.IsDisposed Then
                If childForm.Name.ToUpper = "O268NjgLenOE" Then
                    childForm.WindowState = FormWindowState.Normal
                Else
                    childForm.WindowState = FormWindowState.Minimized
                    childForm.Focus()
                End If
            End If
        Next

        '커서원복
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub win계단식정렬기본크기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win계단식정렬기본크기.Click

        Me.창조정("기본")
    End Sub

    Private Sub win계단식정렬_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win계단식정렬.Click

        Me.창조정("줄임")
    End Sub

    Private Sub win맨위로정렬기본크기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles win맨위로정렬기본크기.Click

        Me.창조정("맨위")
    End Sub

    ''' <summary>
    ''' Restores each child to normal and places it according to the case chosen by `a`. When no
    ''' case matches, the Select does nothing, but each child is still restored, focused and counted
    ''' toward the offset.
    ''' </summary>
    Private Sub 창조정(ByVal a As String)

        '커서변경
        Me.Cursor = Cursors.WaitCursor

        ' 높이 is computed from n메인폼's height but is not read anywhere below.
        Dim 높이 As Integer = n메인폼.Height - 168
        Dim 왼쪽 As Integer = 0
        Dim 위쪽 As Integer = 0

        Dim activeForm As Form = Me.ActiveMdiChild
        If activeForm IsNot Nothing Then activeForm.WindowState = FormWindowState.Normal

        Dim childForm As Form
        For Each childForm In Me.MdiChildren

            If childForm IsNot Nothing Then
                childForm.WindowState = FormWindowState.Normal

                If childForm.Name.ToUpper <> "O268NjgLenOE" Then
                    Select Case a
                        ' Cascade case: fixed-single borders are only moved, while other forms
                        ' also go through F폼조정_독립 with a 990 by 600 size.
                        Case "PTsiPQ=="
                            If childForm.FormBorderStyle = FormBorderStyle.FixedSingle Then
                                childForm.Top = 위쪽
                                childForm.Left = 왼쪽
                            Else
                                F폼조정_독립(childForm, 위쪽, 왼쪽, 990, 600, False)
                            End If
                        ' Moves the form to the running offset without resizing it.
                        Case "HjwmODc5"
                            childForm.Top = 위쪽
                            childForm.Left = 왼쪽
                        ' Stacks every form at the top-left corner instead of cascading; the
                        ' offset still grows but is not used here.
                        Case "KDk4NTAnNjQ="
                            If childForm.FormBorderStyle = FormBorderStyle.FixedSingle Then
                                childForm.Top = 0
                                childForm.Left = 0
                            Else
                                F폼조정_독립(childForm, 0, 0, 990, 600, False)
                            End If
                    End Select

                    childForm.Focus()
                    위쪽 += 25
                End If
            End If
        Next

        ' 위쪽 is not reset, so the independent forms continue the cascade below the last MDI child.
        For 열 As Integer = 0 To al독립폼.Count - 1
            childForm = al독립폼(열)(0)

            If Not childForm.IsDisposed Then
                childForm.WindowState = FormWindowState.Normal

                If childForm.Name.ToUpper <> "O268NjgLenOE" Then
                    Select Case a
                        Case "PTsiPQ=="
                            If childForm.FormBorderStyle = FormBorderStyle.FixedSingle Then
                                childForm.Top = 위쪽
                                childForm.Left = 왼쪽
                            Else
                                F폼조정_독립(childForm, 위쪽, 왼쪽, 990, 600, False)
                            End If
                        Case "HjwmODc5"
                            childForm.Top = 위쪽
                            childForm.Left = 왼쪽
                        Case "KDk4NTAnNjQ="
                            If childForm.FormBorderStyle = FormBorderStyle.FixedSingle Then
                                childForm.Top = 0
                                childForm.Left = 0
                            Else
                                F폼조정_독립(childForm, 0, 0, 990, 600, False)
                            End If
                    End Select

                    childForm.Focus()
                    위쪽 += 25
                End If
            End If
        Next

        '커서원복
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gate for the bookmark icon update; while it is False the handler returns at once.
    ''' </summary>
    Dim f현재창즐겨찾기 As Boolean
    ''' <summary>
    ''' Shows whether the active child is already in the favourites grid. The child's Tag is looked
    ''' up in column 0 of the logo form's grid, and the result picks the icon and tooltip.
    ''' </summary>
    Private Sub F현재창즐겨찾기아이콘표시(sender As Object, e As EventArgs)
        '창클릭에따라서 아이콘(등록,등록취소)이미지
        If f현재창즐겨찾기 = False Then Exit Sub

        Dim childForm As Form = Me.ActiveMdiChild
        ' A child without a non-blank Tag cannot be matched against the grid, so it gets the
        ' neutral icon instead.
        If childForm IsNot Nothing AndAlso childForm.Tag IsNot Nothing AndAlso childForm.Name.ToUpper <> "O268NjgLenOE" AndAlso childForm.Tag.ToString.Trim <> "" Then

            Dim 행 As Integer = FSCAN(n메인로고폼.fp즐겨찾기, childForm.Tag.ToString, 0, False, 0)
            ' -1 from FSCAN is handled as "not in favourites", which offers the add icon. Any
            ' other row offers the registered icon.
            If 행 = -1 Then
                Me.Menu현재창즐겨찾기추가.Image = My.Resources.ResourceManager.GetObject("addbookmark_icon")
                Me.Menu현재창즐겨찾기추가.ToolTipText = "oLsbzwrytj=="
            Else
                Me.Menu현재창즐겨찾기추가.Image = My.Resources.ResourceManager.GetObject("bluebookmark")
                Me.Menu현재창즐겨찾기추가.ToolTipText = "oLsbzwrytqfR8gve"
            End If
        Else
            Me.Menu현재창즐겨찾기추가.Image = My.Resources.ResourceManager.GetObject("noBookmark")
        End If
        ' Hides this form's own grid, not the one in the logo form that was searched.
        fp즐겨찾기.Visible = False
    End Sub

    Private Sub F메인창조정(sender As Object, e As EventArgs)
        MainMdi창조정()
    End Sub

    ''' <summary>
    ''' Runs the wake-up refresh once per enable. The timer disables itself first, so later ticks do
    ''' nothing until something enables it again.
    ''' </summary>
    Private Sub tm파워모드_Tick(sender As Object, e As EventArgs) Handles tm파워모드.Tick
        tm파워모드.Enabled = False
        x절전모드 = False
        F시계동기화(False, True)
        F권한검사()
        ' Automatic logout is re-armed only when the configured minutes are between 1 and 999.
        ' Zero or out-of-range values leave it off.
        If cfgLOGOUT_MIN >= 1 AndAlso cfgLOGOUT_MIN <= 999 Then F자동로그아웃가능()
        '위젯 (통화관리화면,메인달력화면)
        x메인달력갱신요청 = True
        x통화관리창달력갱신요청 = True
    End Sub

    Private Sub F정리()

        ' Existence is checked first because File.Delete on a missing directory path would throw.
        If System.IO.File.Exists(XDIR & "JICtJ0E8OCdFOjs4RTw4Ljo8JyU8RCc7") Then
            System.IO.File.Delete(XDIR & "JICtJ0E8OCdFOjs4RTw4Ljo8JyU8RCc7")
            _프로그램이미종료된경우 = True
        End If
        _변경중인데이터가존재함 = False
    End Sub

#Region "메인메뉴(2019)"

    Private Sub ctm메인화면전환0_Click(sender As Object, e As EventArgs) Handles ctm메인화면전환0.Click
        ' The three menu-style switches are handed to the logo form's own handlers, passing the
        ' same sender and event arguments.
        n메인로고폼.ctm메뉴스타일_표준메뉴MDI_Click(sender, e)
    End Sub
    Private Sub ctm메인화면전환1_Click(sender As Object, e As EventArgs) Handles ctm메인화면전환1.Click
        n메인로고폼.ctm메뉴스타일_표준메뉴넓은독립창_Click(sender, e)
    End Sub
    Private Sub ctm메인화면전환2_Click(sender As Object, e As EventArgs) Handles ctm메인화면전환2.Click
        n메인로고폼.ctm메뉴스타일_간편메뉴_Click(sender, e)
    End Sub
    Private Sub StatusBar1_Click(sender As Object, e As EventArgs) Handles StatusBar1.Click
        ' Refreshes the bottom-right banner before showing the modal banner information dialog.
        n메인로고폼.Thread우하단배너()

        '배너로고에 대한 정보창
        Using 로고정보 = New LOGOinfo
            로고정보.ShowDialog()
        End Using

    End Sub
    Private Sub bt전체입력_Click(sender As Object, e As EventArgs) Handles bt전체입력.Click
        ' In the MAINWORK mode matching this literal, the first entry screen is used. Otherwise
        ' the index comes from a config number, converted with CInt.
        If MAINWORK = "JTJRNHA48g1FUTFZUS==" Then
            MainMenuSender(SUB전표입력(0))
        Else
            MainMenuSender(SUB전표입력(CInt(cfg숫자("BUY5034_TRB히든기능숨김"))))
        End If
    End Sub
    Private Sub bt매출_Click(sender As Object, e As EventArgs) Handles bt매출.Click
        ' The setting picks the sales statement screen. For example, 1 opens index 0, 2 opens 18,
        ' 3 opens 17, and 0 or any other value opens 2.
        Select Case cfg숫자("매출명세표사용")
            Case 1
                MainMenuSender(SUB거래명세표(0))

            Case 2
                MainMenuSender(SUB거래명세표(18))
            Case 3
                MainMenuSender(SUB거래명세표(17))
            Case Else
                MainMenuSender(SUB거래명세표(2))
        End Select

    End Sub

    Private Sub bt매입_Click(sender As Object, e As EventArgs) Handles bt매입.Click
        ' 1 opens index 1, 2 opens 19, and anything else falls back to index 3.
        Select Case cfg숫자("매입명세표사용")
            Case 1
                MainMenuSender(SUB거래명세표(1))
            Case 2
                MainMenuSender(SUB거래명세표(19))
            Case Else
                MainMenuSender(SUB거래명세표(3))
        End Select
    End Sub

    Private Sub bt견적_Click(sender As Object, e As EventArgs) Handles bt견적.Click
        ' In the MAINWORK mode matching this literal, the quote setting is ignored and index 5 is
        ' always used.
        If MAINWORK = "M0NyYllzfwdACw==" Then
            MainMenuSender(SUB거래명세표(5))
        Else
            Select Case cfg숫자("견적서사용")
                Case 1
                    MainMenuSender(SUB거래명세표(6))
                Case 2
                    MainMenuSender(SUB거래명세표(7))
                Case Else
                    MainMenuSender(SUB거래명세표(5))
            End Select
        End If
    End Sub

    Private Sub bt거래처_Click(sender As Object, e As EventArgs) Handles bt거래처.Click
        MainMenuSender(MEMMENU(0))
    End Sub

    Private Sub bt품목_Click(sender As Object, e As EventArgs) Handles bt품목.Click
        '품목메뉴 클릭
        If cfgITEMMENU = 1 Then
            MainMenuSender(JAJEMENU(0))
        Else
            MainMenuSender(JAJEMENU(1))
        End If
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if attached elsewhere.
    ''' </summary>
    Private Sub bt기초자료_Click(sender As Object, e As EventArgs)
        '기초자료 동일 메뉴 따로없음.
        MainMenuSender(EMMENU(0))
    End Sub

    Private Sub bt계산서_Click(sender As Object, e As EventArgs) Handles bt계산서.Click
        If MAINWORK = "PVJdQFxVWRhGWw==" Then
            MainMenuSender(SUB세금계산서(0))

        Else

            MainMenuSender(SUB세금계산서(0))
        End If
    End Sub

    Private Sub bt거래장_Click(sender As Object, e As EventArgs) Handles bt거래장.Click

        MainMenuSender(WONMENU(0))

    End Sub

    Private Sub bt미수장_Click(sender As Object, e As EventArgs) Handles bt미수장.Click

        ' The MAINWORK mode picks PANMENU index 2 or 7.
        If MAINWORK = "JTxzyWzLXRZ0ZA==" Then
            MainMenuSender(PANMENU(2))

        Else
            MainMenuSender(PANMENU(7))
        End If

    End Sub

    Private Sub bt품목장_Click(sender As Object, e As EventArgs) Handles bt품목장.Click

        ' The MAINWORK mode picks WONMENU index 1 or 2.
        If MAINWORK = "JTdJ8OZN9TY=" Then
            MainMenuSender(WONMENU(1))

        Else
            MainMenuSender(WONMENU(2))

        End If

    End Sub

    Private Sub bt수불장_Click(sender As Object, e As EventArgs) Handles bt수불장.Click

        ' The MAINWORK mode picks JAJEMENU index 3 or 5.
        If MAINWORK = "JTx761B88w==" Then
            MainMenuSender(JAJEMENU(3))

        Else
            MainMenuSender(JAJEMENU(5))
        End If

    End Sub

    Private Sub bt환경_Click(sender As Object, e As EventArgs) Handles bt환경.Click
        MainMenuSender(UTILMENU(4))
    End Sub

    Private Sub bt응급_Click(sender As Object, e As EventArgs)
        ' Clock synchronisation runs before the dialog opens, and the SOS flag must be set before
        ' ShowDialog for the dialog to see it.
        F시계동기화(False, False)


        Dim misuFORM = New frmMisu

        misuFORM.is응급SOS = True
        misuFORM.ShowDialog()

    End Sub

    Private Sub bt백업_Click(sender As Object, e As EventArgs) Handles bt백업.Click
        ' Several toolbar screens synchronise the clock first, then open the menu entry.
        F시계동기화(False, False)
        MainMenuSender(aFileMenu(0))
    End Sub

    Private Sub bt종료_Click(sender As Object, e As EventArgs) Handles bt종료.Click
        ' Closing the main form also tears down its MDI children.
        Me.Close()
    End Sub

    Private Sub bt일정_Click(sender As Object, e As EventArgs) Handles bt일정.Click
        F시계동기화(False, False)

        ' Opens the schedule by calling the menu executor directly rather than through
        ' MainMenuSender.
        MainMenuExcuterGO("M0NyYllzfwdACw==", "qOa0hDYxMVI=")
    End Sub

    Private Sub bt메신저_Click(sender As Object, e As EventArgs) Handles bt메신저.Click
        F시계동기화(False, False)
        MainMenuSender(UTILMENU(6))

    End Sub

    Private Sub 도움말ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Menu도움말.Click
        MainMenuExcuterGO("HjYmFUBw", "")
    End Sub

    Private Sub F도움말수정증분()
    End Sub

    Private Sub ctm쪽지관리_Click(sender As Object, e As EventArgs) Handles ctm쪽지관리.Click
        ' Opens a new memo window through the independent-form manager, so it does not join the
        ' MDI child list.
        F독립폼관리(New XMEMO, "", False, False)
    End Sub
#End Region


End Class
