Partial Public Class fmDalteVelMain
    Inherits ucMain

    'subtotal 처리
#Region "판매모듈관련"
    Dim MaxRowIdx As Integer '한화면에 들어오는 행갯수(최대)

    ''' <summary>
    ''' Full width of the 품명 column, used when no vertical scrollbar is shown.
    ''' </summary>
    Dim dgvHeaderWidth As Integer
    ''' <summary>
    ''' Part rows from clsItemButton.PartList; row 0 supplies the first PartSeq in RunItem.
    ''' </summary>
    Dim PartList As DataTable
    Dim ItemList As DataTable
    Dim PartProgS As clsItemButton

    Dim PartCount As Integer
    Dim ItemCount As Integer
    Dim CurrentPartSeq As Integer
    Dim CurrentItemSeq As Integer
    ''' <summary>
    ''' Current block number for the item buttons; set to 1 by ItemButtonSetting and read by
    ''' GetPosition.
    ''' </summary>
    Dim CurrentItemProg As Integer
    Dim CurrentItemIdx As Integer
    ''' <summary>
    ''' Number of item buttons per block, used by GetPosition.
    ''' </summary>
    Dim ItemCols As Integer


#End Region






    ''' <summary>
    ''' Keyboard shortcuts for the entry box: each handled key runs one command and sets Handled so
    ''' the key does no default work in the box; keys not listed fall through to the Else branch.
    ''' </summary>
    Private Sub tbItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbItem.KeyDown

        Select Case e.KeyCode

            Case Keys.Next
                '원가계산모드로 변함==> 판매모드로 변경
                If (svFJIJOM = 1) AndAlso ASCAN(OUTARR, SetInfo.JijomCode) >= 0 Then
                Else
                    Call SIGN("판매관리는 Class 에서 설정바랍니다.", 2, "확인", True, False, True)
                    e.Handled = True
                    Exit Sub
                End If

                ' The first two characters of lblMode are compared, and POS모드변경화면표시 writes "판매모드"
                ' in sale mode, so the switch is skipped when sale mode is already shown.
                If drLEFT(lblMode.Text, 2) <> "판매" Then
                    POS모드변경(False)
                    Call POS모드변경화면표시()
                End If
                e.Handled = True
            Case Keys.Escape
                '모드변경으로 인한 화면초기화
                Call 판매화면초기화(False)
                ' When 환경설정_반품문구인식 is 1, SuppressKeyPress stops Escape from also reaching
                ' tbItem_KeyPress.
                If cfg숫자("환경설정_반품문구인식", "0", "") = 1 Then e.SuppressKeyPress = True
            Case Keys.Delete
                Call 품목삭제()
                e.Handled = True
            Case Keys.Up
                Call 행선택위로이동()
                e.Handled = True
            Case Keys.Down
                Call 행선택아래로이동()
                e.Handled = True

            Case Keys.F1
                Call 일단대기()
                e.Handled = True
            Case Keys.F2
                Call 구래선택()
                e.Handled = True
            Case Keys.F3
                Call 품목찾기(False)
                e.Handled = True
            Case Keys.F4
                Call advModeChange()
                e.Handled = True

            Case Keys.F5
                Call 출력재발행()
                e.Handled = True

            Case Keys.F6
                Call 미니프린트출력여부변경()
                e.Handled = True

            Case Keys.F7
                Call 주문모드()
                e.Handled = True

            Case Keys.F8
                Call 결제팝업()
                e.Handled = True

            Case Keys.F9
                Call 퀵키()
                e.Handled = True
            Case Keys.F10
                Call POSkey()
                e.Handled = True
            Case Keys.F11
                Call POS제어()
                e.Handled = True
            Case Keys.F12
                Call 간혹생기는버그회피()
                e.Handled = True

                e.Handled = True
            Case Keys.Insert
                Call 한단계뒤로(False)
                e.Handled = True
            Case Keys.Prior
                Call 가격계산법()
                e.Handled = True
            Case Keys.Home
                Call 서랍강제열기()
                e.Handled = True
            Case Else
                ' Unhandled keys clear the info message and keep Handled False, so the character
                ' still goes into tbItem and on to the KeyPress handler.
                InfoMessage("", False) = eMsg.공백
                e.Handled = False
        End Select

    End Sub

    ''' <summary>
    ''' Sets the mode label text and colours from xPosMode; any value other than "판매" or "직통" is
    ''' shown as the third mode. Only sale mode can leave lb지점명 blank: the name is read only when
    ''' JijomCode is above zero and PanmeType is 지점형.
    ''' </summary>
    Private Sub POS모드변경화면표시()
        Select Case xPosMode
            Case "판매"
                Me.lblMode.Text = "판매모드"
                Me.lblMode.ForeColor = Color.Black
                Me.lblMode.BackColor = Color.GreenYellow
                If SetInfo.JijomCode > 0 AndAlso SetInfo.PanmeType = clsSetInfo.ePanmeType.지점형 Then
                    lb지점명.Text = DBUtil.GuraeRead("업체명", SetInfo.JijomCode, False, False)
                Else
                    lb지점명.Text = ""
                End If
            Case "직통"
                Me.lblMode.Text = "직통모드"
                Me.lblMode.ForeColor = Color.White
                Me.lblMode.BackColor = Color.Orange
                lb지점명.Text = DBUtil.GuraeRead("업체명", SetInfo.JijomCode, False, False)
            Case Else
                Me.lblMode.Text = "지점모드"
                Me.lblMode.ForeColor = Color.White
                Me.lblMode.BackColor = Color.Violet
                lb지점명.Text = DBUtil.GuraeRead("업체명", SetInfo.JijomCode, False, False)
        End Select
    End Sub

    Private Sub tbItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbItem.KeyUp
        If cfg숫자("환경설정_반품문구인식", "0", "") = 1 Then
        End If

    End Sub


    ''' <summary>
    ''' With btMode showing "판매", the symbol keys act as commands; with any other caption only Enter
    ''' and the apostrophe are caught. The apostrophe is swallowed in both cases, so it never
    ''' reaches the box.
    ''' </summary>
    Private Sub tbItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbItem.KeyPress
        If btMode.CaptionText = "판매" Then
            If e.KeyChar = Chr(Keys.Enter) Then
                Call RegItem()
                e.Handled = True
            ElseIf e.KeyChar = "/"c Then
                Call 수량계산()
                e.Handled = True
            ElseIf e.KeyChar = "+"c Then
                Call 수량증가()
                e.Handled = True
            ElseIf e.KeyChar = "-"c Then
                ' If ck마이너스기호반품인식 is off, "-" is left unhandled and is typed into the box as plain
                ' text.
                If SetInfo.ck마이너스기호반품인식 Then
                    Call 반품강제()
                    e.Handled = True
                End If
            ElseIf e.KeyChar = "*"c Then
                Call 가격변경()
                e.Handled = True
            ElseIf e.KeyChar = "%" Then
                Call 에누리OpenDSC()
                e.Handled = True
            ElseIf e.KeyChar = "'" Then
                e.Handled = True
            Else
                InfoMessage("", False) = eMsg.공백
                e.Handled = False
            End If

        Else

            If e.KeyChar = Chr(Keys.Enter) Then
                Call RegItem()
                e.Handled = True
            ElseIf e.KeyChar = "'" Then
                e.Handled = True
            Else
                InfoMessage("", False) = eMsg.공백
                e.Handled = False
            End If


        End If

    End Sub
    ''' <summary>
    ''' Dispatches the entry box text by btMode caption: item lookup, customer search by phone or
    ''' company name, or free registration. The box is cleared at the end whatever the outcome.
    ''' </summary>
    Private Sub RegItem() '
        Select Case btMode.CaptionText
            Case "판매"
                If tbItem.Text.Length <> 0 Then
                    ' Entries no longer than SetInfo.AutoNum are treated as a quantity, not a
                    ' code. For example, with AutoNum 3, "12" goes to 수량증가 and "8801234" is looked
                    ' up. 수량증가 runs while the text is still in the box, because clearing happens
                    ' last.
                    If tbItem.Text.Length > SetInfo.AutoNum Then
                        If xPanme.AddItem(tbItem.Text, clsSetInfo.eHowSearchItem.FindCode2Like, SetInfo.EaHap, True) Then
                            ' Modifiedrowkey is used as the grid row index of the line AddItem
                            ' added or changed; its EA cell is selected and that row is shown.
                            dgvJunpo.Rows.Item(xPanme.Modifiedrowkey).Cells("EA").Selected = True
                            ShowSelectedRow(xPanme.Modifiedrowkey, False)
                            DisplaySelectedItemInfo()
                        ElseIf SetInfo.InsertItem Then
                            ' If the lookup fails and InsertItem is on, a quick registration
                            ' dialog opens for the unknown barcode.
                            Dim fmNew As New fmQuickRegItem(tbItem.Text, fmQuickRegItem.eMode.BarCode)

                            fmNew.ShowDialog()
                            If fmNew.DialogResult = DialogResult.OK Then
                                ' 만들기 성공시는 그 품목을 스캔한 것같이 처리
                                tbItem.Text = fmNew.BarCode
                                ' Re-enters RegItem with the new barcode so it goes through the
                                ' normal lookup; the inner call clears the box, and the outer call
                                ' clears it again.
                                Call RegItem()
                            Else
                                ErrorMessage = eMsg.품목찾기실패
                            End If
                        Else
                            ErrorMessage = eMsg.품목찾기실패
                        End If
                    Else
                        Call 수량증가()
                    End If
                End If

            Case "전화번호" '구래검색
                Call 구래검색(tbItem.Text, clsSetInfo.eHowSearchGurae.FindTel2)
            Case "업체명" '구래검색
                Call 구래검색(tbItem.Text, clsSetInfo.eHowSearchGurae.FindCompanyName)
            Case "자유등록"
                ' Free registration passes FindFree and False as the last argument, where the
                ' barcode path passes FindCode2Like and True.
                If xPanme.AddItem(tbItem.Text, clsSetInfo.eHowSearchItem.FindFree, SetInfo.EaHap, False) Then
                    dgvJunpo.Rows.Item(xPanme.Modifiedrowkey).Cells("EA").Selected = True
                    ShowSelectedRow(xPanme.Modifiedrowkey, False)
                    판매화면초기화(True)
                Else '실패시 품목등록프로그램 실행
                    If SetInfo.InsertItem Then
                        Dim fmSub As New fmQuickRegItem(tbItem.Text, fmQuickRegItem.eMode.Free)

                        fmSub.ShowDialog()
                        If fmSub.DialogResult = DialogResult.OK Then
                            ' 만들기 성공시는 그 품목을 스캔한 것같이 처리
                            tbItem.Text = fmSub.ItemName
                            ' After the dialog, the item is added by the name the dialog returned
                            ' (FindName), and the 품명 cell of that row is selected.
                            xPanme.AddItem(tbItem.Text, clsSetInfo.eHowSearchItem.FindName, SetInfo.EaHap, True)
                            dgvJunpo.Rows.Item(xPanme.Modifiedrowkey).Cells("품명").Selected = True
                            ShowSelectedRow(xPanme.Modifiedrowkey, False)
                            판매화면초기화(True)
                        Else
                            ErrorMessage = eMsg.품목찾기실패
                        End If
                    Else
                        ErrorMessage = eMsg.품목찾기실패
                    End If
                End If
                ' In free mode the display is refreshed on success and on failure alike, and
                ' xSerialBacodeText is given the tbItem control itself.
                DisplaySelectedItemInfo()
                xSerialBacodeText = tbItem

        End Select
        Call 입력창초기화()
    End Sub

    ''' <summary>
    ''' Redraws the grid from xPanme.GuraeInfo and fills the total labels from the keys of xPanme.Total. It
    ''' also clears the entry box and rewrites the status labels, so every command that changes the
    ''' sale calls it afterwards.
    ''' </summary>
    Private Sub DisplaySelectedItemInfo()

        DisplayDataGridview(xPanme.GuraeInfo)
        ' With no rows, the top labels are first set to "0"; the values from xPanme.Total are written
        ' over them just after.
        If Not (canTotal()) Then Call SetZeroTop()

        Dim total As Collection = xPanme.Total

        Me.lb합계메인.Text = NumStr(total.Item("합계"))
        Me.lblSumEa.Text = NumStr(total.Item("수량합계"))
        Me.lblBanpumEa.Text = NumStr(total.Item("반품수량"))
        Me.lblPanmeEa.Text = NumStr(total.Item("판매수량"))
        ' When the title is not "판매", the sale amount label is left as it was and DC is shown as
        ' 0.
        If Me.lb판매_제목.Text = "판매" Then
            Me.lblPanmeGum.Text = NumStr(total.Item("판매금액"))
            Me.lblBanpumGum.Text = NumStr(total.Item("반품금액"))
            Me.lblDcGum.Text = NumStr(total.Item("DC금액"))
            Me.lblSumGum.Text = NumStr(total.Item("총금액"))
        Else
            Me.lblBanpumGum.Text = NumStr(total.Item("반품금액"))
            Me.lblDcGum.Text = NumStr(0)
            Me.lblSumGum.Text = NumStr(total.Item("총금액"))
        End If
        total = Nothing

        입력창초기화()

        Me.lblDangaMode.Text = POS단가처리법()
        ' IIf evaluates both branches and returns Object; the chosen word is added to the label
        ' prefix.
        Me.lblInsertItem.Text = "미품목등록:" & IIf(SetInfo.InsertItem, "등록", "미등록")
        Me.lblMiniPrt.Text = "미니프린터:" & IIf(SetInfo.PrtPort <> "없음", "설치", "미설치")
        Me.lblDrawer.Text = "캐쉬서랍:" & IIf(SetInfo.UseDrawer, "사용", "사용안함")

        Call FittingScreen()
    End Sub

    ''' <summary>
    ''' Resets the same eight total labels that DisplaySelectedItemInfo fills.
    ''' </summary>
    Private Sub SetZeroTop()

        Dim v As String = "0"
        Me.lb합계메인.Text = v
        Me.lblSumGum.Text = v
        Me.lblSumEa.Text = v
        Me.lblPanmeGum.Text = v
        Me.lblPanmeEa.Text = v
        Me.lblBanpumGum.Text = v
        Me.lblBanpumEa.Text = v
        Me.lblDcGum.Text = v
    End Sub

#Region "상단 시계"

    ''' <summary>
    ''' The clock shows x가상시계, not the system time, with the date as yyyy-MM-dd.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.lblNowTime.Text = x가상시계.ToLongTimeString
        Me.lblNowDate.Text = Format(x가상시계, "yyyy-MM-dd")

    End Sub

    Private Sub tbItem_KeyPressX(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbItem.KeyDown
        If cfg숫자("환경설정_반품문구인식", "0", "") = 1 Then
        End If
    End Sub

    ''' <summary>
    ''' Focus is put back on tbItem whenever it leaves, so scanner and keyboard input keep landing
    ''' in the entry box.
    ''' </summary>
    Private Sub tbItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbItem.Leave
        tbItem.Focus()
    End Sub

#End Region
#Region "DataGridView"
    ''' <summary>
    ''' Returns a Boolean boxed as Object: True when the grid has at least one row. Callers use it
    ''' before reading SelectedCells(0).
    ''' </summary>
    Private Function canTotal() As Object
        If dgvJunpo.RowCount > 0 Then Return True Else Return False

    End Function

    ''' <summary>
    ''' Copies the selected row index to the customer-facing screen's grid and selects its 품명 cell
    ''' there. It does nothing when that screen is Nothing or this grid is empty.
    ''' </summary>
    Private Sub dgvJunpo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvJunpo.Click
        If (xPOS고객화면 Is Nothing) Or (dgvJunpo.RowCount = 0) Then Exit Sub
        With xPOS고객화면.dgvJunpo
            .Rows(dgvJunpo.SelectedCells(0).RowIndex).Cells("품명").Selected = True
        End With
    End Sub

    Private Sub dgvJunpo_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvJunpo.RowPostPaint
        '스크롤 막생겼다 사라질때
        If dgvJunpo.RowCount > MaxRowIdx - 1 Then
            ' Once the row count passes MaxRowIdx - 1, the 품명 column is made 17 pixels narrower
            ' than dgvHeaderWidth. For example, with MaxRowIdx 10, ten rows trigger the narrower
            ' width.
            dgvJunpo.Columns.Item("품명").Width = dgvHeaderWidth - 17
        ElseIf 0 < dgvJunpo.RowCount < MaxRowIdx - 1 Then
            dgvJunpo.Columns.Item("품명").Width = dgvHeaderWidth
        End If
    End Sub

#End Region

#Region "품목찾기 - 버튼, 텍스트박스 체크"
    Private Sub 입력창초기화()
        tbItem.Text = ""
    End Sub


    Private Sub btnFindItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindItem.Click, btumFindItem.Click
        Call 품목찾기(False)
    End Sub

    ''' <summary>
    ''' Delegates the search to xPanme.SelectItem. The optional default is True, but the F3 key and the
    ''' find buttons both pass False. On success the changed row is selected and the display
    ''' refreshed; xSerialBacodeText is set either way.
    ''' </summary>
    Private Sub 품목찾기(Optional ByVal StockText As Boolean = True)
        If xPanme.SelectItem(StockText) Then
            dgvJunpo.Rows.Item(xPanme.Modifiedrowkey).Cells("EA").Selected = True
            ShowSelectedRow(xPanme.Modifiedrowkey, False)
            Call DisplaySelectedItemInfo()
        Else
            ErrorMessage = eMsg.품목찾기실패
        End If
        xSerialBacodeText = tbItem
    End Sub

#End Region
#Region "실행품목 - 리모컨 버튼"
    Private Sub btnFindGurae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindGurae.Click, btumFindGurae.Click
        Call 구래선택()
    End Sub
    Private Sub 구래선택()
        ' The display is refreshed only when a customer was actually chosen.
        If xPanme.SelectGurae() Then Call DisplaySelectedItemInfo()
    End Sub
    ''' <summary>
    ''' Searches customers by text and mode. In a mode whose xPosMode contains "직통", only the branch
    ''' label is updated, without redrawing the totals. Every path ends in 판매화면초기화(True).
    ''' </summary>
    Private Sub 구래검색(ByVal str As String, ByVal mode As clsSetInfo.eHowSearchGurae)
        If xPanme.SelectGurae(str, mode) Then
            If drAT("직통", xPosMode, False) > 0 Then
                lb지점명.Text = DBUtil.GuraeRead("업체명", SetInfo.JijomCode, False, False)
                Call 판매화면초기화(True)
                Exit Sub
            End If
            Call DisplaySelectedItemInfo()
        End If
        판매화면초기화(True)
    End Sub
#End Region

#Region "화살표 이동- 버튼, 텍스트박스 체크"
    Private Sub btDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btDown.MouseDown, btumDown.MouseDown
        Call 행선택아래로이동()
    End Sub
    Private Sub 행선택아래로이동()

        ' Moves only when rows exist and the selection is not already on the last row.
        If canTotal() AndAlso (dgvJunpo.SelectedCells(0).RowIndex < dgvJunpo.Rows.Count - 1) Then
            dgvJunpo.Rows.Item(dgvJunpo.SelectedCells(0).RowIndex + 1).Cells("품명").Selected = True
            ShowSelectedRow(dgvJunpo.SelectedCells(0).RowIndex, True)
            ' Scrolls once the selection is more than MaxRowIdx rows below the first shown row.
            ' For example, with first row 0, MaxRowIdx 8 and selected row 9, 9 - 0 > 8, so the
            ' first shown row becomes 1.
            If dgvJunpo.SelectedCells(0).RowIndex - dgvJunpo.FirstDisplayedScrollingRowIndex > MaxRowIdx Then
                dgvJunpo.FirstDisplayedScrollingRowIndex = dgvJunpo.SelectedCells(0).RowIndex - MaxRowIdx
            End If
        End If
        InfoMessage("", False) = eMsg.공백
        입력창초기화()
    End Sub

    Private Sub btUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btUp.MouseDown, btumUp.MouseDown
        Call 행선택위로이동()
    End Sub
    Private Sub 행선택위로이동()

        ' Moves only when the selection is below row 0; if the new row lies above the first shown
        ' row, the grid scrolls so that it becomes the first shown row.
        If canTotal() AndAlso (dgvJunpo.SelectedCells(0).RowIndex > 0) Then
            dgvJunpo.Rows.Item(dgvJunpo.SelectedCells(0).RowIndex - 1).Cells("품명").Selected = True
            ShowSelectedRow(dgvJunpo.SelectedCells(0).RowIndex, True)
            If dgvJunpo.FirstDisplayedScrollingRowIndex > dgvJunpo.SelectedCells(0).RowIndex Then
                dgvJunpo.FirstDisplayedScrollingRowIndex = dgvJunpo.SelectedCells(0).RowIndex
            End If
        End If
        InfoMessage("", False) = eMsg.공백
        입력창초기화()

    End Sub
#End Region

    Private Sub btDrawer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btDrawer.Click
        Call 서랍강제열기()

    End Sub

    ''' <summary>
    ''' When 환경설정_서랍강제열기 is 1 or more, POS_OpenDrawer is used. Otherwise the drawer is kicked
    ''' through the mini printer only if a printer port is set and UseDrawer is on; if not, nothing
    ''' happens.
    ''' </summary>
    Private Sub 서랍강제열기()
        If cfg숫자("환경설정_서랍강제열기", "0", "") >= 1 Then
            POS_OpenDrawer(False)
        ElseIf (SetInfo.PrtPort <> "없음") And SetInfo.UseDrawer Then
            Dim prt As New clsMiniPrinter
            ' The port is opened before the drawer command and closed after it, with a new
            ' clsMiniPrinter each time.
            prt.OpenPrt()
            prt.OpenDrawer()
            prt.PrtClose()
        End If
    End Sub

    Private Sub btWait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btWait.Click, btumWait.Click
        Call 일단대기()
    End Sub
#Region "판매화면 품목 버튼 실행"
    ''' <summary>
    ''' Puts the current sale on hold through xPanme.doWait and redraws; if the grid is then empty,
    ''' 한단계뒤로(True) is called.
    ''' </summary>
    Private Sub 일단대기()
        Call xPanme.doWait()


        DisplaySelectedItemInfo()

        If dgvJunpo.RowCount = 0 Then Call 한단계뒤로(True)

    End Sub
    ''' <summary>
    ''' Builds the item button pages: loads the part list, returns False if it is empty, resets the
    ''' part and item positions, then shows the buttons of the first part's PartSeq. It returns True
    ''' even when that first part has no items.
    ''' </summary>
    Public Function RunItem() As Boolean

        PartProgS = New clsItemButton
        PartList = PartProgS.PartList()
        PartCount = PartList.Rows.Count

        If PartCount <= 0 Then
            Return False
        End If
        CurrentPartSeq = 1
        CurrentItemSeq = 0
        GuaneAttrGet()

        Call ItemButtonSetting(PartList.Rows(0).Item("PartSeq"))   '첫번째 파티션에 속한 품목 보여주기
        Return True
    End Function
    ''' <summary>
    ''' Loads the items of one part. If there are none it returns False and leaves the page position
    ''' unchanged; otherwise it goes back to the first page before PageSetting draws it.
    ''' </summary>
    Private Function ItemButtonSetting(ByVal PartSeq) As Boolean
        ItemList = PartProgS.ItemList(PartSeq)
        ItemCount = ItemList.Rows.Count
        If ItemCount <= 0 Then
            Return False
        End If
        CurrentItemProg = 1
        CurrentItemIdx = 0
        Call PageSetting()
        Return True
    End Function
    ''' <summary>
    ''' Gives the 1-based index of the first button in the current block: CurrentItemProg * ItemCols
    ''' - (ItemCols - 1). For example, with ItemCols 5, block 1 gives 1 and block 3 gives 15 - 4 =
    ''' 11.
    ''' </summary>
    Private Function GetPosition() As Integer
        Return CurrentItemProg * ItemCols - (ItemCols - 1)
    End Function


#End Region


End Class
