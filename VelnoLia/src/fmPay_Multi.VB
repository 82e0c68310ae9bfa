Imports System.Data.OleDb

Public Class fmPay_Multi

    Public clsPayment_Multi객체 As clsPayment_Multi
    Private b포인트사용 As Boolean
    Private decPayMoney As Decimal
    Private dtbGum As DataTable
    Private dtbGumDetail As DataTable
    Private epPayKind As clsPanme.ePayKind
    Private decTot As Decimal
    Private tbTaget As TextBox
    Private mPrintMode As clsPayment_Multi.ePrintMode

    Private mb바코드resend As Boolean
    Private mdr바코드row As DataRow
    Private m거래처 As Integer
    Private m현금승인번호 As String
    Private m카드승인번호 As String
    Private m포인트거부색 As Color
    Private m포인트포커스색 As Color

    Public ReadOnly Property PrintMode As clsPayment_Multi.ePrintMode
        Get
            Return mPrintMode
        End Get
    End Property

    Private Sub fmPay_Multi_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Visible = False

        lblTotGum.Body_Caption = NumStr(decPayMoney)   '결제금액
        lblJunJan.Body_Caption = NumStr(decTot)        '전잔금
        lblTotIpgum.Body_Caption = "0"              '합계금액
        lblMisu.Body_Caption = NumStr(decTot + decPayMoney) '미수액

        tbCashGum.Text = "0"
        tbCashGum.SelectAll()
        tbCardGum.Text = "0"
        tbBankGum.Text = "0"

        AddHandler tbCashGum.TextChanged, AddressOf tbCashGum_TextChanged
        AddHandler tbCardGum.TextChanged, AddressOf tbCashGum_TextChanged
        AddHandler tbBankGum.TextChanged, AddressOf tbCashGum_TextChanged
        AddHandler tb사용할포인트.TextChanged, AddressOf tbCashGum_TextChanged

        If mb바코드resend = False Then
            clsPayment_Multi객체 = New clsPayment_Multi(dtbGum, decPayMoney, decTot)
        Else
            clsPayment_Multi객체 = New clsPayment_Multi(dtbGum, decPayMoney, decTot, mdr바코드row)
        End If

        Call SetCardBank()

        If F특수업종(55) Then
            btNoPrt.Enabled = False ' 약국 영수증인쇄 없음 요청 반영
            btPrtMini.Enabled = False ' 약국 영수증인쇄 없음 요청 반영
        End If

        If cfg숫자("복합결재세금계산서사용", POS코드, "") = 0 Then
            bt현금승인.Visible = False
            bt카드승인.Visible = False
            bt현금승인.CaptionText = ""
            bt카드승인.CaptionText = ""
        End If

        '포인트
        Dim dt포인트조회 As New 포인트관리
        dt포인트조회.p거래처코드 = m거래처
        Dim conn포인트 As New OleDbConnection(ConnStr)
        conn포인트.Open()
        dt포인트조회.F포인트재계산(conn포인트)
        Me.lb현재포인트.Text = dt포인트조회.tb현재포인트.Text
        conn포인트.Close()
    End Sub
    Private Sub SetCardBank()
        '카드/수표박스 초기화
        If ((clsPayment_Multi객체.BankList IsNot Nothing) AndAlso (clsPayment_Multi객체.BankList.Rows.Count > 0)) Then
            Dim i As Integer
            For i = 0 To clsPayment_Multi객체.BankList.Rows.Count - 1
                cbBankList.Items.Add(clsPayment_Multi객체.BankList.Rows(i)("bank_short"))
            Next
            cbBankList.SelectedIndex = 0
        Else
            Me.tbBankGum.Visible = False
            Me.cbBankList.Visible = False
        End If

        If clsPayment_Multi객체.CardList IsNot Nothing AndAlso clsPayment_Multi객체.CardList.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To clsPayment_Multi객체.CardList.Rows.Count - 1
                cbCardList.Items.Add(clsPayment_Multi객체.CardList.Rows(i)("card_short"))
            Next
            cbCardList.SelectedIndex = 0
        Else
            Me.bt카드승인.Visible = False
            Me.tbCardGum.Visible = False
            Me.cbCardList.Visible = False
            MsgBox("현재 셋팅된 카드사 정보가 없습니다.. 변경은 관리자에게 문의...")
        End If

        Dim DRS() As DataRow
        DRS = dtbGumDetail.Select("gum_type='1'")
        If DRS.Length > 0 Then
            Me.tbCashGum.Text = NumStr(DRS(0)("detail_gum"))
        End If

        DRS = dtbGumDetail.Select("gum_type='3'")
        If DRS.Length > 0 Then
            Me.tbBankGum.Text = NumStr(DRS(0)("detail_gum"))
            Me.cbBankList.SelectedIndex = CType(clsPayment_Multi객체.BankList.Select("bank_short='" & DRS(0)("bank_short").ToString)(0)("index"), Integer)
        End If

        DRS = dtbGumDetail.Select("gum_type='2'")
        If DRS.Length > 0 Then
            Me.tbCardGum.Text = NumStr(DRS(0)("detail_gum"))
            Me.cbCardList.SelectedIndex = CType(clsPayment_Multi객체.CardList.Select("card_short='" & DRS(0)("card_short").ToString)(0)("index"), Integer)
        End If
    End Sub

    Private Function IsEnterCharacter(a As Char, b As TextBox) As Boolean

        If Convert.ToString(a) = "-" And InStr(b.Text, "-") Then Return True

        If Not Convert.ToString(a) = vbBack And Not CStr(a) = vbLf Then
            Return CType(IIf(IsNumeric(a), True, False), Boolean)
        End If
    End Function

    Private Sub tbCashGum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCashGum.KeyDown, tbCardGum.KeyDown, tbBankGum.KeyDown, tb사용할포인트.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKey(Chr(9))
        ElseIf e.KeyCode = Keys.Up Then
            SendKey_Shift(Chr(9))
        ElseIf e.KeyCode = Keys.Down Then
            SendKey(Chr(9))
        Else
            'Do Nothing .. No message send for preventing the beep out when press the enter key.
            e.Handled = False
        End If
    End Sub

    Private Sub tbCashGum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        With txt
            If .Text.Length <= 0 Then
                .Text = "0"
                .SelectAll()
            ElseIf .Text = "." Then
                Exit Sub
            ElseIf IsNumeric(txt.Text) Then
                If txt.Name = "tbCashGum" Then
                    clsPayment_Multi객체.MoneyCash = .Text
                    Me.lblMisu.Body_Caption = clsPayment_Multi객체.NowJan
                    Me.lblTotIpgum.Body_Caption = clsPayment_Multi객체.TotIpgum
                ElseIf txt.Name = "tbCardGum" Then
                    clsPayment_Multi객체.MoneyCard = .Text
                    Me.lblMisu.Text = clsPayment_Multi객체.NowJan
                    Me.lblTotIpgum.Body_Caption = clsPayment_Multi객체.TotIpgum
                ElseIf txt.Name = "tbBankGum" Then
                    clsPayment_Multi객체.MoneyBank = .Text
                    Me.lblMisu.Text = clsPayment_Multi객체.NowJan
                    Me.lblTotIpgum.Body_Caption = clsPayment_Multi객체.TotIpgum
                ElseIf txt.Name = "tb사용할포인트" Then
                    clsPayment_Multi객체.Money포인트 = .Text
                    Me.lblMisu.Text = clsPayment_Multi객체.NowJan
                    Me.lblTotIpgum.Body_Caption = clsPayment_Multi객체.TotIpgum
                End If
            End If
        End With

    End Sub

    Private Sub tbCashGum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사용할포인트.Enter, tbCardGum.Enter, tbCashGum.Enter, tbBankGum.Enter
        Dim txt As TextBox = CType(sender, TextBox)
        tbTaget = txt
        With txt
            'message setting....
            Select Case .Name
                Case "tbCashGum"
                    lblMessage.TitleText = "★ 결재유형 선택후 금액을 확인 후 개별금액을 입력해주세요."
                    pnCashgum.BkColor = ucPanelTitleV.eBkColor.Sub_Yellow
                    '금액셋팅
                    lblMisu.Body_Caption = clsPayment_Multi객체.NowJan
                    lblTotIpgum.Body_Caption = clsPayment_Multi객체.TotIpgum
                Case "tbCardGum"
                    lblMessage.TitleText = "★ 결재유형 선택후 금액입력 사용카드사를 확인 후 개별금액을 입력해주세요."
                    pnCardGum.BkColor = ucPanelTitleV.eBkColor.Sub_Yellow
                    cbCardList.BackColor = Color.LemonChiffon
                    lblMisu.Body_Caption = clsPayment_Multi객체.NowJan
                    lblTotIpgum.Body_Caption = clsPayment_Multi객체.TotIpgum
                Case "tbBankGum"
                    lblMessage.TitleText = "★ 결재유형 선택후 금액을 입력하고 사용은행사를 확인후 입력해주세요."
                    pnBankGum.BkColor = ucPanelTitleV.eBkColor.Sub_Yellow
                    cbBankList.BackColor = Color.LemonChiffon
                    lblMisu.Body_Caption = clsPayment_Multi객체.NowJan
                    lblTotIpgum.Body_Caption = clsPayment_Multi객체.TotIpgum
                Case "tb사용할포인트"
                    lblMessage.TitleText = "★ 포인트를 사용할 경우 금액을 입력하고 "
                    pn포인트.BkColor = ucPanelTitleV.eBkColor.Sub_Yellow
                    lb현재포인트.BackColor = m포인트포커스색
                    lblMisu.Body_Caption = clsPayment_Multi객체.NowJan
            End Select
            txt.Focus()
            txt.SelectAll()

        End With

    End Sub
    Private Sub Number_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles bt9.MouseDown, bt8.MouseDown, bt7.MouseDown, bt6.MouseDown, bt5.MouseDown, bt4.MouseDown, bt3.MouseDown, bt2.MouseDown, bt1.MouseDown, bt0.MouseDown
        tbTaget.Text = tbTaget.Text.Remove(tbTaget.SelectionStart, tbTaget.SelectionLength) ' 부분선택 후 숫자입력시 수정 안되는 문제 해결
        tbTaget.Text = tbTaget.Text + DirectCast(sender, crystalButton).Name.Replace("bt", "").Replace("Right", "")
        tbTaget.Text = Format(CDec(tbTaget.Text), "######0")

        tbTaget.Focus()
        SendKey(Chr(9))

    End Sub
    Private Sub tb_CLS(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btCLS.MouseDown
        tbTaget.Focus()
        tbTaget.Text = "0"
        tbTaget.SelectAll()
    End Sub
    Private Sub tb_Jan(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btJan.MouseDown
        tbTaget.Focus()
        tbTaget.Text = "0"
        tbTaget.Text = clsPayment_Multi객체.NowJan
        tbTaget.SelectAll()
    End Sub
    Private Sub fmPay_Multi_Loaded(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = epPayKind.ToString
        epPayKind = clsPanme.ePayKind.기타결재            '초기화
        System.Windows.Forms.Application.DoEvents()
        Me.Visible = True

        Domisol()

        tbCashGum.Focus()
    End Sub
    Private Sub cbCardList_Enter(sender As Object, e As System.EventArgs) Handles cbCardList.Enter
        pnCardGum.BkColor = ucPanelTitleV.eBkColor.Sub_Yellow
        cbCardList.BackColor = Color.LemonChiffon
    End Sub
    Private Sub cbBankList_Enter(sender As Object, e As System.EventArgs) Handles cbBankList.Enter
        pnBankGum.BkColor = ucPanelTitleV.eBkColor.Sub_Yellow
        cbBankList.BackColor = Color.LemonChiffon
    End Sub
    Private Sub cbCardList_TextChanged(sender As Object, e As System.EventArgs) Handles cbCardList.TextChanged
        Me.tbCardGum.Focus()
    End Sub
    Private Sub cbBankList_TextChanged(sender As Object, e As System.EventArgs) Handles cbBankList.TextChanged
        Me.tbBankGum.Focus()
    End Sub
    Private Sub cbCardList_Leave(sender As Object, e As System.EventArgs) Handles cbCardList.Leave
        If tbCardGum.Focused = False Then
            pnCardGum.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
            cbCardList.BackColor = Color.PowderBlue
        End If
    End Sub
    Private Sub cbBankList_Leave(sender As Object, e As System.EventArgs) Handles cbBankList.Leave
        If tbBankGum.Focused = False Then
            pnBankGum.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
            cbBankList.BackColor = Color.PowderBlue
        End If
    End Sub
    Private Sub tb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCashGum.KeyPress, tbCardGum.KeyPress, tbBankGum.KeyPress, tb사용할포인트.KeyPress
        Dim txt As TextBox = CType(sender, TextBox)
        With e
            Select Case .KeyChar
                Case "0"c To "9"c
                Case "-"c
                    If txt.SelectionStart > 0 Then .Handled = True
                    If txt.Text.Substring(0) = "-" Then .Handled = True ' 하나만찍어야되
                Case ","c
                    If txt.SelectionStart = 0 Then .Handled = True
                Case "."c
                    If txt.SelectionStart = 0 Then .Handled = True
                Case "."c
                Case vbBack
                Case Else : .Handled = True
            End Select
        End With
    End Sub
    Private Sub tb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCashGum.Leave, tbCardGum.Leave, tbBankGum.Leave, tb사용할포인트.Leave
        Dim txt As TextBox = CType(sender, TextBox)
        Select Case txt.Name
            Case "tbCashGum"
                pnCashgum.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
            Case "tbCardGum"
                If cbCardList.Focused = False Then
                    pnCardGum.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
                    cbCardList.BackColor = Color.PowderBlue
                End If
            Case "tbBankGum"
                If cbBankList.Focused = False Then
                    pnBankGum.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
                    cbBankList.BackColor = Color.PowderBlue
                End If
            Case "tb사용할포인트"
                pn포인트.BkColor = ucPanelTitleV.eBkColor.Sub_Blue
                lb현재포인트.BackColor = m포인트거부색
        End Select
        If txt.Text = "0" Then Exit Sub

        Try
            txt.Text = Format(CDec(txt.Text), "##,##0")
        Catch ex As Exception
            txt.SelectAll()
            txt.Focus()
        End Try
    End Sub

    Private Sub btUp_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles btUp.MouseDown
        tbTaget.Focus()
        SendKey_Shift(Chr(9))
    End Sub


    Private Sub btDown_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btDown.MouseDown
        tbTaget.Focus()
        SendKey(Chr(9))
    End Sub

    Private Sub btBS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btBS.MouseDown
        tbTaget.Focus()
        tbTaget.Text = tbTaget.Text.Substring(0, tbTaget.Text.Length - 1)
        SendKey(Chr(9))
    End Sub

    Private Sub btEnd_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles bt1000.MouseDown, bt100.MouseDown
        tbTaget.Focus()

        Dim WorkPayMoney As String = ""
        If IsNumeric(tbTaget.Text.Trim) And (tbTaget.Text.Trim.Length < 10) Then
            tbTaget.Text = (CDec(tbTaget.Text) * CType(DirectCast(sender, crystalButton).Name.Replace("btJun", ""), Decimal)).ToString
        Else
            tbTaget.Text = tbTaget.Text + DirectCast(sender, crystalButton).Name.Replace("btJun", "")
        End If

        SendKey(Chr(9))
    End Sub
    Private Sub btENTER_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btEnter.MouseDown
        tbTaget.Focus()
        SendKey(Chr(13))
    End Sub

    Private Sub btMinus_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btMinus.MouseDown
        tbTaget.Focus()
        tbTaget.Text = "-"
        SendKey(Chr(9))
    End Sub
    Private Sub cbCardList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbCardList.SelectedIndexChanged
        '선택된 아이템 저장
        clsPayment_Multi객체(cbCardList.SelectedIndex) = cbCardList.SelectedItem.ToString
        Me.tbCardGum.Focus()
    End Sub
    Private Sub cbBankList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbBankList.SelectedIndexChanged
        '선택된 아이템 저장
        clsPayment_Multi객체.BankName(cbBankList.SelectedIndex) = cbBankList.SelectedItem.ToString
        Me.tbBankGum.Focus()
    End Sub
    Private Sub Functionkey(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Application.DoEvents()
        KeySound()
        Select Case e.KeyCode
            Case Keys.F3
                Call btNoPrt_Click()
                e.Handled = True
            Case Keys.F4
                Call btPrtGurae_Click()
                e.Handled = True
            Case Keys.F5
                If btPrtVat.Enabled Then
                    Call btPrtMulti_Click()
                    e.Handled = True
                End If
            Case Keys.F6
                Call btPrtMini_Click()
                e.Handled = True
            Case Keys.Escape
                Call btClose_Click()
                e.Handled = True
            Case Else
                e.Handled = False
        End Select
    End Sub
    Private Sub btPrtMini_Click(sender As System.Object, e As System.EventArgs) Handles btPrtMini.Click
        Call btPrtMini_Click()
    End Sub
    Private Sub btPrtGurae_Click(sender As System.Object, e As System.EventArgs) Handles btPrtGurae.Click
        Call btPrtGurae_Click()
    End Sub
    Private Sub btNoPrt_Click(sender As System.Object, e As System.EventArgs) Handles btNoPrt.Click
        Call btNoPrt_Click()
    End Sub
    Private Sub btPrtMulti_Click(sender As System.Object, e As System.EventArgs) Handles btPrtVat.Click
        Call btPrtMulti_Click()
    End Sub
    Private Sub btClose_Click(sender As System.Object, e As System.EventArgs) Handles btClose.Click
        Call btClose_Click()
    End Sub
    Private Sub btPrtMulti_Click()
        If pos적색한도전표제한(dtbGum, drVAL(clsPayment_Multi객체.NowJan, True)) = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel : Exit Sub

        clsPayment_Multi객체.p현금승인번호 = m현금승인번호
        clsPayment_Multi객체.p카드승인번호 = m카드승인번호
        If clsPayment_Multi객체.doPayment = True Then
            mPrintMode = clsPayment_Multi.ePrintMode.거래명세서세금계산서
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub
    Private Sub btPrtGurae_Click()
        If pos적색한도전표제한(dtbGum, drVAL(clsPayment_Multi객체.NowJan, True)) = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel : Exit Sub

        clsPayment_Multi객체.p현금승인번호 = m현금승인번호
        clsPayment_Multi객체.p카드승인번호 = m카드승인번호
        If clsPayment_Multi객체.doPayment = True Then
            mPrintMode = clsPayment_Multi.ePrintMode.거래명세서
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub btPrtMini_Click()
        If pos적색한도전표제한(dtbGum, drVAL(clsPayment_Multi객체.NowJan, True)) = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel : Exit Sub

        If btPrtMini.Enabled = True Then
            clsPayment_Multi객체.p현금승인번호 = m현금승인번호
            clsPayment_Multi객체.p카드승인번호 = m카드승인번호
            If clsPayment_Multi객체.doPayment = True Then
                mPrintMode = clsPayment_Multi.ePrintMode.영수증출력
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If


    End Sub
    Private Sub btNoPrt_Click()
        If pos적색한도전표제한(dtbGum, drVAL(clsPayment_Multi객체.NowJan, True)) = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel : Exit Sub

        If btNoPrt.Enabled Then
            clsPayment_Multi객체.p현금승인번호 = m현금승인번호
            clsPayment_Multi객체.p카드승인번호 = m카드승인번호
            If clsPayment_Multi객체.doPayment = True Then
                mPrintMode = clsPayment_Multi.ePrintMode.영수증없음
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub
    Private Sub btClose_Click()

        If bt현금승인.CaptionText = "승인취소" OrElse bt카드승인.CaptionText = "승인취소" Then
            MsgBox("승인취소후의 처리방식때문에 승인취소작업후 복합결재완료바랍니다")
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub bt현금승인_Click(sender As System.Object, e As System.EventArgs) Handles bt현금승인.Click
        If pos적색한도전표제한(dtbGum, drVAL(clsPayment_Multi객체.NowJan, True)) = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel : Exit Sub
        Dim i거래구분 As Integer
        Dim i판매처 As Integer
        Dim i직영다락 As Integer

        If SetInfo.AllowIpgum AndAlso dtbGum.Rows.Count = 0 Then
            If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
                i거래구분 = 3
                i판매처 = xPos판매처(0)
            Else
                i거래구분 = 22
                i판매처 = SetInfo.JijomCode
                i직영다락 = xPos판매처(1)
            End If

        ElseIf dtbGum.Rows(0)(1) = 3 Or dtbGum.Rows(0)(1) = 5 Or dtbGum.Rows(0)(1) = 11 Then
            i거래구분 = 3
            i판매처 = dtbGum.Rows(0)(2)
        ElseIf dtbGum.Rows(0)(1) = 22 Or dtbGum.Rows(0)(1) = 28 Then
            i거래구분 = 22
            i판매처 = SetInfo.JijomCode
            i직영다락 = dtbGum.Rows(0)(3)

        Else
            i거래구분 = dtbGum.Rows(0)(24)
            i판매처 = dtbGum.Rows(0)(25)
        End If
        Dim gumCard As New InGumCard
        gumCard.isDR_POS = True
        gumCard.mDate = DTOC(Today, False, 0)
        gumCard.mJunNo = 0
        gumCard.InWorkKind = i거래구분
        gumCard.mCust = i판매처
        gumCard.mJi = i직영다락
        gumCard.p승인번호 = m현금승인번호
        gumCard.p카드금액 = drVAL(clsPayment_Multi객체.MoneyCash, True)
        gumCard.is현금영수증 = True
        gumCard.is복합결재승인only = True
        If bt현금승인.CaptionText = "승인" Then
            gumCard.go승인취소 = False
        Else
            gumCard.go승인취소 = True

        End If

        If gumCard.ShowDialog = Windows.Forms.DialogResult.OK Then
            m현금승인번호 = gumCard.tb승인번호.Text
            If bt현금승인.CaptionText = "승인" Then
                bt현금승인.CaptionText = "승인취소"
            Else
                bt현금승인.CaptionText = "승인"
            End If


        End If
    End Sub
    Private Sub bt카드승인_Click(sender As System.Object, e As System.EventArgs) Handles bt카드승인.Click
        If pos적색한도전표제한(dtbGum, drVAL(clsPayment_Multi객체.NowJan, True)) = False Then Me.DialogResult = Windows.Forms.DialogResult.Cancel : Exit Sub

        Dim i거래구분 As Integer
        Dim i판매처 As Integer
        Dim i직영다락 As Integer

        If SetInfo.AllowIpgum AndAlso dtbGum.Rows.Count = 0 Then
            If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
                i거래구분 = 3
                i판매처 = xPos판매처(0)
            Else
                i거래구분 = 22
                i판매처 = SetInfo.JijomCode
                i직영다락 = xPos판매처(1)
            End If

        ElseIf dtbGum.Rows(0)(1) = 3 Or dtbGum.Rows(0)(1) = 5 Or dtbGum.Rows(0)(1) = 11 Then
            i거래구분 = 3
            i판매처 = dtbGum.Rows(0)(2)
        ElseIf dtbGum.Rows(0)(1) = 22 Or dtbGum.Rows(0)(1) = 28 Then
            i거래구분 = 22
            i판매처 = xPos판매처(1)
            i직영다락 = dtbGum.Rows(0)(3)
        Else
            i거래구분 = dtbGum.Rows(0)(1)
            i판매처 = dtbGum.Rows(0)(2)
        End If

        Dim gumCard As New InGumCard
        gumCard.isDR_POS = True
        gumCard.mDate = DTOC(Today, False, 0)
        gumCard.mJunNo = 0
        gumCard.mCust = i판매처
        gumCard.mJi = i직영다락
        gumCard.InWorkKind = i거래구분
        gumCard.is카드영수증인쇄생략 = True
        gumCard.p승인번호 = m카드승인번호
        gumCard.p카드금액 = drVAL(clsPayment_Multi객체.MoneyCard, True)
        gumCard.is현금영수증 = False
        gumCard.is복합결재승인only = True
        If bt카드승인.CaptionText = "승인" Then
            gumCard.go승인취소 = False
        Else
            gumCard.go승인취소 = True

        End If


        If gumCard.ShowDialog = Windows.Forms.DialogResult.OK Then
            m카드승인번호 = gumCard.tb승인번호.Text
            If bt카드승인.CaptionText = "승인" Then
                bt카드승인.CaptionText = "승인취소"
            Else
                bt카드승인.CaptionText = "승인"
            End If

            '카드결재후에는 무조건 복합결재완료
            btPrtMini_Click()

        End If

    End Sub


    Private Sub bt포인트관리조회_Click(sender As System.Object, e As System.EventArgs) Handles bt포인트관리조회.Click

        Dim 포인트조회 As New 포인트관리
        If mdr바코드row Is Nothing Then
            포인트조회.Text = "포인트관리[" & GuraeRead("", m거래처, False, False) & "]"
        Else
            포인트조회.Text = "포인트관리[" & mdr바코드row("cName") & "]"
        End If
        포인트조회.p거래처코드 = m거래처
        포인트조회.ShowDialog()
        Me.lb현재포인트.Text = 포인트조회.tb현재포인트.Text
    End Sub


    Private Sub tb포인트사용TextChanged(sender As Object, e As EventArgs) Handles tb사용할포인트.TextChanged
        If drVAL(tb사용할포인트.Text, True) > drVAL(lb현재포인트.Text, True) Then
            SIGN("현재포인트보다 큰 사용포인트가 입력되었습니다.", 2, "POS", True, False, True)
            tb사용할포인트.Text = Me.lb현재포인트.Text
        End If
    End Sub

    Private Sub tb포인트사용_load(sender As Object, e As EventArgs) Handles bt포인트관리조회.Load

    End Sub

End Class
