Imports VelnoLia.Util

Partial Public Class fmDalteVelMain
    Inherits ucMain

    Private CurrentPanme As clsPanme  '판매, 신규판매, 복합판매에 공통사용. 거래처+품목 한행으로 view기능
    ''' <summary>
    ''' Scroll offset for btItem_MouseDown. When the selected row is more than ScrollRowOffset rows below the
    ''' first visible row, the grid scrolls so the row sits exactly ScrollRowOffset rows down.
    ''' </summary>
    Private ScrollRowOffset As Int32
#Region "품목 대분류"
    Private PartTable, ItemTable As DataTable   '대분류 테이블, 품목 테이블
    ''' <summary>
    ''' PartPage and ItemPage are the current 1-based category and item pages, and ItemsPerPage and PartsPerPage are the slots
    ''' per page. lib and lic are the row counts that cap the last page.
    ''' </summary>
    Private PartPage, ItemPage, ItemsPerPage, PartsPerPage, [lib], lic As Int32
    ''' <summary>
    ''' 0-based row index into PartTable; ShowPartPage writes that row's NAME to lblPart.
    ''' </summary>
    Private PartNameRow As Int32
#End Region

#Region "품목 subs"
    ''' <summary>
    ''' Fills the item buttons from the sorted item view. The page runs from 1-based row ItemStartRow() to
    ''' ItemStartRow()+ItemsPerPage-1, or to lib if that is smaller. Slots past the last item stay Nothing, so their
    ''' captions, prices and Values come out blank.
    ''' </summary>
    Private Sub ShowItemPage()
        Dim captions, prices As String()
        Dim i As Int32
        Dim maxRow = 0

        ' Example: ItemStartRow()=16, ItemsPerPage=15, lib=20 gives 30 > 20, so maxRow=20 and only slots 0 to 4 are
        ' filled.
        If (ItemStartRow() + ItemsPerPage - 1 > [lib]) Then
            maxRow = [lib]
        Else
            maxRow = ItemStartRow() + ItemsPerPage - 1
        End If

        ' The loop writes index i-ItemStartRow(), which stays below ItemsPerPage. The buttons read only entries 0 to
        ' 14.
        ReDim captions(20)
        ReDim prices(20)
        Dim values(20) As String
        ' The sort must be set before the loop, because .Item(i - 1) reads rows in DefaultView
        ' order, not table order.
        ItemTable.DefaultView.Sort = DBN.Col.i값
        For i = ItemStartRow() To maxRow

            With ItemTable.DefaultView
                ' A non-blank i값 turns the caption into the name plus "[" plus that value;
                ' otherwise the caption is just the name.
                If .Item(i - 1).Item(DBN.Col.i값).ToString.TrimEnd.Length > 0 Then
                    captions(i - ItemStartRow()) = .Item(i - 1).Item(DBN.Col.c명) & "[" & .Item(i - 1).Item(DBN.Col.i값)
                Else
                    captions(i - ItemStartRow()) = .Item(i - 1).Item(DBN.Col.c명)
                End If
                prices(i - ItemStartRow()) = NumStr(CDec(.Item(i - 1).Item(DBN.Col.d가)))
                ' The BANPUM column becomes the button Value, which is later checked as numeric
                ' and added as the item code.
                values(i - ItemStartRow()) = .Item(i - 1).Item("BANPUM")
            End With

        Next i

        btItem01.CaptionText = captions(0)
        btItem02.CaptionText = captions(1)
        btItem03.CaptionText = captions(2)
        btItem04.CaptionText = captions(3)
        btItem05.CaptionText = captions(4)
        btItem06.CaptionText = captions(5)
        btItem07.CaptionText = captions(6)
        btItem08.CaptionText = captions(7)
        btItem09.CaptionText = captions(8)
        btItem10.CaptionText = captions(9)
        btItem11.CaptionText = captions(10)
        btItem12.CaptionText = captions(11)
        btItem13.CaptionText = captions(12)
        btItem14.CaptionText = captions(13)
        btItem15.CaptionText = captions(14)

        btItem01.CaptionTextBottom = prices(0)
        btItem02.CaptionTextBottom = prices(1)
        btItem03.CaptionTextBottom = prices(2)
        btItem04.CaptionTextBottom = prices(3)
        btItem05.CaptionTextBottom = prices(4)
        btItem06.CaptionTextBottom = prices(5)
        btItem07.CaptionTextBottom = prices(6)
        btItem08.CaptionTextBottom = prices(7)
        btItem09.CaptionTextBottom = prices(8)
        btItem10.CaptionTextBottom = prices(9)
        btItem11.CaptionTextBottom = prices(10)
        btItem12.CaptionTextBottom = prices(11)
        btItem13.CaptionTextBottom = prices(12)
        btItem14.CaptionTextBottom = prices(13)
        btItem15.CaptionTextBottom = prices(14)

        btItem01.Value = values(0)
        btItem02.Value = values(1)
        btItem03.Value = values(2)
        btItem04.Value = values(3)
        btItem05.Value = values(4)
        btItem06.Value = values(5)
        btItem07.Value = values(6)
        btItem08.Value = values(7)
        btItem09.Value = values(8)
        btItem10.Value = values(9)
        btItem11.Value = values(10)
        btItem12.Value = values(11)
        btItem13.Value = values(12)
        btItem14.Value = values(13)
        btItem15.Value = values(14)

        ' Shows the current page over the total, for example 2/2 for the second page of 20 items
        ' at 15 per page.
        lblItemPage.Text = ItemPage.ToString & "/" & ItemPageCount().ToString


    End Sub

    ''' <summary>
    ''' ItemPage is kept at 1 or above. The page is redrawn and InfoMessage cleared even when the page
    ''' number did not change.
    ''' </summary>
    Private Sub btItemPrev_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btItemPrev품목이전.MouseDown
        If ItemPage > 1 Then ItemPage -= 1
        ShowItemPage()
        InfoMessage = eMsg.공백
    End Sub

    ''' <summary>
    ''' ItemPage stops at ItemPageCount(); it redraws on every press, like the previous-page handler.
    ''' </summary>
    Private Sub btItemNext_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btItemNext품목다음.MouseDown
        If ItemPage < ItemPageCount() Then ItemPage += 1
        ShowItemPage()
        InfoMessage = eMsg.공백
    End Sub

#End Region

#Region "대분류 subs"

    ''' <summary>
    ''' Same paging scheme as ShowItemPage, but the start row comes from PartStartRow(). It reads
    ''' PartTable.Rows in table order with no sort, and fills only the first six of the nine name slots.
    ''' </summary>
    Private Sub ShowPartPage()
        Dim partNames() As String
        Dim i As Int32
        Dim maxRow = 0


        ' Example: PartPage=2, PartsPerPage=6, lic=10 gives a start row of 7. Since 7+6-1=12 > 10, maxRow=10 and
        ' slots 0 to 3 are filled.
        If (PartStartRow() + PartsPerPage - 1 > lic) Then
            maxRow = lic
        Else
            maxRow = PartStartRow() + PartsPerPage - 1
        End If

        ReDim partNames(8)
        ' Colours start as empty strings. An unfilled slot therefore gets Value "", and
        ' btPart_MouseDown skips ShowPartItems for it.
        Dim partColors() As String = {"", "", "", "", "", "", "", ""}
        For i = PartStartRow() To maxRow
            partNames(i - PartStartRow()) = CStr(PartTable.Rows(i - 1).Item("NAME"))
            partColors(i - PartStartRow()) = CStr(PartTable.Rows(i - 1).Item("COLOR"))
        Next i
        btPart01.CaptionText = partNames(0) : btPart02.CaptionText = partNames(1) : btpart03.CaptionText = partNames(2) : btpart04.CaptionText = partNames(3)
        btPart05.CaptionText = partNames(4) : btPart06.CaptionText = partNames(5)

        btPart01.Value = partColors(0) : btPart02.Value = partColors(1) : btpart03.Value = partColors(2) : btpart04.Value = partColors(3)
        btPart05.Value = partColors(4) : btPart06.Value = partColors(5)

        lblPartPage.Text = PartPage & "/" & PartPageCount()

        ' Independent of the page shown; it always names row PartNameRow of PartTable.
        lblPart.Text = CStr(PartTable.Rows(PartNameRow).Item("NAME"))

    End Sub

    ''' <summary>
    ''' Integer division plus one. For example, 20 rows at 15 per page gives (20 - 1) \ 15 + 1 = 2, and 0
    ''' rows gives 1, so the page label never shows 0.
    ''' </summary>
    Private Function GetPageCount(ByVal perPage As Int32, ByVal total As Int32) As Int32
        GetPageCount = (total - 1) \ perPage + 1
    End Function

    Private Function ItemPageCount() As Int32
        ItemPageCount = GetPageCount(ItemsPerPage, [lib])
    End Function

    Private Function PartPageCount() As Int32
        PartPageCount = GetPageCount(PartsPerPage, lic)
    End Function

    ''' <summary>
    ''' Converts a 1-based page into its 1-based first row. Page 2 with 6 per page gives 2*6-5 = 7,
    ''' which the callers read as Rows(6).
    ''' </summary>
    Private Function PartStartRow() As Int32
        PartStartRow = PartPage * PartsPerPage - (PartsPerPage - 1)
    End Function
#End Region

#Region "표 subs"

    Private ReadOnly lhBoldFont As New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))

    ''' <summary>
    ''' Called per cell during painting. The five amount and quantity columns are bolded by
    ''' comparing the cell's column index with each named column's index.
    ''' </summary>
    Private Sub dgvJunpo_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dgvJunpo.CellFormatting
        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("입금").ColumnIndex Then
            e.CellStyle.Font = lhBoldFont
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("출금").ColumnIndex Then
            e.CellStyle.Font = lhBoldFont
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("별합계").ColumnIndex Then
            e.CellStyle.Font = lhBoldFont
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("합계").ColumnIndex Then
            e.CellStyle.Font = lhBoldFont
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("수량").ColumnIndex Then
            e.CellStyle.Font = lhBoldFont
        End If

        ' A row is marked when the last character of its 구분 text is ᆞ. The Length check keeps
        ' Substring from being called on an empty string.
        Dim szTemp As String = CStr(dgvJunpo.Rows(e.RowIndex).Cells("구분").Value)
        If szTemp.Length > 0 Then
            If szTemp.Substring(szTemp.Length - 1, 1) = "ᆞ" Then

                e.CellStyle.BackColor = System.Drawing.Color.Beige
                e.CellStyle.SelectionForeColor = System.Drawing.Color.LightPink
            End If
        End If

        ' The test reads the row's 수량 cell, not the current cell, so a negative quantity colours
        ' every cell of that row red.
        If dgvJunpo.Rows(e.RowIndex).Cells("수량").Value < 0 Then
            e.CellStyle.ForeColor = System.Drawing.Color.Red
            e.CellStyle.SelectionForeColor = System.Drawing.Color.White
        End If

    End Sub

    ''' <summary>
    ''' Category paging mirrors item paging: PartPage is kept between 1 and PartPageCount(), and the page
    ''' is redrawn each time.
    ''' </summary>
    Private Sub btPartPrev_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btPartPrev대분류이전.MouseDown
        If PartPage > 1 Then PartPage -= 1
        ShowPartPage()
        InfoMessage = eMsg.공백
    End Sub

    Private Sub btPartNext_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btPartNext대분류다음.MouseDown
        If PartPage < PartPageCount() Then PartPage += 1
        ShowPartPage()
        InfoMessage = eMsg.공백
    End Sub
#End Region

#Region "대분류 click"
    ''' <summary>
    ''' Shows the tapped category's caption at once. ShowPartItems is called only for a button whose Value is
    ''' non-empty, which excludes blank slots on the last page.
    ''' </summary>
    Private Sub btPart_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btPart06.MouseDown, btPart05.MouseDown, _
    btpart04.MouseDown, btpart03.MouseDown, btPart02.MouseDown, btPart01.MouseDown
        lblPart.Text = CType(sender, crystalButton).CaptionText
        If CType(sender, crystalButton).Value <> "" Then
            ShowPartItems(CType(sender, crystalButton).Value)
        End If
        InfoMessage = eMsg.공백
    End Sub
#End Region

#Region "품목 click"
    ''' <summary>
    ''' Only a non-empty numeric Value is added to CurrentPanme, so blank item slots reach just the RefreshPanme call
    ''' and the message reset. After adding, the modified row's 구분 cell is selected before SelectRow runs.
    ''' </summary>
    Private Sub btItem_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btItem15.MouseDown, btItem12.MouseDown, _
        btItem09.MouseDown, btItem14.MouseDown, btItem11.MouseDown, btItem08.MouseDown, _
        btItem13.MouseDown, btItem10.MouseDown, btItem07.MouseDown, btItem06.MouseDown, _
        btItem05.MouseDown, btItem04.MouseDown, btItem03.MouseDown, btItem02.MouseDown, _
        btItem01.MouseDown

        Dim code As Object = CType(sender, crystalButton).Value
        If code <> "" AndAlso IsNumeric(code) Then
            CurrentPanme.AddItem(CStr(code), clsSetInfo.eHowSearchItem.FindCode, SetInfo.EaHap, True)
            '행을 활성화 시킨다.
            dgvJunpo.Rows(CurrentPanme.Modifiedrowkey).Cells("구분").Selected = True

            '행표시 
            SelectRow(CurrentPanme.Modifiedrowkey, True)

            ' Example: selected row 25, first visible row 10, ScrollRowOffset=12. Since 15 > 12, the first
            ' visible row becomes 25-12 = 13.
            If dgvJunpo.SelectedCells(0).RowIndex - dgvJunpo.FirstDisplayedScrollingRowIndex > ScrollRowOffset Then
                dgvJunpo.FirstDisplayedScrollingRowIndex = dgvJunpo.SelectedCells(0).RowIndex - ScrollRowOffset
            End If
        End If
        RefreshPanme()
        InfoMessage = eMsg.공백
    End Sub
#End Region

    ''' <summary>
    ''' The digit comes from the button's Name. bt7, for example, appends 7 to tbItem, and then an
    ''' Enter keystroke is sent.
    ''' </summary>
    Private Sub btNumber_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles bt0.MouseDown, bt1.MouseDown, bt2.MouseDown, bt3.MouseDown, bt4.MouseDown, _
    bt5.MouseDown, bt6.MouseDown, bt7.MouseDown, bt8.MouseDown, bt9.MouseDown, btum5.MouseDown, _
        btum9.MouseDown, btum8.MouseDown, btum7.MouseDown, btum6.MouseDown, btum4.MouseDown, _
        btum3.MouseDown, btum2.MouseDown, btum1.MouseDown, btum0.MouseDown
        tbItem.Text &= CType(sender, crystalButton).Name.Replace("btum", "").Replace("bt", "")
        SendKey("{enter}")
        InfoMessage = eMsg.공백
    End Sub

    ''' <summary>
    ''' With a numeric entry under 10 characters, the entry is multiplied by the number in the
    ''' button name. For example, 12 with bt100 becomes 1200. Otherwise the digits 100 or 1000 are
    ''' appended as text.
    ''' </summary>
    Private Sub btMultiply_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles bt1000.MouseDown, bt100.MouseDown
        If IsNumeric(tbItem.Text.Trim) And tbItem.Text.Trim.Length < 10 Then                       'basic숫자 input
            tbItem.Text = (CDec(tbItem.Text) * CDec(CType(sender, crystalButton).Name.Replace("bt", ""))).ToString
        Else
            tbItem.Text &= CType(sender, crystalButton).Name.Replace("bt", "")                            'basic문자 input
        End If

        SendKey("{enter}")
        InfoMessage = eMsg.공백
    End Sub

    ''' <summary>
    ''' Both backspace buttons only send a BS keystroke, so they act on whichever control has the
    ''' focus.
    ''' </summary>
    Private Sub btBS_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btBS.MouseDown, btumBs.MouseDown
        BackSpace()
    End Sub

    Private Sub BackSpace()
        SendKey("{BS}")
    End Sub

    ''' <summary>
    ''' Both clear buttons share the same ClearEntryBox call.
    ''' </summary>
    Private Sub btCls_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btCls.MouseDown, btumCls.MouseDown
        ClearEntryBox()
    End Sub

    Private Sub btBanpum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btBanpum.Click, btumBanPum.Click
        SetBanpumMode()
    End Sub

    ''' <summary>
    ''' With mode False, the caption of btumBanPum decides the direction: 판매모드변경 means sale mode, so
    ''' the call switches to return mode, sets CurrentPanme.isBanPumMode and calls POSutil.POS모드변경(True); any
    ''' other caption switches back. The caption strings here therefore act as the mode flag.
    ''' </summary>
    Private Sub SetBanpumMode(Optional ByVal mode As Boolean = False)

        'mode=True 면 display변경 mode값은 변경하지 않는다.

        If Not mode Then
            If btumBanPum.CaptionText = "판매모드변경" Then
                CurrentPanme.isBanPumMode = True
                InfoMessage("", True) = eMsg.판매모드_안내
                btumBanPum.BottomGreadientColor = Color.Gold
                btumBanPum.ForeColor = Color.Red
                btumBanPum.CaptionText = "반품모드변경"
                btumBanPum.HColor = Color.Magenta
                btBanpum.BottomGreadientColor = Color.Gold
                btBanpum.ForeColor = Color.Red
                btBanpum.CaptionText = "반품/환불"
                btBanpum.HColor = Color.Magenta

                lblMode.Text = "반품모드"
                lblMode.ForeColor = Color.White
                lblMode.BackColor = Color.Red
                InfoMessage("", True) = eMsg.반품모드_안내

                POSutil.POS모드변경(True)

            Else
                CurrentPanme.isBanPumMode = False
                btumBanPum.BottomGreadientColor = Color.LightSlateGray
                btumBanPum.ForeColor = Color.Black
                btumBanPum.CaptionText = "판매모드변경"
                btumBanPum.HColor = Color.DodgerBlue
                btBanpum.BottomGreadientColor = Color.LightSlateGray
                btBanpum.ForeColor = Color.Black
                btBanpum.CaptionText = "판매"
                btBanpum.HColor = Color.DodgerBlue

                lblMode.Text = "판매모드"
                lblMode.ForeColor = Color.Black
                lblMode.BackColor = Color.GreenYellow

            End If

        Else
            btumBanPum.BottomGreadientColor = Color.LightSlateGray
            btumBanPum.ForeColor = Color.Black
            btumBanPum.CaptionText = "판매모드변경"
            btumBanPum.HColor = Color.DodgerBlue
            btBanpum.BottomGreadientColor = Color.LightSlateGray
            btBanpum.ForeColor = Color.Black
            btBanpum.CaptionText = "판매"
            btBanpum.HColor = Color.DodgerBlue

            ' The display-only path labels the mode from config.xPosMode: MODE1 shows 판매모드, MODE2
            ' shows orange, and any other value shows MODE3 in violet.
            Select Case config.xPosMode
                Case "MODE1"
                    lblMode.Text = "판매모드"
                    lblMode.ForeColor = Color.Black
                    lblMode.BackColor = Color.GreenYellow
                Case "MODE2"
                    lblMode.Text = "MODE2"
                    lblMode.ForeColor = Color.White
                    lblMode.BackColor = Color.Orange
                Case Else
                    lblMode.Text = "MODE3"
                    lblMode.ForeColor = Color.White
                    lblMode.BackColor = Color.Violet
            End Select

        End If

    End Sub

    Private Sub btPanmeList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPanmeList.Click, btumPanmeList.Click
        ShowPanmeList()
    End Sub

    ''' <summary>
    ''' Like the item and new-sale paths, RefreshPanme runs after CurrentPanme changes the sale.
    ''' </summary>
    Private Sub ShowPanmeList()
        CurrentPanme.PanmeList()
        RefreshPanme()
    End Sub

    Private Sub btExit_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btExit.MouseDown
        ExitProgram()
    End Sub

    ''' <summary>
    ''' The exit dialog is modal. Only an OK result closes the form, and on OK config.x모달창카운트 is
    ''' lowered by one while it is above zero, so it never goes negative.
    ''' </summary>
    Private Sub ExitProgram()
        Dim frm As New fmAskExit
        frm.ShowDialog()

        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            If config.x모달창카운트 > 0 Then
                config.x모달창카운트 -= 1
            End If
            Me.Close()
        End If
        frm.Dispose()
    End Sub

    Private Sub btMinimize_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btMinimize.MouseDown
        MinimizeWindow()
    End Sub

    Private Sub MinimizeWindow()
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btRecentGurae_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btumRecentGurae.Click, btRecentGurae.Click
        ShowRecentGurae()
    End Sub

    ''' <summary>
    ''' Passes 0 as the row argument; the item variant below passes the selected row instead.
    ''' </summary>
    Private Sub ShowRecentGurae()
        CurrentPanme.ListRecent(clsDbDrRecentList.eKindOfRecentList.거래처최근거래, 0)
    End Sub

    Private Sub btRecentItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btumrecentItem.Click, btRecentItem.Click
        ShowRecentItem()
    End Sub

    ''' <summary>
    ''' Runs only when HasSelectedRow() is true. It uses the index of the first selected row, so it depends on
    ''' at least one row being selected.
    ''' </summary>
    Private Sub ShowRecentItem()
        If HasSelectedRow() Then
            CurrentPanme.ListRecent(clsDbDrRecentList.eKindOfRecentList.품목최근거래, dgvJunpo.SelectedRows(0).Index)
        End If
    End Sub


    Private Sub btNewPanme_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btumNewPanme.Click, btNewPanme.Click
        NewPanme()
    End Sub

    ''' <summary>
    ''' After the new sale, the mode display is reset to sale mode only when the grid has no rows;
    ''' CurrentPanme.isBanPumMode itself is left as it was.
    ''' </summary>
    Private Sub NewPanme()
        CurrentPanme.NewPanme신규판매()
        RefreshPanme()
        If dgvJunpo.RowCount = 0 Then
            SetBanpumMode(True)
        End If
    End Sub

    Private Sub btMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btumMenu.Click, bt메뉴.Click
        ShowMenu()
    End Sub

    ''' <summary>
    ''' If the menu reports a settings change, a message says a restart is needed and this form
    ''' closes. Otherwise nothing changes.
    ''' </summary>
    Private Sub ShowMenu()
        Dim frm As New fmMenu
        frm.ShowDialog()
        If frm.is환경변경 Then
            MessageBox.Show("재시작이 필요합니다. 프로그램을 종료 합니다.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Unlike most buttons here, this one acts on MouseUp, passing False to RedrawMode.
    ''' </summary>
    Private Sub btMode_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btMode.MouseUp
        RedrawMode(False)
    End Sub

End Class
