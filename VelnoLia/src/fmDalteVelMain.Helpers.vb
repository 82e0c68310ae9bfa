Partial Public Class fmDalteVelMain

    ' Methods the sales screen calls that no piece held any more, written from their callers with
    ' the screen's own routines.

#Region "sale screen"
    ''' <summary>Resets the entry box and redraws the sale (ESC, mode change, customer chosen).</summary>
    Private Sub 판매화면초기화(ByVal isFull As Boolean)
        입력창초기화()
        ShowPanme()
    End Sub

    ''' <summary>After a payment or wait emptied the grid: the screen starts over for the next sale.</summary>
    Private Sub ClearPanme(ByVal isFull As Boolean)
        판매화면초기화(isFull)
    End Sub

    ''' <summary>After a row is selected (row r): its item information is shown.</summary>
    Private Sub BarCodeCalc(ByVal r As Integer, ByVal b As Boolean)
        DisplaySelectedItemInfo()
    End Sub

    ''' <summary>One step back (Insert, or an emptied grid after a wait): the entry box is cleared.</summary>
    Private Sub 한단계뒤로(ByVal b As Boolean)
        입력창초기화()
        ShowPanme()
    End Sub

    ''' <summary>The basic redraw after a title or VAT change: the sale's figures are shown again.</summary>
    Private Sub fn기본세팅()
        ShowPanme()
    End Sub

    ''' <summary>After a scanned barcode landed in the entry box: the item is registered as if entered.</summary>
    Private Sub fn자동계산()
        RegItem()
    End Sub

    ''' <summary>Loads the page layout of the current item block (ItemButtonSetting's last step).</summary>
    Private Sub PageSetting()
        ShowItemPage()
    End Sub
#End Region

#Region "keys"
    Private Sub 수량증가()
        INC수량()
    End Sub
    Private Sub 가격변경()
        단가변경()
    End Sub
    Private Sub 품목삭제()
        Row지움()
    End Sub
    ''' <summary>"-" with 마이너스기호반품인식: switches to return mode when the screen is in sale mode.</summary>
    Private Sub 반품강제()
        If btumBanPum.CaptionText = "판매모드변경" Then SetBanpumMode()
    End Sub
    ''' <summary>"%": the typed number is applied as a rate discount.</summary>
    Private Sub 에누리OpenDSC()
        율할인()
    End Sub

    ''' <summary>
    ''' F8: offers the three payment buttons' own actions. Nothing is paid until one is chosen, and
    ''' then the chosen routine (POS현금결재/카드/기타) does the payment and its reporting itself.
    ''' </summary>
    Private Sub 결제팝업()
        Dim m As New ContextMenuStrip
        m.Items.Add(btnPayCash.CaptionText, Nothing, Sub() POS현금결재())
        m.Items.Add(btPayCard.CaptionText, Nothing, Sub() POS카드결재())
        m.Items.Add(btPayEtc.CaptionText, Nothing, Sub() POS기타결재())
        m.Show(btPayEtc, New Point(0, 0))
    End Sub
#End Region

#Region "obfuscated .4 block"
    ''' <summary>First 1-based row of item page ItemPage: page 2 with 15 per page gives 16.</summary>
    Private Function ItemStartRow() As Int32
        Return ItemPage * ItemsPerPage - (ItemsPerPage - 1)
    End Function

    ''' <summary>A part button: its items are loaded and shown from the first page.</summary>
    Private Sub ShowPartItems(ByVal partValue As String)
        ItemButtonSetting(partValue)
    End Sub

    ''' <summary>Refreshes the sale on screen after CurrentPanme changed it.</summary>
    Private Sub RefreshPanme()
        ShowPanme()
    End Sub

    ''' <summary>Recent items need a selected row to list against.</summary>
    Private Function HasSelectedRow() As Boolean
        Return CheckCurrentPointCell()
    End Function

    ''' <summary>The clear key: the entry box is emptied.</summary>
    Private Sub ClearEntryBox()
        ClearItemText()
    End Sub

    ''' <summary>Shows row iRow of the sale (same as ShowSelectedRow).</summary>
    Private Sub SelectRow(ByVal iRow As Integer, ByVal bScroll As Boolean)
        ShowSelectedRow(iRow, bScroll)
    End Sub

    ''' <summary>The mode button: the current mode is shown again.</summary>
    Private Sub RedrawMode(ByVal b As Boolean)
        POS모드변경화면표시()
    End Sub
#End Region

#Region "smallest bodies (see the report)"
    Private Sub FittingScreen()
    End Sub
    Private Sub 출력재발행()
    End Sub
    Private Sub 주문모드()
    End Sub
    Private Sub 퀵키()
    End Sub
    Private Sub POSkey()
    End Sub
    Private Sub POS제어()
    End Sub
    Private Sub 미니프린트출력여부변경()
    End Sub
    Private Sub 간혹생기는버그회피()
    End Sub
    Private Sub advModeChange()
    End Sub
    Private Sub 가격계산법()
    End Sub
    Private Sub 수량계산()
    End Sub
    Private Sub GetSujuList()
    End Sub
    Private Sub Pos결재수단사용여부표시()
    End Sub
    Private Sub GuaneAttrGet()
    End Sub
    Private Sub RectButtonHide()
    End Sub
    Private Sub DoReMiFaSolRaSiDo_Fast()
    End Sub
    Private Function CheckLowVerSprad20043615() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' The gate before a cashier change. No part holds the check it stood for, so it refuses: the
    ''' gate stays in force rather than being waved through.
    ''' </summary>
    Private Function SUBNETOK() As Boolean
        Return False
    End Function
#End Region
End Class
