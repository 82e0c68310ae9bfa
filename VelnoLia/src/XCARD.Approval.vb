Option Strict Off
Option Explicit On

Imports System.Data.OleDB
Imports FarPoint.Win

Imports ed6Ijd6V48tSg9p6EG

Imports System
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing

Imports System.Windows.Forms
Imports System.IO

Partial Public Class XCARD
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성된 코드 "

#End Region

    Private ator As Integer

    ''' <summary>
    ''' Drives both directions of a terminal transaction from one button, with atou choosing the
    ''' direction. If atou matches its marker string, the slip is already approved and this cancels
    ''' it. Otherwise the inputs are validated, a new approval is requested, and atou is set to that
    ''' marker, so the next click takes the cancel path. is카드승인_승인취소_완료 is set only when a request
    ''' succeeds; every early Exit or Return leaves it unchanged.
    ''' </summary>
    Private Sub bt승인및취소요청_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt승인및취소요청.Click

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(20308) Then Return
        Dim cardInfo As sCardInfo
        cardInfo.CARD_WORK = eCARD_WORK.승인
        ' The kind is 1 when the cash-receipt option is checked and 0 otherwise, cast to
        ' eCARD_KIND before the terminal sees it.
        cardInfo.CARD_KIND = CType(IntIF(rd현금영수증.Checked, 1, 0), eCARD_KIND)
        cardInfo.CARD_OK_TM6 = STRT(DTOC(dt승인일.Value), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784436), "")
        cardInfo.CARD_OK_NO = tb승인번호.Text
        cardInfo.GUM = drVAL(tb승인금액.Text)
        cardInfo.VAT = drVAL(tb부가세.Text)
        cardInfo.BONGSA = drVAL(tb봉사료.Text)
        ' drVAL turns the instalment text into a number, so a typed or selected month count is
        ' carried as a value on the request.
        cardInfo.CARD_HALBU = drVAL(cb할부개월수.Text)
        Dim result As sCardResult
        If atou = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784442) Then
            Dim cmd As OleDbCommand, conn As OleDbConnection, work구분 As String

            work구분 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784448)
            ' Comparing the approval date with today's date, both in the same format, picks the
            ' operation. A same-day approval becomes an approval cancel, and an earlier one
            ' becomes a refund with a different work label.
            If cardInfo.CARD_OK_TM6 = STRT(DTOC(Today), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784460), "") Then
                cardInfo.CARD_WORK = eCARD_WORK.승인취소
            Else
                cardInfo.CARD_WORK = eCARD_WORK.환불
                work구분 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784466)
            End If

            ' Answering No returns before the terminal is contacted, so no state or database row
            ' changes.
            If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784474) & work구분 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784516), MsgBoxStyle.YesNo, work구분) = MsgBoxResult.No Then Return
            result = go카드승인_카드승인취소(cardInfo)

            ' A negative nResult means the terminal request failed; the form is left as it was and
            ' the completion flag is not set.
            If result.nResult < 0 Then SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784548), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784564)) : Exit Sub
            ' The result time is split by position: characters 1 to 8 become the cancel date and
            ' characters 10 to 17 the cancel time, so the ninth character is skipped.
            dt승인취소일.Value = CTOD(SUBS(result.CARD_OK_TM, 1, 8)) : tb승인취소시각.Text = SUBS(result.CARD_OK_TM, 10, 8)
            If work구분 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784576) Then
                rd승인취소.Checked = True
            Else
                rd환불.Checked = True
            End If

            conn = New OleDbConnection(ConnStr) : conn.Open()
            cmd = conn.CreateCommand()
            ' Two 50-character text parameters are added by name and then filled: the work label
            ' and the YEAR4 value of the result time. The command text itself is built by
            ' appending ator to a fixed string.
            cmd.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784588), OleDbType.VarChar, 50)
            cmd.Parameters.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784612), OleDbType.VarChar, 50)
            cmd.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784638)).Value = work구분
            cmd.Parameters(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784662)).Value = YEAR4(result.CARD_OK_TM)
            cmd.CommandText = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784688) & ator
            ' A database error is only shown in a message box; the terminal cancel has already
            ' gone through and is not rolled back.
            Try : cmd.ExecuteNonQuery()
            Catch ex As Exception : MsgBox(ex.Message) : End Try
            F카드목록읽기(conn, "")
            conn.Close()

        Else
            ' Purchase entries need both a business number and a card number; focus goes to the
            ' card number field so the user can fix it.
            If (rd매입.Checked AndAlso ((tb사업번호.Text.Trim = "") Or (tb카드번호.Text.Trim = ""))) Then MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784802)) : tb카드번호.Focus() : Exit Sub
            If drVAL(tb승인금액.Text) = 0 Then MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784872)) : tb승인금액.Focus() : Exit Sub
            ' i선택거래처코드 must be non-zero, meaning a trading partner has been chosen, because it is
            ' passed to the terminal as p판매처.
            If i선택거래처코드 = 0 Then MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784896)) : tb거래처.Focus() : Exit Sub

            ' Blanking the approval time and number makes the request a fresh approval rather than
            ' a reference to an earlier one.
            cardInfo.CARD_OK_TM6 = "" : cardInfo.CARD_OK_NO = ""

            result = go카드승인_카드승인취소(cardInfo)
            If result.nResult < 0 Then SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784922), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784938)) : Exit Sub

            atou = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784950)

            bt상태.ForeColor = System.Drawing.Color.Red
            ' Uses the same positional split as the cancel path: date from characters 1 to 8 and
            ' time from characters 10 to 17. The terminal's approval number replaces whatever was
            ' typed.
            dt승인일.Value = CTOD(SUBS(result.CARD_OK_TM, 1, 8)) : tb승인시각.Text = SUBS(result.CARD_OK_TM, 10, 8) : tb승인번호.Text = result.CARD_OK_NO

            tb카드번호.Text = result.CARD_NO : tb카드회사.Text = result.CARD_COMP : tb매입사.Text = result.CARD_MCOMP : tb단말기번호.Text = result.CARD_TERMI
            ' atqa runs only after a successful approval, once the card, company, acquirer and
            ' terminal fields hold the terminal's values.
            atqa(sender, e)
        End If
        is카드승인_승인취소_완료 = True
    End Sub

    ''' <summary>
    ''' Switches the form between editing and browsing. Input controls follow isEnabled, while the
    ''' layout, search and ledger-print controls always get the opposite value. The amount, tax,
    ''' instalment and approval controls are toggled only when the e6EgGHlmH check returns False. No
    ''' value is assigned to the result, so callers get Nothing.
    ''' </summary>
    Private Function 입력가능설정(ByVal isEnabled As Boolean) As Object
        If Not enOkNhWuVuCNOPbMVj.e6EgGHlmH(20312) Then
            gb매출매입.Enabled = isEnabled : gb과세면세.Enabled = isEnabled : cb할부개월수.Enabled = isEnabled : gb신용현금.Enabled = isEnabled : gb승인.Enabled = isEnabled
            tb승인금액.Enabled = isEnabled : tb과세금액.Enabled = isEnabled : tb부가세.Enabled = isEnabled : tb면세금액.Enabled = isEnabled : tb봉사료.Enabled = isEnabled : tb승인번호.Enabled = isEnabled : dt승인일.Enabled = isEnabled : tb승인시각.Enabled = isEnabled
        End If

        dt승인취소일.Enabled = isEnabled : tb승인취소시각.Enabled = isEnabled

        tb카드번호.Enabled = isEnabled : tb거래처.Enabled = isEnabled : tb사업번호.Enabled = isEnabled : tb카드회사.Enabled = isEnabled : tb매입사.Enabled = isEnabled : tb단말기번호.Enabled = isEnabled
        tb비고.Enabled = isEnabled

        bt양식변경.Enabled = Not isEnabled : gb검색.Enabled = Not isEnabled : bt카드대장인쇄.Enabled = Not isEnabled
    End Function

    ''' <summary>
    ''' A disabled request button copies the save button's colours. An enabled one gets white text,
    ''' with a blue background when its caption equals one specific string and red otherwise.
    ''' </summary>
    Private Sub 승인버튼색설정()
        If bt승인및취소요청.Enabled = False Then
            bt승인및취소요청.ForeColor = bt저장.ForeColor : bt승인및취소요청.BackColor = bt저장.BackColor : Exit Sub
        End If

        bt승인및취소요청.ForeColor = System.Drawing.Color.White
        If bt승인및취소요청.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784956) Then
            bt승인및취소요청.BackColor = System.Drawing.Color.Blue
        Else
            bt승인및취소요청.BackColor = System.Drawing.Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Builds the card-ledger grid from a user-chosen column layout. The layout string's first two
    ''' characters give the column count; if they read as zero, the default layout in formInfo(0, 0)
    ''' is used. Column i's index into formInfo is read from the two characters starting at position
    ''' i*4-1. With a count of 2, the indexes come from characters 3–4 and 7–8, so each column takes
    ''' four characters after the count.
    ''' </summary>
    Private Sub fp초기화()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(20316) Then Return

        Dim i, idx As Integer

        Dim formInfo As Array = F051_카드기입장(51)
        Dim g As String = cfgRead(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784968), formInfo(0, 0), "")
        If drVAL(SUBS(g, 1, 2)) = 0 Then g = formInfo(0, 0)
        Dim cnt As Integer = Val(SUBS(g, 1, 2))

        ' If CHK_FORM rejects the count or the layout string, the method exits before atph is
        ' replaced, and the grid keeps its previous definition.
        If CHK_FORM(cnt, formInfo.GetUpperBound(0), g, "") = False Then Exit Sub

        atph = New fp유틸(fp)
        ReDim atph.spFIELD(cnt - 1, 4)
        For i = 1 To cnt
            idx = Val(SUBS(g, i * 4 - 1, 2))
            atph.spFIELD(i - 1, 0) = formInfo(idx, 1)
            atph.spFIELD(i - 1, 1) = formInfo(idx, 4) : atph.spFIELD(i - 1, 3) = formInfo(idx, 2)
            ' Column 4 keeps the zero-based form index (idx - 1). Columns 0, 1 and 3 copy the
            ' name, width and type data from formInfo columns 1, 4 and 2.
            atph.spFIELD(i - 1, 4) = idx - 1
        Next
        atph.F항목변경값불러오기(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3784988))

        With atph
            ' spEXTEND holds 31 two-part entries, indexes 0 to 30. Entries whose second part is an
            ' empty string carry only a first value.
            ReDim .spEXTEND(30, 1)
            .spEXTEND(0, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785008) : .spEXTEND(0, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785026)
            .spEXTEND(1, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785032) : .spEXTEND(1, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785040)
            .spEXTEND(2, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785046) : .spEXTEND(2, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785068)
            .spEXTEND(3, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785074) : .spEXTEND(3, 1) = ""
            .spEXTEND(4, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785086) : .spEXTEND(4, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785098)
            .spEXTEND(5, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785104) : .spEXTEND(5, 1) = ""
            .spEXTEND(6, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785116) : .spEXTEND(6, 1) = ""
            .spEXTEND(7, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785130) : .spEXTEND(7, 1) = ""
            .spEXTEND(8, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785138) : .spEXTEND(8, 1) = ""
            .spEXTEND(9, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785150) : .spEXTEND(9, 1) = ""
            .spEXTEND(10, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785162) : .spEXTEND(10, 1) = ""
            .spEXTEND(11, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785170) : .spEXTEND(11, 1) = ""
            .spEXTEND(12, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785182) : .spEXTEND(12, 1) = ""
            .spEXTEND(13, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785192) : .spEXTEND(13, 1) = ""
            .spEXTEND(14, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785204) : .spEXTEND(14, 1) = ""
            .spEXTEND(15, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785216) : .spEXTEND(15, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785228)
            .spEXTEND(16, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785234) : .spEXTEND(16, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785244)
            .spEXTEND(17, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785250) : .spEXTEND(17, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785262)
            .spEXTEND(18, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785268) : .spEXTEND(18, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785278)
            .spEXTEND(19, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785284) : .spEXTEND(19, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785296)
            .spEXTEND(20, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785302) : .spEXTEND(20, 1) = ""
            .spEXTEND(21, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785314) : .spEXTEND(21, 1) = ""
            .spEXTEND(22, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785326) : .spEXTEND(22, 1) = ""
            .spEXTEND(23, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785334) : .spEXTEND(23, 1) = ""
            .spEXTEND(24, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785350) : .spEXTEND(24, 1) = ""
            .spEXTEND(25, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785364) : .spEXTEND(25, 1) = ""
            .spEXTEND(26, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785376) : .spEXTEND(26, 1) = ""
            .spEXTEND(27, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785386) : .spEXTEND(27, 1) = ""
            .spEXTEND(28, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785398) : .spEXTEND(28, 1) = ""
            .spEXTEND(29, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785412) : .spEXTEND(29, 1) = ""
            .spEXTEND(30, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785426) : .spEXTEND(30, 1) = ""
        End With

        ' ColumnCount is reset to zero before fp정의 rebuilds the columns from atph. The first two
        ' columns stay frozen while scrolling, and selection covers one whole row at a time.
        fpS.ColumnCount = 0 : atph.fp정의(False, True) : fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both : fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row : fpS.Rows.Default.Resizable = False : fpS.FrozenColumnCount = 2

        ' Every column is made sortable and read-only, so the ledger cannot be edited directly in
        ' the grid.
        For idx = 0 To fpS.ColumnCount - 1
            fpS.Columns(idx).AllowAutoSort = True : fpS.Columns(idx).Locked = True '컬럼의 속성을 변경해야 할때 이것을 추가하여 컬럼번호만 알면 폭넓은 응용이 가능
        Next

        ' This two-argument Columns call selects a range, from the column found by pos to the last
        ' column, and hides all of it. The next line hides one more column on its own.
        fpS.Columns(atph.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785434), True, True), fpS.Columns.Count() - 1).Visible = False
        fpS.Columns(atph.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785452), True, True)).Visible = False
    End Sub

    Private Sub bt양식변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(20320) Then Return
        Dim form As New frm양식변경(51)
        form.MinimizeBox = False

        ' Column widths are saved before the grid is rebuilt and then put back by position,
        ' because the rebuild resets them. Any column with a width of 0, or beyond the saved
        ' count, gets 50.
        If form.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim widths(), i, width As Integer, conn As OleDbConnection
            ReDim widths(fpS.ColumnCount)
            For i = 0 To fpS.ColumnCount() - 1
                widths(i) = fpS.Columns(i).Width
            Next
            fp초기화()
            For i = 0 To fpS.Columns.Count() - 1
                If i <= widths.GetUpperBound(0) Then
                    width = widths(i)
                Else
                    width = 0
                End If
                fpS.Columns(i).Width = IIf(width = 0, 50, width)
            Next
            conn = New OleDbConnection(ConnStr) : conn.Open() : F카드목록읽기(conn, "") : conn.Close()
        End If
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the slip context (date, slip number, partner, work kind, the slip sheets, the
    ''' mini-printer list and the pre-edit amount and VAT) onto a new C카드단말기. It then sets the print
    ''' and deduction options and returns whatever go카드승인및취소 returns. The terminal object is created
    ''' only when the e6EgGHlmH check returns False.
    ''' </summary>
    Private Function go카드승인_카드승인취소(ByVal cardInfo As sCardInfo) As sCardResult
        Dim terminal As C카드단말기 = Nothing
        If Not enOkNhWuVuCNOPbMVj.e6EgGHlmH(20324) Then
            terminal = New C카드단말기
            With terminal
                .mDate = mDate : .mJunNo = mJunNo : .p판매처 = i선택거래처코드 : .p판매처Name = tb거래처.Text : .InWorkKind = InWorkKind
                .f전표 = f전표 : .Fps가상전표 = Fps전표
                .al미니프린터_인쇄정보 = al미니프린터_인쇄정보
                .gum수정전 = gum수정전 : .vat수정전 = vat수정전
                .is현금영수증 = is현금영수증
            End With
        End If
        terminal.is카드영수증재발행 = False
        terminal.is이중빼기방지 = False

        '0:항상인쇄 1:구매용출력안함  2:공급자용출력안함
        If cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785460), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785482), "") = 1 Then
            ' When the first setting reads 1, a second setting decides which copy is suppressed.
            ' Only an exact match with one string suppresses the supplier copy; any other value
            ' suppresses the buyer copy.
            If cfgRead(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785488), "", "") = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785512) Then
                terminal.p공급자용인쇄 = 2   '공급자용 출력안함
            Else
                terminal.p공급자용인쇄 = 1   '구매자용 출력안함
            End If
        Else
            terminal.p공급자용인쇄 = 0
        End If

        terminal.is소득공제 = rd소득공제.Checked

        terminal.pCardInfo = cardInfo
        ' The combo box object itself is handed over, not its text, so the terminal code works on
        ' the same control the user sees.
        terminal.cb할부개월수 = cb할부개월수

        ' The approval amount is read again from the text box and passed as an argument, apart
        ' from the GUM value already in pCardInfo.
        Return terminal.go카드승인및취소(drVAL(tb승인금액.Text))
    End Function

    ''' <summary>
    ''' Loads terminal settings from a file under XDIR and passes them to FDK실행. When the file is
    ''' missing, a message is shown and nothing is sent. atqv must return at least four rows,
    ''' because one value is read from each of rows 0 to 3; with Option Strict Off, the first three
    ''' are converted to Integer when passed.
    ''' </summary>
    Private Sub FDK설정파일실행()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(20328) Then Return

        Dim path As String = XDIR & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785518)
        If Not File.Exists(path) Then MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785538)) : Exit Sub

        Dim table As DataTable : table = atqv(path)
        FDK실행(table.Rows(0).Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785572)), table.Rows(1).Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785584)), table.Rows(2).Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785596)), table.Rows(3).Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785608)))
    End Sub

    ''' <summary>
    ''' Creates one library handle, sets four named inputs, executes one named command and reports
    ''' one of three outcomes. A return of 0, a return of -1000 and any other value each show a
    ''' different message. The handle is destroyed only on the normal path.
    ''' </summary>
    Private Sub FDK실행(ByVal value1 As Integer, ByVal value2 As Integer, ByVal value3 As Integer, ByVal value4 As String)
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(20332) Then Return

        Try
            Dim nHandle As Integer
            Dim nRetVal As Integer = 0
            nHandle = FirstDataDLL.FDK_Creat()

            FirstDataDLL.FDK_Input(nHandle, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785620), value1)
            FirstDataDLL.FDK_Input(nHandle, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785632), value2)
            FirstDataDLL.FDK_Input(nHandle, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785646), value3)
            FirstDataDLL.FDK_Input(nHandle, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785662), value4)
            nRetVal = FirstDataDLL.FDK_Execute(nHandle, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785684))
            If 0 = nRetVal Then
                MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785768))
            ElseIf -1000 = nRetVal Then
                MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785806))
            Else
                MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785844))
            End If

            FirstDataDLL.FDK_Destroy(nHandle)
        Catch ex As Exception
            ' The exception text is shown, then the exception is thrown again, so the caller still
            ' has to handle the failure.
            MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3785882) & ex.ToString)
            Throw ex
        End Try

    End Sub

End Class
