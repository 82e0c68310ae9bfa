Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While False, tb검색_TextChanged returns at once, so typing neither shows nor refills the
    ''' search result grid.
    ''' </summary>
    Private afjf As Boolean
    ''' <summary>
    ''' The menu item last right-clicked in Menu판매_MouseUp. It stays tinted PaleTurquoise while the
    ''' confirm dialog is open and gets the Control colour back afterwards.
    ''' </summary>
    Private m우클릭메뉴 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Image chosen in F추억의아이콘 for bt전체입력 and Menu판매2_5 when the voucher icon type setting is 4.
    ''' </summary>
    Private img전표입력아이콘 As System.Drawing.Image
    ''' <summary>
    ''' Toolbar buttons restyled by F추억의아이콘. a도구단추2016, a원래단추그림 and a원래단추글자 are read with the same index i, so
    ''' each needs at least a도구단추.Length entries.
    ''' </summary>
    Private a도구단추() As System.Windows.Forms.ToolStripButton
    Private a도구단추2016() As System.Windows.Forms.ToolStripButton
    Private a원래단추그림(17) As System.Drawing.Image
    Private a원래단추글자(17) As String
    ''' <summary>
    ''' Text placed in tb검색 in grey when the box is left empty. GotFocus, Click and TextChanged
    ''' strip it with util.STRT before they use the box text.
    ''' </summary>
    Private c검색안내문 As String

    ''' <summary>
    ''' Syncs the clock through util.F시계동기화, then runs the menu entry named "TioSeeK뷰어(시세조회) " by
    ''' name. The trailing space is part of that name.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click

        util.F시계동기화(False, False)
        menuGO.MainMenuExcuterGO("TioSeeK뷰어(시세조회) ", "")
        Dim ws = New WS_TioSeek '<========== TioSeek use
    End Sub
    Private Sub bt충전_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt충전.Click

        util.F시계동기화(False, False)
        menuGO.MainMenuExcuterGO("SMS충전하기", "")
    End Sub
    Private Sub ctm날씨와환율_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm날씨와환율.Click

        util.F독립폼관리(New 날씨환율, "", False, False)
    End Sub

    ''' <summary>
    ''' One handler for every listed menu item. Right-clicking toggles the item's text in the
    ''' favourites grid: it asks to add when util.FSCAN returns -1 and asks to delete otherwise.
    ''' Other mouse buttons are ignored, so normal left-click handling of the item is unaffected.
    ''' </summary>
    Private Sub Menu판매_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Menu판매3_1.MouseUp, Menu판매3_2.MouseUp, Menu판매3_3.MouseUp, Menu판매3_4.MouseUp, Menu판매3_5.MouseUp, Menu판매4.MouseUp, Menu판매5_1.MouseUp, Menu판매5_2.MouseUp, Menu판매5_3.MouseUp, Menu판매5_4.MouseUp, Menu판매5_5.MouseUp, Menu판매5_6.MouseUp, Menu판매5_7.MouseUp, Menu판매6_1.MouseUp, Menu판매6_2.MouseUp, Menu판매6_3.MouseUp, Menu판매7_1.MouseUp, Menu판매7_2.MouseUp, Menu판매7_3.MouseUp, Menu판매7_4.MouseUp, Menu판매7_5.MouseUp, Menu판매7_6.MouseUp, Menu판매8.MouseUp, Menu판매9_1.MouseUp, Menu판매9_2.MouseUp, Menu판매9_3.MouseUp, Menu판매9_4.MouseUp, Menu판매9_5.MouseUp, Menu판매9_6.MouseUp, Menu판매9_7.MouseUp, Menu판매9_8.MouseUp, Menu판매9_9.MouseUp, Menu판매9_10.MouseUp, Menu판매9_11.MouseUp, Menu판매9_12.MouseUp, Menu판매9_13.MouseUp, Menu판매9_14.MouseUp, Menu판매10.MouseUp, Menu고객1.MouseUp, Menu고객2.MouseUp, Menu고객3.MouseUp, Menu고객4.MouseUp, Menu고객5_1.MouseUp, Menu고객5_2.MouseUp, Menu고객5_3.MouseUp, Menu고객5_4.MouseUp, Menu고객6_1.MouseUp, Menu고객6_2.MouseUp, Menu고객6_3.MouseUp, Menu고객6_4.MouseUp, Menu고객7.MouseUp, Menu고객8.MouseUp, Menu고객9_1.MouseUp, Menu고객9_2.MouseUp, Menu고객9_3.MouseUp, Menu재고1.MouseUp, Menu재고2.MouseUp, Menu재고3_1.MouseUp, Menu재고3_2.MouseUp, Menu재고3_3.MouseUp, Menu재고3_5.MouseUp, Menu재고4_1.MouseUp, Menu재고4_2.MouseUp, Menu재고4_3.MouseUp, Menu재고5.MouseUp, Menu재고6.MouseUp, Menu재고7.MouseUp, Menu재고8.MouseUp, Menu원장1.MouseUp, Menu원장2_1.MouseUp, Menu원장2_2.MouseUp, Menu원장2_3.MouseUp, Menu원장2_4.MouseUp, Menu원장2_5.MouseUp, Menu원장3.MouseUp, Menu원장4.MouseUp, Menu원장5_1.MouseUp, Menu원장5_2.MouseUp, Menu원장5_3.MouseUp, Menu원장5_4.MouseUp, Menu원장5_5.MouseUp, Menu원장6.MouseUp, Menu원장7.MouseUp, Menu원장8.MouseUp, Menu원장9_1.MouseUp, Menu원장10_1.MouseUp, Menu원장10_2.MouseUp, Menu어음1.MouseUp, Menu어음2.MouseUp, Menu기타1.MouseUp, Menu기타2.MouseUp, Menu기타3.MouseUp, Menu기타4.MouseUp, Menu기타5.MouseUp, Menu기타6.MouseUp, Menu기타7.MouseUp, Menu기타8.MouseUp, Menu기타9.MouseUp, Menu기타10.MouseUp, Menu재고9_1.MouseUp, Menu재고9_2.MouseUp, Menu재고10_1.MouseUp, Menu재고10_2.MouseUp, Menu원장9_2.MouseUp, Menu판매2_1.MouseUp, Menu판매2_2.MouseUp, Menu판매2_3.MouseUp, Menu판매2_4.MouseUp, Menu판매1_1.MouseUp, Menu판매1_2.MouseUp, Menu판매1_3.MouseUp, Menu판매1_4.MouseUp, Menu판매1_5.MouseUp, Menu판매1_6.MouseUp, Menu판매1_7.MouseUp, Menu판매1_8.MouseUp, Menu판매1_9.MouseUp, Menu판매1_10.MouseUp, Menu판매1_11.MouseUp, Menu판매1_12.MouseUp, Menu판매1_13.MouseUp, Menu판매1_14.MouseUp, Menu판매1_15.MouseUp, Menu판매1_16.MouseUp, Menu판매1_17.MouseUp, Menu판매1_18.MouseUp, Menu판매7_7.MouseUp, Menu판매5_8.MouseUp, Menu판매5_9.MouseUp, Menu어음3.MouseUp, Menu어음4.MouseUp, Menu재고4_4.MouseUp, Menu판매1_19.MouseUp, Menu판매1_20.MouseUp, Menu기타6_1.MouseUp, Menu기타6_2.MouseUp, Menu기타6_3.MouseUp, Menu기타6_4.MouseUp, Menu기타6_5.MouseUp, Menu기타6_6.MouseUp, Menu기타6_7.MouseUp, Menu기타6_8.MouseUp, Menu기타6_9.MouseUp, Menu기타6_10.MouseUp, Menu기타6_11.MouseUp, Menu기타6_12.MouseUp, Menu기타6_13.MouseUp, Menu기타6_14.MouseUp, Menu기타6_15.MouseUp, Menu기타6_16.MouseUp, Menu기타6_17.MouseUp, Menu기타6_18.MouseUp, Menu기타6_19.MouseUp, Menu기타6_20.MouseUp, Menu기타6_21.MouseUp, Menu기타6_22.MouseUp, Menu기타6_23.MouseUp, Menu기타6_24.MouseUp, Menu기타6_25.MouseUp, Menu기타6_26.MouseUp, Menu기타6_27.MouseUp, Menu기타6_28.MouseUp, Menu기타6_29.MouseUp, Menu기타6_30.MouseUp, Menu기타6_31.MouseUp, Menu기타6_32.MouseUp, Menu기타6_33.MouseUp, Menu기타5_1.MouseUp, Menu기타5_2.MouseUp, Menu기타5_3.MouseUp, Menu기타5_4.MouseUp, Menu기타5_5.MouseUp, Menu기타5_6.MouseUp, Menu기타5_7.MouseUp, Menu기타5_8.MouseUp, Menu기타5_9.MouseUp, Menu기타5_10.MouseUp, Menu기타5_11.MouseUp, Menu기타5_12.MouseUp, Menu기타5_13.MouseUp, Menu기타5_14.MouseUp, Menu기타5_15.MouseUp, Menu기타5_16.MouseUp, Menu판매7_8.MouseUp, Menu어음5.MouseUp, Menu어음6.MouseUp, Menu판매1_21.MouseUp, Menu판매1_22.MouseUp, Menu판매1_23.MouseUp, Menu판매2_5.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then

            m우클릭메뉴 = CType(sender, ToolStripMenuItem)
            m우클릭메뉴.BackColor = Color.PaleTurquoise

            Dim frm As frmMSGYESNO
            ' The lookup is made before the dialog, so the question matches whether the entry was
            ' in the list when the click happened.
            Dim row As Integer = util.FSCAN(config.n메인로고폼.fp즐겨찾기, m우클릭메뉴.Text, 0, False, 0)
            cts즐겨찾기추가삭제.Show(0, 0)

            frm = New frmMSGYESNO
            frm.Text = "즐겨찾기 추가 및 삭제 알림"

            If row = -1 Then
                frm.lb메시지.Text = m우클릭메뉴.Text + "를 즐겨찾기에 추가하시겠습니까?"
                Dim ret = frm.ShowDialog()
                If ret = Windows.Forms.DialogResult.Yes Then

                    즐겨찾기추가(m우클릭메뉴.Text)
                End If

            Else
                frm.lb메시지.Text = m우클릭메뉴.Text + "를 즐겨찾기에서 삭제하시겠습니까?"
                Dim ret = frm.ShowDialog()
                If ret = Windows.Forms.DialogResult.Yes Then

                    즐겨찾기삭제(m우클릭메뉴.Text)
                End If

            End If
            ' ShowDialog blocks until the dialog closes, so the highlight is removed only after
            ' the user has answered, whatever the answer was.
            m우클릭메뉴.BackColor = SystemColors.Control
        End If

    End Sub
    ''' <summary>
    ''' Appends fn as a new last row only when FSCAN does not find it, so names stay unique. The row
    ''' is then scrolled to the centre and selected. The list is saved and the icons are rearranged
    ''' even when fn was already present.
    ''' </summary>
    Private Sub 즐겨찾기추가(ByVal fn As String)

        Dim i As Integer, frm As FarPoint.Win.Spread.SheetView

        i = util.FSCAN(config.n메인로고폼.fp즐겨찾기, fn, 0, False, 0)

        frm = config.n메인로고폼.fp즐겨찾기S

        If i = -1 Then

            ' Example: with 3 favourites RowCount becomes 4 and i becomes 3, the new last row.
            frm.RowCount += 1
            i = frm.RowCount - 1
            frm.Cells(i, 0).Text = fn

        End If
        config.n메인로고폼.fp즐겨찾기.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)

        frm.SetActiveCell(i, 0)
        frm.AddSelection(i, 0, 1, 1)

        config.n메인로고폼.save_cfg즐겨찾기()

        config.n메인로고폼.F즐겨찾기_아이콘재배열()

        frm = Nothing
    End Sub

    ''' <summary>
    ''' Removes the row holding fn. After RemoveRows the next entry moves up to index i, and that
    ''' entry gets the selection. Nothing is saved or rearranged when fn is not found.
    ''' </summary>
    Private Sub 즐겨찾기삭제(ByVal fn As String)
        Dim i As Integer, frm As FarPoint.Win.Spread.SheetView

        i = util.FSCAN(config.n메인로고폼.fp즐겨찾기, fn, 0, False, 0)

        frm = config.n메인로고폼.fp즐겨찾기S

        If i > -1 Then
            frm.RemoveRows(i, 1)

            ' Example: with 5 rows, deleting i=4 leaves 4 rows, and 4 <= 3 is false, so nothing is
            ' selected. Deleting i=2 selects the entry that was row 3. An emptied list skips the
            ' selection.
            If frm.RowCount > 0 AndAlso i <= frm.RowCount - 1 Then
                config.n메인로고폼.fp즐겨찾기.ShowRow(0, i, FarPoint.Win.Spread.VerticalPosition.Center)
                frm.SetActiveCell(i, 0)
                frm.AddSelection(i, 0, 1, 1)
            End If

            config.n메인로고폼.save_cfg즐겨찾기()
            config.n메인로고폼.F즐겨찾기_아이콘재배열()

        End If

        frm = Nothing
    End Sub

    ''' <summary>
    ''' Selecting all lets the next keystroke replace the whole query. The grid is shown only if
    ''' text remains after trimming and c검색안내문 removal.
    ''' </summary>
    Private Sub tb검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.Click
        tb검색.SelectAll()

        Dim s As String = tb검색.Text.Trim
        s = util.STRT(s, c검색안내문, "")
        fp즐겨찾기.Visible = s.Length > 0

    End Sub
    ''' <summary>
    ''' Enter with exactly two space-separated words treats the first word as a command and the
    ''' second as its term. Down moves keyboard focus into the result grid and selects row 0.
    ''' </summary>
    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp

        Select Case e.KeyCode
            Case Keys.Enter
                Dim ta() As String = util.drSPLIT(tb검색.Text, " ", 0, 1000)
                Dim fn As String


                If ta.Length = 2 Then
                    fp즐겨찾기.Visible = False
                    ' The term is URL-encoded, UTF-8 by default, before it goes into the search
                    ' URLs. QNAtitle gets the raw ta(1) instead.
                    fn = System.Web.HttpUtility.UrlEncode(ta(1))

                    ' The prefix is matched upper-cased. For example, "yt cat" becomes "YT" and
                    ' runs a video search for "cat". A two-word entry with an unknown prefix still
                    ' hides the grid and does nothing else.
                    Select Case ta(0).ToUpper
                        Case "QNAR", "DZQNA", "DZQNAS", "QNA"
                            util.F독립폼관리(New QNAtitle(ta(1)), "", False, False)

                        Case "NV", "NAVER", "DZNV", "DZNAVER"

                            Process.Start("www.naver.com", "http://search.naver.com/search.naver?where=nexearch&query=" + fn + "&sm=top_hty&fbm=1&ie=utf8")


                        Case "G", "GO", "GL", "GG", "DZG", "GOO", "GOOG", "GOOGLE", "DZGOO", "DZGOOG", "DZGOOGLE"

                            Process.Start("www.google.com", "http://www.google.co.kr/#newwindow=1&q=" + fn + "&spell=1&bav=on.2,or.r_gc.r_pw.,cf.osb&biw=1373&bih=672&um=1&ie=UTF-8&sa=N&tab=ww&ei=ijvfTYmoHJOesQKD_7WgAQ")

                        Case "DZF", "FL", "FLI", "FLICK", "DZFLICK"

                            Process.Start("www.google.com", "http://www.flickr.com/search?q=" + fn + "&z=t")

                        Case "DZY", "DZU", "DZUT", "DZUTU", "DZYOUTUB", "DZYOUTUBE", "DZYOUT", "DZYOUTU", "Y", "YO", "YOU", "YT", "YOUTUBE", "U", "UTUB", "UTUBE"

                            Process.Start("www.google.com", "https://www.youtube.com/results?search_query=" + fn)
                    End Select

                    ' Any other word count, such as one word or three, leaves Enter without
                    ' further action here.
                    Exit Sub
                End If
            Case Keys.Down
                fp즐겨찾기.Focus()
                fp즐겨찾기S.SetActiveCell(0, 0)
                fp즐겨찾기S.AddSelection(0, 0, 1, 1)
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the result grid on every edit from the full menu list. The match is
    ''' case-insensitive because both sides are upper-cased.
    ''' </summary>
    Private Sub tb검색_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged
        Dim chk As String, i As Integer, s As String
        If afjf = False Then
            Exit Sub
        End If
        chk = tb검색.Text.Trim
        s = util.STRT(chk, c검색안내문, "").ToUpper

        ' The split uses the raw text, but s uses the trimmed, c검색안내문-stripped text.
        Dim ta() As String = util.drSPLIT(tb검색.Text, " ", 0, 1000)


        ' Two or more words mean a command for the Enter handler, so the grid is hidden and its
        ' context menu detached, and no menu search runs.
        If s.Length = 0 OrElse ta.Length > 1 Then
            fp즐겨찾기.ContextMenuStrip = Nothing

            fp즐겨찾기.Visible = False
            Exit Sub


        End If

        fp즐겨찾기.Visible = True
        fp즐겨찾기.ContextMenuStrip = cts즐겨찾기추가삭제

        ' Resetting RowCount to 0 drops the previous results before the refill.
        fp즐겨찾기S.RowCount = 0

        ' al전체메뉴 and al전체메뉴_실행가능 are read with the same index. A name is listed only when
        ' util.drAT returns above 0 for it and its flag is "Y".
        For i = 0 To config.al전체메뉴.Length - 1
            If util.drAT(s, config.al전체메뉴(i).ToUpper, False) > 0 Then
                If config.al전체메뉴_실행가능(i) = "Y" Then
                    fp즐겨찾기S.RowCount += 1
                    fp즐겨찾기S.Cells(fp즐겨찾기S.RowCount - 1, 0).Text = config.al전체메뉴(i)

                End If

            End If
        Next i


    End Sub
    ''' <summary>
    ''' Removes the c검색안내문 text and the grey colour. It switches the IME to Hangul when cfgFHAN_ON1 is
    ''' 1 and to Alpha when it is 2; any other value leaves the IME as it is.
    ''' </summary>
    Private Sub tb검색_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb검색.GotFocus
        tb검색.Text = util.STRT(tb검색.Text, c검색안내문, "")

        tb검색.ForeColor = SystemColors.ControlText
        Select Case config.cfgFHAN_ON1
            Case 1
                tb검색.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                tb검색.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select

    End Sub

    Private Sub lb검색열지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb검색열지우기.Click
        tb검색.Text = ""
        tb검색.Focus()
    End Sub
    ''' <summary>
    ''' Counterpart of GotFocus. The comparison is not trimmed, so a box holding only spaces keeps
    ''' its spaces and does not get c검색안내문 back.
    ''' </summary>
    Private Sub tb검색_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb검색.Leave

        If tb검색.Text = "" Then
            tb검색.Text = c검색안내문
            tb검색.ForeColor = Color.DarkGray
        End If

    End Sub
    ''' <summary>
    ''' The clicked row is made active before the button is checked. cts즐겨찾기추가삭제_Opening and the
    ''' add/delete items read ActiveRowIndex, so a right-click acts on the row under the pointer.
    ''' </summary>
    Private Sub fp즐겨찾기_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp즐겨찾기.CellClick
        If fp즐겨찾기S.RowCount = 0 Then
            Exit Sub
        End If
        Dim i As Integer = e.Row
        fp즐겨찾기S.SetActiveCell(i, 0)
        fp즐겨찾기S.AddSelection(i, 0, 1, 1)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If

        ' For a left click, the default cell handling is cancelled, the grid is hidden and the
        ' menu named in the cell is run.
        e.Cancel = True
        fp즐겨찾기.Visible = False

        MainMenuSender(fp즐겨찾기S.Cells(i, 0).Text)

    End Sub
    ''' <summary>
    ''' Adds the active result row. It returns at once when the grid is empty, because Cells(i, 0)
    ''' would have no row to read.
    ''' </summary>
    Private Sub ctm즐겨찾기추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm즐겨찾기추가.Click
        If fp즐겨찾기S.RowCount = 0 Then
            Exit Sub
        End If
        Dim i As Integer = fp즐겨찾기S.ActiveRowIndex
        fp즐겨찾기.Visible = False
        즐겨찾기추가(fp즐겨찾기S.Cells(i, 0).Text)
    End Sub
    ''' <summary>
    ''' Enter on the grid runs the active row's menu, the keyboard counterpart of a left click.
    ''' </summary>
    Private Sub fp즐겨찾기_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp즐겨찾기.KeyUp
        If e.KeyCode = Keys.Enter Then

            If fp즐겨찾기S.RowCount = 0 Then
                Exit Sub
            End If
            Dim i As Integer = fp즐겨찾기S.ActiveRowIndex
            fp즐겨찾기.Visible = False
            MainMenuSender(fp즐겨찾기S.Cells(i, 0).Text)
        End If

    End Sub
    ''' <summary>
    ''' Uses the active MDI child's Tag as the menu name and toggles it in the favourites: FSCAN -1
    ''' means add, otherwise delete. The main form itself, a missing child and an empty Tag all get
    ''' the "no screen" notice instead.
    ''' </summary>
    Private Sub Menu현재창즐겨찾기추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu현재창즐겨찾기추가.Click

        Dim child As Windows.Forms.Form = Me.ActiveMdiChild

        If child IsNot Nothing AndAlso child.Tag IsNot Nothing AndAlso child.Name.ToUpper <> "MAIN" AndAlso child.Tag.ToString.Trim <> "" Then

            Dim i As Integer

            i = util.FSCAN(config.n메인로고폼.fp즐겨찾기, child.Tag.ToString, 0, False, 0)
            If i = -1 Then

                즐겨찾기추가(child.Tag.ToString)
                util.SIGN("X0안내@Z4U9즐겨찾기 추가하였슴@P*#@I@A@T@@@H@", 3, child.Tag.ToString, False, False, True)
            Else

                즐겨찾기삭제(child.Tag.ToString)
                util.SIGN("X0안내@Z4U9즐겨찾기 삭제하였슴@P*#@I@A@T@@@H@", 3, child.Tag.ToString, False, False, True)
            End If

            F현재창즐겨찾기아이콘표시(sender, e)
        Else
            util.SIGN("X0안내@Z4U9즐겨찾기할 화면이 없습니다@P*#@I@A@T@@@H@", 5, "현재창 즐겨찾기", False, False, True)
        End If

    End Sub

    Private Sub 즐겨찾기추가ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 즐겨찾기추가ToolStripMenuItem.Click
        If fp즐겨찾기S.RowCount = 0 Then
            Exit Sub
        End If
        Dim i As Integer = fp즐겨찾기S.ActiveRowIndex
        fp즐겨찾기.Visible = False
        즐겨찾기추가(fp즐겨찾기S.Cells(i, 0).Text)
    End Sub

    Private Sub 즐겨찾기삭제ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 즐겨찾기삭제ToolStripMenuItem.Click
        If fp즐겨찾기S.RowCount = 0 Then
            Exit Sub
        End If
        Dim i As Integer = fp즐겨찾기S.ActiveRowIndex
        fp즐겨찾기.Visible = False
        즐겨찾기삭제(fp즐겨찾기S.Cells(i, 0).Text)
    End Sub
    ''' <summary>
    ''' Cancelling on an empty grid keeps the menu from opening with no row to act on. Otherwise
    ''' exactly one item stays visible: add when the active row's name is absent from the
    ''' favourites, delete when it is present.
    ''' </summary>
    Private Sub cts즐겨찾기추가삭제_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cts즐겨찾기추가삭제.Opening
        If fp즐겨찾기S.RowCount = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        Dim i As Integer = fp즐겨찾기S.ActiveRowIndex
        Dim rows As Integer = util.FSCAN(config.n메인로고폼.fp즐겨찾기, fp즐겨찾기S.Cells(i, 0).Text, 0, False, 0)
        Me.즐겨찾기추가ToolStripMenuItem.Visible = True
        Me.즐겨찾기삭제ToolStripMenuItem.Visible = True

        If rows = -1 Then
            Me.즐겨찾기삭제ToolStripMenuItem.Visible = False
        Else
            Me.즐겨찾기추가ToolStripMenuItem.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Restyles every a도구단추 button by the configured icon type. Type 1 uses imglst추억 image i with no
    ''' text, type 2 copies a도구단추2016(i)'s image with a원래단추글자(i) text, and any other value uses a원래단추그림(i) with
    ''' a원래단추글자(i) text.
    ''' </summary>
    Public Function F추억의아이콘()
        Dim i, img_출력타입 As Integer
        img_출력타입 = CInt(util.cfg숫자("설정", "즐겨찾기Icon출력타입", ""))

        For i = 0 To a도구단추.Length - 1
            Select Case img_출력타입
                Case 1
                    a도구단추(i).Image = imglst추억.Images(i)
                    a도구단추(i).Text = ""
                Case 2
                    a도구단추(i).Image = a도구단추2016(i).Image
                    a도구단추(i).Text = a원래단추글자(i)
                Case Else
                    a도구단추(i).Image = a원래단추그림(i)
                    a도구단추(i).Text = a원래단추글자(i)
            End Select
            a도구단추(i).ImageAlign = ContentAlignment.TopCenter
            a도구단추(i).ImageScaling = ToolStripItemImageScaling.None
            ' White pixels of each image are drawn transparent.
            a도구단추(i).ImageTransparentColor = Color.White

        Next i

        ' Only voucher icon type 4 changes the full-input button and Menu판매2_5. A shortcut setting
        ' of 0 picks the _GRN image.
        If util.cfg숫자("설정", "일반전표입력Icon출력타입", "") = 4 Then

            If (util.cfg숫자("설정", "일반전표입력_입금항목단축", "") = 0) Then
                img전표입력아이콘 = My.Resources.전표입력02_입금_GRN
            Else
                img전표입력아이콘 = My.Resources.전표입력02_입금
            End If

            bt전체입력.Image = img전표입력아이콘
            bt전체입력.Text = "전표입력(일반)"
            Menu판매2_5.Image = img전표입력아이콘

        End If


        Dim F즐 As New C즐겨찾기
        F즐.read메뉴아이콘배열()

    End Function

    ''' <summary>
    ''' Only the "직원게시판" job is handled. Clearing it first means a later click on another balloon
    ''' does not reopen the board.
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        Select Case NotifyIcon작업
            Case "직원게시판"
                NotifyIcon작업 = ""
                util.F독립폼관리(New Desk직원게시판, "", False, False)
        End Select
    End Sub
    ''' <summary>
    ''' The tray icon is hidden once any balloon closes.
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClosed

        NotifyIcon1.Visible = False
    End Sub
    ''' <summary>
    ''' The year-close form opens only when the password check passes and, after F작년전표수정체크 runs with
    ''' False, x작년이월패널표시 is True. Otherwise a message is shown and the handler stops.
    ''' </summary>
    Private Sub bt마감이월_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt마감이월.Click

        If Not config.ChkPass("전월이월", 16, "") Then
            MsgBox("전월이월 비밀번호 불일치")
            Exit Sub
        End If

        MainUt.F작년전표수정체크(Nothing, False, "")

        If config.x작년이월패널표시 = False Then
            util.SIGN("X5작년마감:@Z9U9x5@P십자@I!@A@T@@@H@", 2, "전월이월", True, False, True)
            Exit Sub
        End If
        menuGO.F폼실행("작년마감", "", Nothing, Nothing, "")
    End Sub

    ''' <summary>
    ''' Nothing is changed unless the user presses OK. The same check routine then runs with True as
    ''' its second argument, where bt마감이월 passes False, and the user is told to redo the carry-over
    ''' after correcting the books.
    ''' </summary>
    Private Sub bt강제이월취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt강제이월취소.Click
        Dim str As String = "마감이월된 주의사항!" + vbCrLf + vbCrLf + _
        "작년 장부를 전년도 날자로 수정후" + vbCrLf + _
        "꼭 전월이월을 다시하십시요"

        If MsgBox(str, MsgBoxStyle.OkCancel, "LormeLia 마감취소") <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        MainUt.F작년전표수정체크(Nothing, True, "")


        str = "마감이월취소했습니다." + vbCrLf + vbCrLf + _
        "장부를 이전년도로 수정후" + vbCrLf + _
        "전월이월을 다시 하십시요"

        MsgBox(str, MsgBoxStyle.Information, "LormeLia 마감(전월이월)취소")


    End Sub
    ''' <summary>
    ''' The help form opens modeless, so the main window stays usable while it is open.
    ''' </summary>
    Private Sub bt이월도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이월도움말.Click

        Dim frm = New QNAhelp
        frm.url = UtilWebService.url_Help(3114)
        frm.Show()
    End Sub

End Class
