Imports System.Data.OleDb

''' <summary>
''' Modal dialog driven through its public fields. The caller fills in the slip, work kind,
''' customer, amounts and guraeVAT before showing it. Load totals the slip and pre-fills the boxes,
''' and the key handlers keep the discount amount and its tax in step. The enter handler writes the
''' resulting line into the calculation fields and closes with OK, while the cancel button or Escape
''' closes with Cancel.
''' </summary>
Public Class InHalin
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Slip whose grid fpS is scanned in Load; f.pos resolves a column header such as "금액" to its
    ''' column index.
    ''' </summary>
    Public oTio As TIOSHEET
    Public mDate As String = ""
    Public mJunNo As Int32
    ''' <summary>
    ''' Work kind of the line being discounted. It picks which total is shown as supply value, which
    ''' item-code set the enter handler uses, and it is copied into kind on return.
    ''' </summary>
    Public InWorkKind As Integer
    Public InWork As String = ""
    Public mCust As Integer
    Public mCustName As String = ""
    Public mJi As Integer
    Public mJiName As String
    ''' <summary>
    ''' 1 forces the discount tax to zero and disables its box. 2 or 3 makes the rate handler apply
    ''' the rate to supply plus VAT instead of supply alone.
    ''' </summary>
    Public guraeVAT As Integer

    '=====[ 계산처리 전역변수 ]=====
    Public bigo As String
    ''' <summary>
    ''' Used as the loop counter of Load's grid scan, so any value a caller stores here is
    ''' overwritten.
    ''' </summary>
    Public i As Integer
    Public kind As Integer
    Public daeche As Integer
    ''' <summary>
    ''' Read in Load before the grid scan reuses it (91 opens the dialog in points mode). It ends up
    ''' holding the item code chosen by the enter handler.
    ''' </summary>
    Public itemcode As Integer
    Public ea As Decimal
    Public price As Decimal
    ''' <summary>
    ''' Discount amount and its tax. On entry they seed the boxes as absolute values; on OK both are
    ''' negative.
    ''' </summary>
    Public gum As Decimal
    Public vat As Decimal
    ''' <summary>
    ''' Negated points redeemed by a points line; always 0 for a discount line.
    ''' </summary>
    Public POINT As Decimal
    Public itemname As String
    Public gyu As String
    Public danwi As String
    '//이전합계...
    '// 종류 및 변수
    Public RSUMEX As Decimal '과세 금액
    ''' <summary>
    ''' Running totals for the supply and VAT boxes. Load only accumulates RSUMEX, RSUMVAT and
    ''' RJI_PAN; the others show whatever the caller assigned, or zero.
    ''' </summary>
    Public RSUMVAT As Decimal '과세 vat
    Public RSUMIN As Decimal '수입 금액
    Public RSUMIBVAT As Decimal '수입 - vat
    Public RSUMJU As Decimal '용기
    Public RSUMSJ As Decimal '소주
    Public RSUMJK As Decimal '잡화
    Public RSUMJKVAT As Decimal '잡화 부가
    Public RBONJO As Decimal
    Public RHAJO As Decimal
    Public RJI_EX As Decimal '면세
    Public RJI_IN As Decimal '영세
    Public RJI_PAN As Decimal '판매
    ''' <summary>
    ''' Config keys built from config.cfgPREF, used to read the remembered tax category in Load and
    ''' write it back on close.
    ''' </summary>
    Dim mCFGHead As String = config.cfgPREF & "품목구분"
    Dim mCFGitem As String = config.cfgPREF & "품목구분.품목별"
    ''' <summary>
    ''' Category value read in Load; FormClosing writes only when the current choice differs from
    ''' it.
    ''' </summary>
    Dim mCFGval As String


#Region " Windows Form 디자이너에서 생성한 코드 "

    Public Sub New()
        MyBase.New()

        ' Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
    End Sub

#End Region

    ''' <summary>
    ''' Saves the chosen tax category as "과세", "면세" or "영세", skipping the write when it equals the
    ''' value read at load.
    ''' </summary>
    Private Sub InHalin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '품목구분 기억
        Dim Sql As String = ""
        If rd과세.Checked Then
            Sql &= "과세"
        ElseIf rd면세.Checked Then
            Sql &= "면세"
        Else
            Sql &= "영세"
        End If
        If mCFGval <> Sql Then
            util.cfg(mCFGHead, Sql)
        End If

    End Sub

    '//#########################################################################################################################
    '//#(단축키 및 창크기 지정)                                                                                                 #
    '//#########################################################################################################################
    Private Sub InHalin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see Escape before the focused control does, so KeyUp can cancel.
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, Me.bt할인포인트입력, Me.bt할인포인트취소)
        End If

        mCFGval = util.cfgRead(mCFGHead, mCFGitem, "")
        If mCFGval = "" Then mCFGval = mCFGitem

        ' A stored "면세" or "영세" maps to 1 or 2; otherwise the first character of the stored value
        ' is converted to a number. 0 selects taxable, 1 selects exempt, and anything else selects
        ' zero-rated. Each selection fires the category handler, which may clear and disable the
        ' tax box.
        Select Case If(mCFGval = "면세", 1, If(mCFGval = "영세", 2, CInt(util.drVAL(util.SUBS(mCFGval, 1, 1), True))))
            Case 0
                rd과세.Checked = True
            Case 1
                rd면세.Checked = True
            Case Else
                rd영세.Checked = True
        End Select

        ' Runs after the category is set, so a guraeVAT of 1 disables the tax box whatever
        ' category was restored.
        If Me.guraeVAT = 1 Then
            vat = 0
            tb할인세액.Enabled = False
        End If

        tb할인액.Text = util.TRG(util.ABS(CDec(util.drVAL(CStr(gum), True))), "########0")
        tb할인세액.Text = util.TRG(util.ABS(CDec(util.drVAL(CStr(vat), True))), "########0")
        tb공급가액.ReadOnly = True
        tb부가세.ReadOnly = True
        ' This check must come before the grid scan below, because the scan overwrites itemcode
        ' with each row's code. The points box is pre-filled with the sign-flipped gross, e.g. gum
        ' -5000 and vat -500 give 5500.
        If Me.itemcode = 91 Then
            rd포인트.Checked = True
            tb사용할포인트.Text = util.TRG((gum + vat) * -1, config.xxPICGUM)
        End If

        '//---- 할인액 계산(공급가액 및 부가가치세계산) 
        Dim conn As OleDbConnection = New OleDbConnection(config.ConnStr)
        conn.Open()
        For i = 0 To oTio.fpS.RowCount - 1
            Me.kind = oTio.fpS.Cells(i, oTio.f.pos("kind", True, True)).Value
            Me.itemcode = oTio.fpS.Cells(i, oTio.f.pos("코드", True, True)).Value
            ' Only rows with a positive code and kind 1, 3 or 22 count. Of these, only items whose
            ' 품목구분 ends in "1" are totalled, so the discount base covers taxable items only.
            If Me.itemcode > 0 And (kind = 1 Or kind = 3 Or kind = 22) Then
                Dim Itemchk As String = ItemUT.ItemReadFast(conn, "품목구분", itemcode, False, False)
                '//할인은 과세금액 내에서만처리(소주/잡화 영세/면세품이관해서)
                If util.drRIGHT(Itemchk.Trim, 1) = "1" Then
                    Select Case Me.InWorkKind
                        Case 1, 3
                            ' Totals are built by subtracting, so they carry the opposite sign of
                            ' the slip's cells: rows of 10000 and 5000 give RSUMEX = -15000.
                            RSUMEX = RSUMEX - oTio.fpS.Cells(i, oTio.f.pos("금액", True, True)).Value
                            RSUMVAT = RSUMVAT - oTio.fpS.Cells(i, oTio.f.pos("부가", True, True)).Value
                        Case 22 '// 판매수량
                            ' For work kind 22, the row's 합계 column is accumulated into RJI_PAN
                            ' instead of 금액.
                            RJI_PAN = RJI_PAN - oTio.fpS.Cells(i, oTio.f.pos("합계", True, True)).Value '//합계로 임시로 칠것//단위수량
                            RSUMVAT = RSUMVAT - oTio.fpS.Cells(i, oTio.f.pos("부가", True, True)).Value
                    End Select
                End If
            End If

        Next
        conn.Close()

        '//####################################################
        Select Case Me.InWorkKind
            '//과세
            Case 1, 3
                Me.tb공급가액.Text = RSUMEX
                Me.tb부가세.Text = RSUMVAT
                '//영세/면세
            Case 2, 4
                Me.tb공급가액.Text = RSUMIN
                Me.tb부가세.Text = RSUMIBVAT
                '//소주
            Case 13
                Me.tb공급가액.Text = RSUMJU
                '//용기
            Case 23
                Me.tb공급가액.Text = RSUMSJ
                '//잡화
            Case 14
                Me.tb공급가액.Text = RSUMJK
                Me.tb부가세.Text = RSUMJKVAT
            Case 15
                Me.tb공급가액.Text = RBONJO
            Case 16
                Me.tb공급가액.Text = RHAJO
            Case 17
                Me.tb공급가액.Text = RJI_EX
            Case 18
                Me.tb공급가액.Text = RJI_IN
            Case 19
                Me.tb공급가액.Text = RJI_PAN
            Case 22
                Me.tb공급가액.Text = RJI_PAN
                Me.tb부가세.Text = RSUMVAT
            Case Else
                Me.tb공급가액.Text = 0
        End Select
        ' Reformats whichever raw total was assigned above into the configured money picture.
        Me.tb공급가액.Text = util.TRG(CDec(util.drVAL(Me.tb공급가액.Text, True)), config.xxPICGUM)
        Me.tb부가세.Text = util.TRG(CDec(util.drVAL(Me.tb부가세.Text, True)), config.xxPICGUM)

        Me.tb할인비고.Text = Me.bigo

        Me.tb할인율.Text = util.TRA(0, "00.00", "", -1, -1)
    End Sub

    '//#########################################################################################################################
    '//#(입력)                                                                                                                  #
    '//#########################################################################################################################
    Private Sub bt할인포인트입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt할인포인트입력.Click
        ' Discount mode. A tax-box value strictly between 0 and 1 is read as a rate: amount 10000
        ' with 0.1 gives tax 1000. This is then rounded to 2 decimals when svGUMSOSU ≥ 1;
        ' otherwise it is rounded when svFBANOL ≤ 1, passed to util.소수올림 when svFBANOL is 3, or
        ' truncated with drINT.
        If rd할인.Checked Then
            Me.gum = util.drVAL(tb할인액.Text, True)
            Me.vat = util.drVAL(tb할인세액.Text, True)
            If Me.vat > 0 And Me.vat < 1 Then
                Me.vat = Me.gum * Me.vat
                If config.svGUMSOSU >= 1 Then
                    Me.vat = util.ROUND(Me.vat, 2)
                Else
                    If config.svFBANOL <= 1 Then Me.vat = util.ROUND(Me.vat, 0) Else If config.svFBANOL = 3 Then Me.vat = util.소수올림(Me.vat) Else Me.vat = util.drINT(Me.vat)
                End If
                tb할인세액.Text = util.TRG(Me.vat, config.xxPICGUM)
            End If

            Me.ea = 1
            Me.bigo = tb할인비고.Text
            Me.daeche = Me.mJi
            ' Work kinds 2, 4, 13 and 23 use codes 99, 95 or 93 for taxable, exempt or zero-rated
            ' lines; every other kind uses 98, 94 or 92.
            If util.ASCAN(New Integer() {2, 4, 13, 23}, Me.InWorkKind) > -1 Then
                If rd과세.Checked Then
                    itemcode = 99
                ElseIf rd면세.Checked Then
                    itemcode = 95
                Else
                    itemcode = 93
                End If
            Else
                If rd과세.Checked Then
                    itemcode = 98
                ElseIf rd면세.Checked Then
                    itemcode = 94
                Else
                    itemcode = 92
                End If
            End If
            '//메인에서 부호반전해서 처리해야됨 음수로보냄
            Me.price = util.drVAL(tb할인액.Text, True) * -1
            Me.gum = util.drVAL(tb할인액.Text, True) * -1
            Me.vat = util.drVAL(tb할인세액.Text, True) * -1
            Me.POINT = 0
            ' A zero total leaves DialogResult unset, so the dialog stays open with focus on the
            ' rate box.
            If (Me.gum + Me.vat) = 0 Then
                tb할인율.Focus() : Exit Sub
            End If
        Else
            ' Points mode. The redeemed points are treated as a gross amount and split by 1.1:
            ' 5500 points gives price and gum -5000, vat -500 and POINT -5500.
            Dim tPoint As Decimal = util.drVAL(tb사용할포인트.Text, True)
            ' Asking for more than the balance shown in lb현재포인트 resets the request to that balance
            ' and keeps the dialog open.
            If tPoint > util.drVAL(lb현재포인트.Text, True) Then
                MsgBox("사용포인트가 보유포인트보다 많습니다. 확인후 입력하세요.")
                tb사용할포인트.Text = lb현재포인트.Text
                tb사용할포인트.Focus()
                Exit Sub
            End If
            '//연결구분
            itemcode = 91
            ea = 1
            price = util.ROUND(tPoint / 1.1, 0)
            gum = price
            vat = tPoint - gum

            price = price * -1
            gum = gum * -1
            vat = vat * -1
            POINT = tPoint * -1
            bigo = tb할인비고.Text
            daeche = Me.mJi
        End If


        ' Shared tail for both modes. It fills the item name, spec and unit fields from the chosen
        ' code, then setting OK closes the modal dialog.
        kind = Me.InWorkKind
        itemname = ItemUT.ItemRead("품명", itemcode, False, False)
        gyu = ItemUT.ItemRead("규격", itemcode, False, False)
        '//수량/판매수량 입력
        danwi = ItemUT.ItemRead("단위수량", itemcode, False, False)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Recomputes the tax from the discount amount. When svFBANOL3 ≤ 1, the tax is amount ×
    ''' svFBUGA. Otherwise an existing vat between -1 and 1 is treated as a rate, and any other vat
    ''' is kept. The result uses the same rounding rules as the enter handler, or is zero when
    ''' guraeVAT is 1.
    ''' </summary>
    Private Sub 계산()
        gum = util.drVAL(tb할인액.Text, True)
        If config.svFBANOL3 <= 1 Then Me.vat = gum * config.svFBUGA _
                Else If Me.vat < 1 And Me.vat > -1 Then Me.vat = gum * Me.vat
        If Me.guraeVAT = 1 Then
            Me.vat = 0
        Else
            If config.svGUMSOSU >= 1 Then
                Me.vat = util.ROUND(Me.vat, 2)
            Else
                If config.svFBANOL <= 1 Then Me.vat = util.ROUND(Me.vat, 0) Else If config.svFBANOL = 3 Then Me.vat = util.소수올림(Me.vat) Else Me.vat = util.drINT(Me.vat)
            End If
        End If

        tb할인액.Text = util.TRG(CDec(util.drVAL(tb할인액.Text, True)), config.xxPICGUM)
        tb할인세액.Text = util.TRG(Me.vat, config.xxPICGUM)
        ' Shows 0.1 when the tax came out zero but svFBUGA is non-zero. The tax box and enter
        ' handlers later read 0.1 as a rate and turn it into amount × 0.1.
        If Me.vat = 0 And config.svFBUGA <> 0 Then tb할인세액.Text = 0.1
    End Sub
    '//#########################################################################################################################
    '//#(할인율입력)                                                                                                            #
    '//#########################################################################################################################
    Private Sub tb할인액_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb할인액.KeyPress
        ' Enter or Tab recalculates the tax only while the tax box is enabled; otherwise focus
        ' skips to the remark.
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            If tb할인세액.Enabled Then
                계산()
                tb할인세액.Focus()
            Else
                tb할인비고.Focus()
            End If
        End If
    End Sub

    Private Sub tb할인율_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb할인율.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            ' Gross mode applies the rate to supply plus VAT, then splits the result by 1.1. For
            ' example, 100000 + 10000 at 10% gives 11000, which becomes a discount of 10000 and a
            ' tax of 1000.
            If Me.guraeVAT = 2 Or Me.guraeVAT = 3 Or config.cfgFJUN_GUM = 4 Or config.cfgFJUN_GUM = 5 Then
                Dim tGum As Decimal = util.TRG((util.drVAL(tb공급가액.Text, True) + util.drVAL(tb부가세.Text, True)) * util.drVAL(tb할인율.Text, True) / 100, config.xxPICGUM)
                tb할인액.Text = util.TRG(util.ROUND(tGum / 1.1, 0), config.xxPICGUM)
                tb할인세액.Text = util.TRG(tGum - util.drVAL(tb할인액.Text, True), config.xxPICGUM)
                If tb할인세액.Enabled Then
                    tb할인세액.Focus()
                Else
                    tb할인비고.Focus()
                End If
                '// 과세/면세 2009.06.27
            Else '// 일반//전체
                ' Plain mode applies the rate to the supply value alone, e.g. 50000 at 5% gives
                ' 2500, and 계산 then derives the tax.
                tb할인액.Text = util.TRG(util.drVAL(tb공급가액.Text, True) * util.drVAL(tb할인율.Text, True) / 100, config.xxPICGUM)
                If tb할인세액.Enabled Then
                    계산()
                    tb할인세액.Focus()
                Else
                    tb할인비고.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub tb할인세액_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb할인세액.GotFocus
        tb할인세액.SelectAll()
    End Sub

    ''' <summary>
    ''' Same rate-to-amount conversion as the enter handler, so a typed 0.1 becomes a tax figure
    ''' before focus moves on.
    ''' </summary>
    Private Sub tb할인세액_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb할인세액.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            gum = util.drVAL(tb할인액.Text, True)
            vat = util.drVAL(tb할인세액.Text, True)
            If vat > 0 And vat < 1 Then
                vat = gum * vat
                If config.svGUMSOSU >= 1 Then
                    vat = util.ROUND(vat, 2)
                Else
                    If config.svFBANOL <= 1 Then vat = util.ROUND(vat, 0) Else If config.svFBANOL = 3 Then vat = util.소수올림(vat) Else vat = util.drINT(vat)
                End If
            End If
            tb할인세액.Text = util.TRG(vat, config.xxPICGUM)
            tb할인비고.Focus()
        End If
    End Sub

    Private Sub tb할인비고_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb할인비고.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            ' Enter or Tab in the remark box submits the dialog directly.
            bt할인포인트입력_Click(sender, e)
        End If
    End Sub
    '//#########################################################################################################################
    '//#(취소)                                                                                                                  #
    '//#########################################################################################################################
    Private Sub bt할인포인트취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt할인포인트취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    '//#########################################################################################################################
    '//#(윈도우 닫기)                                                                                                           #
    '//#########################################################################################################################
    Private Sub InHalin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt할인포인트취소_Click(sender, e)
        End Select
    End Sub

    Private Sub tb할인액_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt할인액.GotFocus
        tb할인액.SelectAll()
    End Sub

    ''' <summary>
    ''' Treats the typed amount as gross: 11000 becomes a discount of 10000 and a tax of 1000. The
    ''' local gum shadows the field, so the field is left unchanged.
    ''' </summary>
    Private Sub 나누기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt나누기.Click
        Dim gum As Decimal = util.drVAL(tb할인액.Text, True)
        tb할인액.Text = util.TRG(util.ROUND(gum / 1.1, 0), config.xxPICGUM)
        tb할인세액.Text = util.TRG(gum - util.drVAL(tb할인액.Text, True), config.xxPICGUM)
    End Sub

    ''' <summary>
    ''' Shared by all three category buttons. Only a taxable choice keeps the tax box editable;
    ''' exempt or zero-rated zeroes it first.
    ''' </summary>
    Private Sub rd면세_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd과세.CheckedChanged, rd면세.CheckedChanged, rd영세.CheckedChanged
        If rd과세.Checked Then
            tb할인세액.Enabled = True
        Else
            tb할인세액.Text = util.TRG(0, config.xxPICGUM)
            tb할인세액.Enabled = False
        End If
    End Sub

    Private Sub tb할인액_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb사용할포인트.TextChanged, tb할인액.TextChanged, tb할인세액.TextChanged
        Dim tb As TextBox
        Dim txt As String
        tb = CType(sender, TextBox)
        txt = tb.Text
        ' When the text holds a period or comma, modCommon.SendKey is given End followed by four
        ' Backspace keys.
        If util.drAT(".", txt, False) > 0 OrElse util.drAT(",", txt, False) > 0 Then
            modCommon.SendKey("{END}")
            modCommon.SendKey("{BACKSPACE}")
            modCommon.SendKey("{BACKSPACE}")
            modCommon.SendKey("{BACKSPACE}")
            modCommon.SendKey("{BACKSPACE}")
        End If
    End Sub

    Private Sub rd할인_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd할인.CheckedChanged
        gb할인.Enabled = rd할인.Checked
        gb포인트.Enabled = rd포인트.Checked
    End Sub

    ''' <summary>
    ''' Selecting points mode recalculates the customer's balance with a hidden 포인트관리 instance on
    ''' its own connection and copies the result into lb현재포인트. This also runs during Load when
    ''' itemcode is 91.
    ''' </summary>
    Private Sub rd포인트_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd포인트.CheckedChanged
        gb할인.Enabled = rd할인.Checked
        gb포인트.Enabled = rd포인트.Checked
        If rd포인트.Checked Then
            Dim conn As OleDbConnection = New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim f As New 포인트관리
            Try
                f.p거래처코드 = mCust
                f.F포인트재계산(conn)

                lb현재포인트.Text = f.tb현재포인트.Text
            Finally
                f.Dispose()
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens point management for the customer, titled with the customer's 상호, and copies the
    ''' balance back after the modal dialog closes.
    ''' </summary>
    Private Sub bt포인트관리조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt포인트관리조회.Click
        Dim f As New 포인트관리
        f.Text = "포인트관리 - " & DBUtil.GuraeRead("상호", mCust, False, False) & "  "
        f.p거래처코드 = mCust
        f.ShowDialog()
        lb현재포인트.Text = f.tb현재포인트.Text
        f.Dispose()
    End Sub

End Class
