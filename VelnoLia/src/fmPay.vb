Public Class fmPay
    ''Double Pay용 업데이트
    Public n받은금액 As Decimal
    ''' <summary>
    ''' Set in FormClosing, together with n받은금액, on every close including a cancel: n받은금액 comes from
    ''' the cash box text and this one from clsPayment객체.MoneyChange.
    ''' </summary>
    Public n거스름돈 As Decimal
    ''' <summary>
    ''' Created in Load before any TextChanged handler is attached, so every handler can assume it
    ''' exists.
    ''' </summary>
    Public clsPayment객체 As clsPayment

    ''' <summary>
    ''' Cleared while a card box's text is overwritten with the value read back from clsPayment객체,
    ''' so the TextChanged raised by that write skips the update block instead of pushing the value
    ''' again.
    ''' </summary>
    Private mIsMoneyKeyIn As Boolean = True
    ''' <summary>
    ''' Shown as the total, passed to the clsPayment constructor and written into the starting
    ''' amount box; 0 until set.
    ''' </summary>
    Private m결제금액 As Decimal = 0
    ''' <summary>
    ''' Payment data handed to clsPayment and to the pos적색한도전표제한 check that opens every payment
    ''' path.
    ''' </summary>
    Private m결재테이블 As DataTable
    ''2010-09-09 현금과 카드를 동시에 결제할경우 카드사와 현금중 카드사로 적립되는 포인트를 방지한다
    Private m결재종류 As clsPanme.ePayKind

    ''' <summary>
    ''' Second argument of pos적색한도전표제한 in every payment path.
    ''' </summary>
    Private m결제M결제금액 As Decimal = 0
    ''' <summary>
    ''' Text box that last raised Enter; the keypad, CLS and BS buttons edit it. Shown focuses an
    ''' amount box, so it is set before the keypad is used.
    ''' </summary>
    Private m포커스 As TextBox
    ''''2011-01-24
    Private m출력타입 As clsPayment_Multi.ePrintMode = clsPayment_Multi.ePrintMode.영수증출력
    Private m결제전표Df As DataRow
    ''' <summary>
    ''' Set before doPayment in each payment path and never cleared, so a second key press or click
    ''' after a payment attempt exits instead of paying twice.
    ''' </summary>
    Private m결재중여부 As Boolean
#Region "출력타입"
    ''' <summary>
    ''' Read by the caller after the dialog closes to learn which printout was chosen.
    ''' </summary>
    Public ReadOnly Property PrintMode() As clsPayment_Multi.ePrintMode
        Get
            Return m출력타입
        End Get
    End Property
#End Region
    Private Sub fmPay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden until Shown has placed the amount and focus and makes it visible.
        Me.Visible = False
        lblTotGum.Body_Caption = NumStr(m결제금액)

        ' Must come before the AddHandler lines and the Text assignments below, because setting a
        ' box's text fires tbCardGum_TextChanged, which writes into this object.
        clsPayment객체 = New clsPayment(m결재테이블, m결제금액)

        '2011-05-09 PayMulti confirm
        AddHandler tbCardMonth.TextChanged, AddressOf tbCardGum_TextChanged
        AddHandler tbCardGumNoVan.TextChanged, AddressOf tbCardGum_TextChanged
        AddHandler tbCashGum.TextChanged, AddressOf tbCardGum_TextChanged


        ' In the designer the input panels sit below the 335-pixel-high client area, so only the
        ' panel moved here is seen: PnCashPay for cash, pnCardPay_Novan for both card kinds.
        Select Case m결재종류
            Case clsPanme.ePayKind.현금결재
                PnCashPay.Location = New Point(28, 88)
                tbCardGum.TabStop = False
                tbCardNum.TabStop = False
                tbCardMonth.TabStop = False
                tbCardGumNoVan.TabStop = False
                ' Raises TextChanged, which loads the amount into MoneyKeyInCash and fills the
                ' change and remaining labels.
                tbCashGum.Text = NumStr(m결제금액)
            Case clsPanme.ePayKind.카드결재
                bt현금영수증Enter.CaptionText = "신용카드(F2)"
                ' Closes the form if clsPayment객체 has no card kinds.
                AddCardList()
                pnCardPay_Novan.Location = New Point(27, 101)
                tbCashGum.TabStop = False
                tbCardNum.Visible = False
                tbCardMonth.Visible = False

            Case clsPanme.ePayKind.카드결재NO_VAN
                bt현금영수증Enter.CaptionText = "신용카드(F2)"
                AddCardList()
                pnCardPay_Novan.Location = New Point(27, 101)
                tbCardGum.TabStop = False
                tbCardNum.TabStop = False
                tbCardMonth.TabStop = False
                tbCashGum.TabStop = False
                tbCardGumNoVan.Text = NumStr(m결제금액)

            ' Unknown pay kind: the result is Cancel and the form is disposed before it is shown.
            Case Else
                MessageBox.Show("결재종류 알수 없음!")
                Me.DialogResult = DialogResult.Cancel
                Me.Dispose()
        End Select
        ' A 영수증출력 setting of 1 or more means receipts are printed; below that the Enter and F6
        ' captions switch to cash-receipt-only wording.
        If util.cfg숫자(pos영수증출력, "", "") >= 1 Then
            If m결재종류 = clsPanme.ePayKind.현금결재 Then
                bt현금영수증Enter.CaptionText = "현금영수증(Enter)"
                bt영수증F6.CaptionText = "현금/영수증(F6)"
            End If
        Else '영수증 출력안함
            bt현금영수증Enter.CaptionText = "현금영수증"
            bt영수증F6.CaptionText = "현금영수증만(F6)"
            bt영수증F6.CaptionTextBottom = ""
        End If

        ' For special business type 55 the no-print, receipt and Enter buttons are disabled; their
        ' payment paths check Enabled, so F3, F6 and Enter are blocked too, leaving F4, F5 and
        ' ESC.
        If MainUt.F특수업종(55) Then '마이너스 결재
            bt인쇄안함F3.Enabled = False
            bt영수증F6.Enabled = False
            bt현금영수증Enter.Enabled = False
        End If


    End Sub




    Private Function IsNumber(ByVal e As Char, ByVal Box As TextBox) As Boolean
        If Convert.ToString(e) = "-" And InStr(Box.Text, "-") Then Return True
        Return Convert.ToString(e) <> "-" And CStr(e) <> Chr(8) AndAlso IIf(IsNumeric(e), True, False)

    End Function

    ''' <summary>
    ''' Only moves focus between the amount and card boxes: Up sends Shift+Tab, Down sends Tab, and
    ''' other keys pass through.
    ''' </summary>
    Private Sub CalCulRemain(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbCashGum.KeyDown, tbCardGum.KeyDown, tbCardNum.KeyDown, tbCardMonth.KeyDown, tbCardGumNoVan.KeyDown
        If e.KeyCode = Keys.Up Then
            SendKey_Shift("{TAB}")
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down Then
            SendKey("{TAB}")
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub



    ''' <summary>
    ''' Keeps clsPayment객체 in step with the typed amount and refreshes the change and remaining
    ''' labels; attached in Load to the cash, no-van card and card-month boxes.
    ''' </summary>
    Private Sub tbCardGum_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim obTextBox As TextBox

        obTextBox = sender

        With obTextBox
            ' An emptied box is refilled with "0"; that assignment re-enters this handler with
            ' "0", which passes the numeric test and pushes 0 into the payment object, and the
            ' zero is then selected so the next digit replaces it.
            If .Text.Length <= 0 Then
                .Text = 0
                .SelectAll()
                Exit Sub
            ' A lone minus sign is left alone until digits follow, since it is not numeric.
            ElseIf .Text = "-" Then
                Exit Sub
            ElseIf mIsMoneyKeyIn = True And IsNumeric(obTextBox.Text) Then
                If obTextBox.Name = "tbCashGum" Then
                    clsPayment객체.MoneyKeyInCash = .Text
                    lblChange.Label2.Text = clsPayment객체.MoneyChange
                    lblRemainGum.Label2.Text = clsPayment객체.MoneyRemain

                ElseIf obTextBox.Name = "tbCardGum" Then
                    clsPayment객체.MoneyKeyInCard = .Text
                    mIsMoneyKeyIn = False
                    ' Writes back whatever the payment object now holds as the card amount; the
                    ' flag stops the resulting TextChanged from repeating this block.
                    .Text = clsPayment객체.MoneyKeyInCard
                    mIsMoneyKeyIn = True
                    lblChange.Label2.Text = clsPayment객체.MoneyChange
                    lblRemainGum.Label2.Text = clsPayment객체.MoneyRemain
                ElseIf obTextBox.Name = "tbCardGumNoVan" Then
                    clsPayment객체.MoneyKeyInCard = .Text
                    mIsMoneyKeyIn = False
                    .Text = clsPayment객체.MoneyKeyInCard
                    mIsMoneyKeyIn = True
                    lblChange.Label2.Text = clsPayment객체.MoneyChange
                    lblRemainGum.Label2.Text = clsPayment객체.MoneyRemain
                End If

                ' Shift+End selects from the caret to the end of the text.
                SendKey("+{END}")
            End If


        End With

    End Sub

    ''' <summary>
    ''' Digits and Backspace pass; a minus only at the start and only when the text is not already
    ''' just "-"; a comma or period only after the first position; everything else is dropped.
    ''' tbCardNum is not filtered.
    ''' </summary>
    Private Sub tbCardGum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCashGum.KeyPress, tbCardGum.KeyPress, tbCardMonth.KeyPress, tbCardGumNoVan.KeyPress


        Dim objCashGum As System.Windows.Forms.TextBox
        objCashGum = sender
        With objCashGum
            Select Case e.KeyChar
                Case "0"c To "9"c 'Allow
                Case "-"c
                    If .SelectionStart > 0 Then e.Handled = True
                    If .Text.Substring(0) = "-" Then e.Handled = True
                Case ","c
                    If .SelectionStart = 0 Then e.Handled = True
                Case "."c
                    If .SelectionStart = 0 Then e.Handled = True
                Case ChrW(Keys.Back)
                Case Else
                    e.Handled = True
            End Select
        End With

    End Sub

    ''' <summary>
    ''' On leaving, reformats with thousands separators, e.g. 1234567 becomes "1,234,567" and 0
    ''' stays "0"; text that CDec cannot convert is left as typed.
    ''' </summary>
    Private Sub tbCardGum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCashGum.Leave, tbCardGum.Leave, tbCardMonth.Leave, tbCardGumNoVan.Leave

        Dim objCashGum As System.Windows.Forms.TextBox
        objCashGum = sender
        With objCashGum
            If .Text = "-" Then Exit Sub
            Try
                .Text = Format(CDec(.Text), "###,###,###,##0")
                If .Name = "tbCardGumNoVan" Then
                    tbCardGumNoVan.Text = .Text
                ElseIf .Name = "tbCardGum" Then
                    tbCardGum.Text = .Text
                End If

            Catch ex As Exception

            End Try

        End With


    End Sub


    ''' <summary>
    ''' Sets the title to the pay kind's enum name, puts the full amount into the input box, then
    ''' focuses and selects it so the first key replaces it. Both card kinds use tbCardGumNoVan.
    ''' </summary>
    Private Sub fmPay_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Text = m결재종류.ToString
        Select Case m결재종류
            Case clsPanme.ePayKind.현금결재
                tbCashGum.Text = NumStr(m결제금액)
                tbCashGum.Focus()
                tbCashGum.SelectAll()
            Case clsPanme.ePayKind.카드결재
                tbCardGumNoVan.Text = NumStr(m결제금액)
                tbCardGumNoVan.Focus()
                tbCardGumNoVan.SelectAll()
            Case clsPanme.ePayKind.카드결재NO_VAN
                tbCardGumNoVan.Text = NumStr(m결제금액)
                tbCardGumNoVan.Focus()
                tbCardGumNoVan.SelectAll()
        End Select
        Me.Visible = True
        Application.DoEvents()

        Domisol()
    End Sub

    ''' <summary>
    ''' Fills the combo from the S_DataValue column of clsPayment객체.CardList; setting index 0 raises
    ''' SelectedIndexChanged, so the first card name is stored in the payment object at once.
    ''' </summary>
    Private Sub AddCardList()
        Dim Idx As Integer = 0
        If Not clsPayment객체.CardList Is Nothing AndAlso clsPayment객체.CardList.Rows.Count > 0 Then
            For Idx = 0 To clsPayment객체.CardList.Rows.Count - 1
                cbcardList.Items.Add(clsPayment객체.CardList.Rows(Idx)("S_DataValue"))
            Next
            cbcardList.SelectedIndex = 0
        Else
            ' With no card kinds the dialog shows a message and closes.
            MsgBox("신용카드 구분 없음!")
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' bt닫기ESC.Click is also handled by bt닫기ESC_Click below; both set Cancel.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기ESC.Click
        CancelClick()

    End Sub

    Private Sub CancelClick()
        Me.DialogResult = DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Returns focus to the amount with it selected, so typing can go on after picking a card.
    ''' </summary>
    Private Sub cbcardList_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbcardList.DropDownClosed
        tbCardGumNoVan.Focus()
        tbCardGumNoVan.SelectAll()
    End Sub


    Private Sub cbcardList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbcardList.SelectedIndexChanged
        ' Passes the chosen card's index and name to clsPayment's default indexed property.
        clsPayment객체(Me.cbcardList.SelectedIndex) = Me.cbcardList.SelectedItem.ToString
    End Sub

    Private Sub tbCardGum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCashGum.Enter, tbCardGum.Enter, tbCardNum.Enter, tbCardMonth.Enter, tbCardGumNoVan.Enter
        m포커스 = sender
    End Sub

    ''' <summary>
    ''' Removes the selected part of the focused box, appends the digits from the button name
    ''' ("bt1000" gives "1000") and reformats through CDec. Example: with the whole amount selected,
    ''' bt1000 turns it into "1,000". Both branches produce the same text.
    ''' </summary>
    Private Sub bt숫자키패드_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt100.MouseDown, bt1000.MouseDown, bt8.MouseDown, bt6.MouseDown, bt5.MouseDown, bt4.MouseDown, bt3.MouseDown, bt2.MouseDown, bt1.MouseDown, bt0.MouseDown, bt9.MouseDown, bt7.MouseDown
        Dim Key As crystalButton
        Key = sender

        m포커스.Text = m포커스.Text.Remove(m포커스.SelectionStart, m포커스.SelectionLength)


        If Key.Name = "bt0" Or Key.Name = "bt100" Then
            If m포커스.Text.Length = 0 Then
                m포커스.Text = Key.Name.Replace("bt", "")
            Else
                m포커스.Text += Key.Name.Replace("bt", "")
            End If
            m포커스.Text = Format(CDec(m포커스.Text), "###,###,###,##0")
            m포커스.Focus()
            SendKey("+{END}")
        Else
            m포커스.Text += Key.Name.Replace("bt", "")
            m포커스.Text = Format(CDec(m포커스.Text), "###,###,###,##0")
            m포커스.Focus()
            SendKey("+{END}")
        End If
    End Sub

    ''' <summary>
    ''' In the boxes wired in Load, clearing raises TextChanged, which turns the box back into a
    ''' selected "0" and pushes 0.
    ''' </summary>
    Private Sub btCLS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCLS.MouseDown
        m포커스.Text = ""
        m포커스.Focus()

    End Sub

    ''' <summary>
    ''' Drops the last character and reformats, e.g. "150" becomes "15".
    ''' </summary>
    Private Sub btBS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btBS.MouseDown
        m포커스.Text = m포커스.Text.Substring(0, m포커스.Text.Length - 1)
        If m포커스.Text <> "-" Then m포커스.Text = Format(CDec(m포커스.Text), "###,###,###,##0")
        m포커스.Focus()
        SendKey("+{END}")
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so these shortcuts work while a text box has focus. With receipts on and a
    ''' card payment, Enter takes the card-slip path and F6 the receipt path; otherwise Enter prints
    ''' a receipt and F6 takes the cash-receipt or card-slip path.
    ''' </summary>
    Private Sub fmPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call KeySound()


        Select Case e.KeyCode

            Case Keys.F3
                Call bt인쇄안함F3_Click()
                e.Handled = True
            Case Keys.F4
                Call bt거래서F4_Click()
                e.Handled = True
            Case Keys.F5
                Call bt세금서F5_Click()
                e.Handled = True
            Case Keys.F6

                If util.cfg숫자(pos영수증출력, "", "") >= 1 AndAlso m결재종류 = clsPanme.ePayKind.카드결재 Then
                    bt영수증F6_Click()
                Else
                    bt영수증F8_Click()
                End If
                e.Handled = True
            Case Keys.Enter
                If util.cfg숫자(pos영수증출력, "", "") >= 1 AndAlso m결재종류 = clsPanme.ePayKind.카드결재 Then
                    Call bt영수증F8_Click()
                Else
                    Call bt영수증F6_Click()
                End If
                e.Handled = True
            Case Keys.Escape
                Call bt닫기ESC_Click()
                e.Handled = True
            Case Else
                e.Handled = False
        End Select

    End Sub

    ''' <summary>
    ''' Uses the same rule as the Enter key.
    ''' </summary>
    Private Sub bt현금영수증Enter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt현금영수증Enter.MouseDown
        If util.cfg숫자(pos영수증출력, "", "") >= 1 AndAlso m결재종류 = clsPanme.ePayKind.카드결재 Then
            bt영수증F8_Click()
        Else
            bt영수증F6_Click()
        End If

    End Sub

    ''' <summary>
    ''' With receipts on, cash takes the cash-receipt path and card the receipt path; with receipts
    ''' off the button takes the same path as the F6 key.
    ''' </summary>
    Private Sub bt영수증F6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt영수증F6.Click
        If util.cfg숫자(pos영수증출력, "", "") >= 1 Then
            If m결재종류 = clsPanme.ePayKind.현금결재 Then
                bt영수증F8_Click()
            Else
                bt영수증F6_Click()
            End If
        Else '영수증 출력안함
            bt영수증F8_Click()
        End If

    End Sub

    Private Sub bt세금서F5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt세금서F5.Click
        bt세금서F5_Click()
    End Sub

    Private Sub bt인쇄안함F3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄안함F3.Click
        bt인쇄안함F3_Click()
    End Sub

    Private Sub bt거래서F4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래서F4.Click
        bt거래서F4_Click()
    End Sub

    Private Sub bt닫기ESC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기ESC.Click
        bt닫기ESC_Click()
    End Sub

    ''' <summary>
    ''' Pattern shared by every payment path: a failing pos적색한도전표제한 check cancels the dialog, a
    ''' positive remaining amount is shown with "더결재하셔야 합니다" and keeps the dialog open, and m결재중여부
    ''' stops a repeat. The print mode is then set, doPayment runs and the form closes either way,
    ''' with OK only when doPayment returns True. This path and F4 do not check any button's Enabled
    ''' state.
    ''' </summary>
    Private Sub bt세금서F5_Click()
        If POSutil.pos적색한도전표제한(m결재테이블, m결제M결제금액) = False Then Me.DialogResult = DialogResult.Cancel : Exit Sub

        If util.drVAL(clsPayment객체.MoneyRemain, True) > 0 Then
            MsgBox(clsPayment객체.MoneyRemain & " 더결재하셔야 합니다", MsgBoxStyle.Critical, "결재금액부족!")
            Exit Sub
        ElseIf m결재중여부 Then
            Exit Sub
        End If

        ''''''2011-01-18

        m결재중여부 = True
        clsPayment객체.PrintMode = clsPayment.ePrintMode.거래명세서세금계산서
        m출력타입 = clsPayment객체.PrintMode
        If clsPayment객체.doPayment Then
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same as the tax-invoice path, with the plain statement mode.
    ''' </summary>
    Private Sub bt거래서F4_Click()
        If POSutil.pos적색한도전표제한(m결재테이블, m결제M결제금액) = False Then Me.DialogResult = DialogResult.Cancel : Exit Sub

        If util.drVAL(clsPayment객체.MoneyRemain, True) > 0 Then
            MsgBox(clsPayment객체.MoneyRemain & " 더결재하셔야 합니다", MsgBoxStyle.Critical, "결재금액부족!")
            Exit Sub
        ElseIf m결재중여부 Then
            Exit Sub
        End If
        ''''''2011-01-18

        m결재중여부 = True
        clsPayment객체.PrintMode = clsPayment.ePrintMode.거래명세서
        m출력타입 = clsPayment객체.PrintMode
        If clsPayment객체.doPayment Then
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cash-receipt or card-slip path, chosen by pay kind; blocked while bt현금영수증Enter is disabled.
    ''' m출력타입 is updated before the repeat guard, so a second press still records the mode.
    ''' </summary>
    Private Sub bt영수증F8_Click()
        If POSutil.pos적색한도전표제한(m결재테이블, m결제M결제금액) = False Then Me.DialogResult = DialogResult.Cancel : Exit Sub
        If util.drVAL(clsPayment객체.MoneyRemain, True) > 0 Then
            MsgBox(clsPayment객체.MoneyRemain & " 더결재하셔야 합니다", MsgBoxStyle.Critical, "결재금액부족!")
            Exit Sub
        ElseIf bt현금영수증Enter.Enabled = False Then
            Exit Sub
        End If

        If m결재종류 = clsPanme.ePayKind.현금결재 Then
            clsPayment객체.PrintMode = clsPayment.ePrintMode.현금영수증
        Else
            clsPayment객체.PrintMode = clsPayment.ePrintMode.신용카드
        End If

        m출력타입 = clsPayment객체.PrintMode
        ''''''2011-02-22
        If m결재중여부 Then Exit Sub
        m결재중여부 = True
        If clsPayment객체.doPayment Then
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Plain receipt path; blocked while bt영수증F6 is disabled.
    ''' </summary>
    Private Sub bt영수증F6_Click()

        If POSutil.pos적색한도전표제한(m결재테이블, m결제M결제금액) = False Then Me.DialogResult = DialogResult.Cancel : Exit Sub
        If util.drVAL(clsPayment객체.MoneyRemain, True) > 0 Then
            MsgBox(clsPayment객체.MoneyRemain & " 더결재하셔야 합니다", MsgBoxStyle.Critical, "결재금액부족!")

            Exit Sub
        ElseIf bt영수증F6.Enabled = False Then
            Exit Sub
        End If

        ''''''2011-02-22
        If m결재중여부 Then Exit Sub
        m결재중여부 = True
        clsPayment객체.PrintMode = clsPayment.ePrintMode.영수증출력
        m출력타입 = clsPayment객체.PrintMode
        If clsPayment객체.doPayment Then
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()

    End Sub
    ''' <summary>
    ''' No-printout path; blocked while bt인쇄안함F3 is disabled.
    ''' </summary>
    Private Sub bt인쇄안함F3_Click()
        If POSutil.pos적색한도전표제한(m결재테이블, m결제M결제금액) = False Then Me.DialogResult = DialogResult.Cancel : Exit Sub
        If util.drVAL(clsPayment객체.MoneyRemain, True) > 0 Then
            MsgBox(clsPayment객체.MoneyRemain & " 더결재하셔야 합니다", MsgBoxStyle.Critical, "결재금액부족!")

            Exit Sub
        ElseIf bt인쇄안함F3.Enabled = False Then
            Exit Sub
        End If
        ''''''2011-02-22
        If m결재중여부 Then Exit Sub
        m결재중여부 = True
        clsPayment객체.PrintMode = clsPayment.ePrintMode.영수증없음
        m출력타입 = clsPayment객체.PrintMode
        If clsPayment객체.doPayment Then
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub bt닫기ESC_Click()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, cancel included, so the caller always gets the cash box amount, the
    ''' change, and the change message (eMsg.거스름돈안내) with the formatted change.
    ''' </summary>
    Private Sub fmPay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ''''Double Pay용 업데이트
        n받은금액 = drVAL(tbCashGum.Text)
        n거스름돈 = clsPayment객체.MoneyChange
        InfoMessage(NumStr(clsPayment객체.MoneyChange)) = eMsg.거스름돈안내

    End Sub
End Class
