Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    '전표대장 속성
    Private zpz As String   '설정값
    Private zqa As String   '설정구역
    Private zqb As String

    Private zqc As String
    Private zqf As String
    Private zqg As String
    Private zqh As String
    Private zql As String
    Private zqm As String
    Private zqn As String
    Private zqv As String
    Private zqy As String
    Private zqz As String
    Private zra As Boolean

    Private zrb As String
    Private zrc As String
    Private zrd As String
    Private zre As String
    Private zrf As String
    Private zrg() As String
    Private zrh As String
    Private zri As String
    Private zrj As String

    Private zrk As String
    Private zrl As String
    Private zrm As String
    Private zrn As String
    Private zro As String
    Private zrp As String
    Private zrq() As String
    Private zrt As fp유틸
    Private zrv As String
    Private zrx As Boolean

    '열위치
    Private zsf As Integer  '거래내용
    Private zsg As Integer  '총액
    Private zsh As Integer  '매입
    Private zsi As Integer  '수수료
    Private zsj As Integer  '가수금
    Private zsk As Integer  '해외
    Private zsl As Integer  '오더번호
    Private zsm As Integer
    Private zsn As Integer
    Private zso As FarPoint.Win.Spread.CellType.CheckBoxCellType
    Private zsp As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private zsq As FarPoint.Win.Spread.CellType.TextCellType
    Private zsr As Boolean
    Private zsy As String
    Private zts As Boolean

    ''' <summary>
    ''' Builds the grid in a fixed order: fp유틸 defines the columns, fixed indexes drive header spans
    ''' and colors, and everything is locked except the editable columns. Totals and labels are then
    ''' cleared, and zue, LoadViewSettings, zuj and zuk run in that sequence before permissions and
    ''' the fixed-employee rule are applied. zrx and zts become True only after all of it has run,
    ''' so any code that reads them sees a fully built form.
    ''' </summary>
    Private Sub J_LandefenCard1906_Load(a As Object, b As EventArgs) Handles MyBase.Load
        ' When en("") returns True nothing is built: fp, the labels and the settings fields keep
        ' their designer state, and LoadViewSettings is never reached.
        If en("") = True Then Exit Sub
        zrt = New fp유틸(fp)
        ' The field table has 21 rows with an empty first row. Only rows 5, 6 and 7 carry xxPICGUM
        ' as their second entry; every other row leaves it empty.
        zrt.spFIELD = {{"", "", ""}, {eng(140784), "", ""}, _
                       {eng(140796), "", ""}, {eng(140808), "", ""}, _
                       {eng(140818), "", ""}, {eng(140830), xxPICGUM, ""}, _
                       {eng(140842), xxPICGUM, ""}, {eng(140852), xxPICGUM, ""}, _
                       {eng(140864), "", ""}, {eng(140878), "", ""}, _
                       {eng(140890), "", ""}, {eng(140898), "", ""}, _
                       {eng(140910), "", ""}, {eng(140918), "", ""}, _
                       {eng(140928), "", ""}, {eng(140936), "", ""}, _
                       {eng(140944), "", ""}, {eng(140952), "", ""}, _
                       {eng(140964), "", ""}, {eng(140976), "", ""}, _
                       {eng(140984), "", ""}}
        ' spEXTEND must be assigned before fp정의 runs, since that call consumes both spFIELD and
        ' spEXTEND.
        zrt.spEXTEND = {{eng(140992), ""}, {eng(141002), eng(141020)}, _
                        {eng(141026), eng(141046)}, {eng(141052), eng(141072)}, _
                        {eng(141078), eng(141096)}, {eng(141102), eng(141124)}, _
                        {eng(141130), ""}, _
                        {eng(141142), ""}, _
                        {eng(141156), ""}, _
                        {eng(141170), ""}, _
                        {eng(141184), ""}, _
                        {eng(141198), ""}, _
                        {eng(141210), ""}}
        zrt.fp정의(False, True)

        ' These indexes must agree with the column order produced by fp정의 above. Every lock, span
        ' and color below addresses columns by these numbers, not by name.
        zsf = 11 '거래내용
        zsg = 12 '총액
        zsh = 13 '매입
        zsi = 14 '수수료
        zsj = 15 '가수금
        zsk = 16 '해외
        zsl = 17 '오더번호
        zsm = 20 '확정일자
        zsn = 10 '공백

        fpS.ColumnHeader.RowCount = 2
        ' Header row 0 gets two spans. The first covers columns 0 through 10 (width zsf = 11). The
        ' second starts at column 11 and spans 10 columns, so it ends at column 20, the zsm
        ' column.
        fpS.AddColumnHeaderSpanCell(0, 0, 1, zsf)
        fpS.AddColumnHeaderSpanCell(0, zsf, 1, 10)

        fpS.ColumnHeader.Cells(0, 0).CellType = zsq
        fpS.ColumnHeader.Cells(0, 0).Text = eng(141222)
        fpS.ColumnHeader.Cells(0, zsf).Text = eng(141234)

        fpS.ColumnHeader.Cells(0, 0).BackColor = ColorTranslator.FromHtml(eng(141246))
        fpS.ColumnHeader.Cells(0, zsf).BackColor = ColorTranslator.FromHtml(eng(141264))

        Dim i As Integer, j As Integer

        ' Tints every existing data row in columns 0 through zsn (10), which matches the first
        ' header span.
        For i = 0 To zsn
            For j = 0 To fpS.RowCount - 1
                fpS.Cells(j, i).BackColor = ColorTranslator.FromHtml(eng(141282))
            Next
        Next
        ' The LineBorder flags turn on only the right edge. Applied to column 10, this draws a
        ' single divider between the two header groups.
        Dim jj As New FarPoint.Win.LineBorder(System.Drawing.ColorTranslator.FromHtml(eng(141300)), 1, False, False, True, False)
        fp.ActiveSheet.Columns(zsn).Border = jj

        ' The column that pos finds for an empty key becomes a centered checkbox column. It is
        ' locked by the default style below and unlocked again after the permissions step.
        fpS.Columns(zrt.pos("", True, True)).CellType = zso
        fpS.Columns(zrt.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        ' Locks every cell by default, so only the columns unlocked after this line accept edits.
        fpS.DefaultStyle.Locked = True
        fpS.Columns(zrt.pos(eng(141318), True, True)).Locked = False '거래내용
        fpS.Columns(zsh).Locked = False '매입
        fpS.Columns(zsg).Locked = False '총액
        fpS.Columns(zsj).Locked = False '가수금
        fpS.Columns(zsi).Locked = False '수수료
        fpS.Columns(zrt.pos(eng(141326), True, True)).Locked = False
        fpS.Columns(zrt.pos(eng(141336), True, True)).Locked = False

        Dim pz() As String = {eng(141344), eng(141352)}
        zsp.Items = pz
        ' The combo column's choices are exactly the two entries in pz.
        fpS.Columns(zrt.pos(eng(141364), True, True)).CellType = zsp '입출금구분
        fpS.Columns(zrt.pos(eng(141376), True, True)).Locked = False '수수료구분


        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell

        ' Header alignment covers every column starting at 0, but the text cell type starts at
        ' column 1. This leaves header cell 0 free for the checkbox type assigned later.
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.ColumnHeader.Columns(1, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single

        ' Column 0, the checkbox column, is left out, so only columns 1 and up sort when their
        ' header is clicked.
        For i = 1 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
        Next

        ' The Excel export button appears only when zrv is an empty string.
        Me.bt액셀출력.Visible = (zrv = "")
        ' For the two matching IDs, every column from the found position to the last one is shown.
        ' For any other ID, the range starting at a different lookup key is hidden.
        If config.xID = eng(141388) Or config.xID = eng(141396) Then

            fpS.Columns(zrt.pos(eng(141408), True, True), fpS.Columns.Count - 1).Visible = True
        Else
            fpS.Columns(zrt.pos(eng(141418), True, True), fpS.Columns.Count - 1).Visible = False
        End If
        ' Clears all rows, so the earlier per-row tinting affects only rows that existed before
        ' this line.
        fpS.RowCount = 0
        Me.lb조회일시.Text = ""
        Me.lb안내.Text = ""


        lb총금액.Text = ""
        lb총_건수.Text = ""
        lb총매입금액.Text = ""
        lb총매입_건수.Text = ""
        lb총취소금액.Text = ""
        lb총취소_건수.Text = ""
        lb총가수금.Text = ""
        lb총가수금_건수.Text = ""
        lb총건수.Text = ""
        lb카드내역안내.Visible = True

        lb카드내역안내.Text = eng(141428)

        chk카드대장.Checked = True
        Me.btn거래처자동매칭.Visible = False
        lb거래처중복.Text = eng(141488)
        lb가수금.Text = eng(141510)
        Label5.Text = eng(141530)
        ' Sets the credit-association view as the default before LoadViewSettings runs; the saved
        ' setting may then switch it to the card-company view.
        rb여신.Checked = True
        Button1.Text = eng(141546)
        cb일자기준.SelectedIndex = 0
        pn여신.Location = New Point(115, 60)
        chk다중선택.Checked = True
        Call zue()
        Call LoadViewSettings()
        Call zuj()
        Call zuk()

        ' Each button is enabled according to ChkPass with its own key and code. The three account
        ' buttons share code 86, ID registration uses 89 and card registration uses 90.
        Me.bt계좌거래내역.Enabled = ChkPass(eng(141556), 86, "")
        Me.bt저장된계좌조회.Enabled = ChkPass(eng(141564), 86, "")
        Me.btDB검색.Enabled = ChkPass(eng(141572), 86, "")
        Me.btn아이디등록.Enabled = ChkPass(eng(141580), 89, "")
        Me.btn카드등록.Enabled = ChkPass(eng(141588), 90, "")

        fpS.Columns(zrt.pos("", True, True)).Locked = False
        fpS.ColumnHeader.Columns(0, 0).CellType = zso
        Dim jjj As Integer = CInt(cfg숫자(eng(141596), eng(141618), ""))
        ' zsr becomes True only when config.x사원고정 is positive and the read setting is not 1; zsy
        ' then takes the employee value. In every other case zsr ends up False.
        If config.x사원고정 > 0 And cfg숫자(eng(141624), eng(141646), "") <> 1 Then
            zsy = config.x사원고정
            zsr = True
        ElseIf cfg숫자(eng(141652), eng(141674), "") <> 1 Then
            zsr = False
        Else
            zsr = False
        End If

        Call zug(False)

        zrx = True
        zts = True
    End Sub

    ''' <summary>
    ''' Restores the active view from its saved setting. The radio choice decides which group of
    ''' settings fields is read for search options, form geometry, column widths, period, extra
    ''' databases and path, and only that view's slot in zrq is written.
    ''' </summary>
    Private Sub LoadViewSettings()
        If en("") = True Then Exit Sub
        '입력출력조작
        zqn = cfgRead(zqm, zql, "")
        ' Only a saved value equal to this key selects the card-company view; any other value,
        ' including empty, selects the credit-association view.
        If zqn = eng(141680) Then
            rb카드사.Checked = True
        Else
            rb여신.Checked = True
        End If

        Dim k As Integer, 필드폭 As Integer, spFieldTem As String
        Dim range() As String

        If rb여신.Checked = True Then
            cb검색.Items.Clear()
            cb검색.Items.Add(eng(141686))
            cb검색.Items.Add(eng(141694))
            cb검색.SelectedIndex = 0

            '카대 FORMS
            zqb = cfgRead(zqa, zpz, "")
            ' An empty saved layout falls back to the default string in zpz. Characters 1 to 4, 5
            ' to 8, 9 to 13 and 14 to 18 are passed to F폼조정_독립 in the order 9, 14, 5, 1.
            If zqb.Trim = "" Then zqb = zpz
            F폼조정_독립(Me, CInt(drVAL(SUBS(zqb, 9, 5), True)), CInt(drVAL(SUBS(zqb, 14, 5), True)), CInt(drVAL(SUBS(zqb, 5, 4), True)), CInt(drVAL(SUBS(zqb, 1, 4), True)), False)
            '카대 LAY
            zqc = SUBS(zqb, 19, 10000000)
            If zqc.Trim.Length = 0 Then zqc = SUBS(zpz, 19, 10000000)

            For k = 0 To fpS.Columns.Count - 1
                필드폭 = CInt(drVAL(SUBS(zqc, k * 3 + 1, 3), True))
                ' A width that reads as zero or negative, such as a blank slot, becomes 30.
                fpS.Columns(k).Width = IIf(필드폭 <= 0, 30, 필드폭)
            Next

            '카대 S/H
            spFieldTem = SUBS(zqc, fpS.Columns.Count * 3 + 1, 10000000)

            '기간
            zqv = cfgRead(zrc, zrb, "")

            Try '기간변수가 DataBase 사용중에 넘어온 결과
                ' When the saved period contains the marker, it is split and its second piece is
                ' turned into a start date. Today uses the system date, while 7 days, 1, 3 and 6
                ' months, and the one-year fallback are counted back from config.x가상시계. Without
                ' the marker, the raw saved text is kept and zra becomes False.
                If zqv.Contains(eng(141704)) Then
                    zra = True
                    range = drSPLIT(zqv, eng(141712), 2, 1000)
                    zqv = range(1)
                    If zqv = eng(141718) Then
                        zqv = J_DTOC(Today, True, 0)
                    ElseIf zqv = eng(141724) Then
                        zqv = J_DTOC(config.x가상시계.AddDays(-7), True, 0)
                    ElseIf zqv = eng(141730) Then
                        zqv = J_DTOC(config.x가상시계.AddMonths(-1), True, 0)
                    ElseIf zqv = eng(141736) Then
                        zqv = J_DTOC(config.x가상시계.AddMonths(-3), True, 0)
                    ElseIf zqv = eng(141742) Then
                        zqv = J_DTOC(config.x가상시계.AddMonths(-6), True, 0)
                    Else
                        zqv = J_DTOC(config.x가상시계.AddYears(-1), True, 0)
                    End If

                Else
                    zra = False
                End If
            Catch ex As Exception
                ' Any failure while splitting or converting, such as a split that gives fewer than
                ' two pieces, resets the period to the default in zrb.
                zqv = zrb
            End Try

            '추가DB
            zrj = cfgRead(zri, zrh, "")
            ' The extra-database list is split with a count argument of 6 here, while the
            ' card-company branch uses 5.
            zrg = drSPLIT(zrj, eng(141748), 6, 1000)
            '경로
            zrp = cfgRead(zro, zrn, "")
            If zrp.Trim = "" Then zrp = zrn
            ' Slot 0 of zrq holds the credit-association path. An empty saved path falls back to
            ' zrn.
            zrq(0) = zrp

        Else

            cb검색.Items.Clear()
            cb검색.Items.Add(eng(141754))
            cb검색.Items.Add(eng(141762))
            cb검색.SelectedIndex = 0

            '카대 FORMS
            zqh = cfgRead(zqg, zqf, "")
            ' This branch repeats the layout parsing above, but reads the card-company settings
            ' fields and uses zqf as the fallback.
            If zqh.Trim = "" Then zqh = zqf
            F폼조정_독립(Me, CInt(drVAL(SUBS(zqh, 9, 5), True)), CInt(drVAL(SUBS(zqh, 14, 5), True)), CInt(drVAL(SUBS(zqh, 5, 4), True)), CInt(drVAL(SUBS(zqh, 1, 4), True)), False)

            '카대 LAY
            zqc = SUBS(zqh, 19, 10000000)
            If zqc.Trim.Length = 0 Then zqc = SUBS(zqf, 19, 10000000)

            For k = 0 To fpS.Columns.Count - 1
                필드폭 = CInt(drVAL(SUBS(zqc, k * 3 + 1, 3), True))
                fpS.Columns(k).Width = IIf(필드폭 <= 0, 30, 필드폭)
            Next

            '카대 S/H
            spFieldTem = SUBS(zqc, fpS.Columns.Count * 3 + 1, 10000000)

            '기간
            zqv = cfgRead(zqz, zqy, "")

            Try '기간변수가 DataBase 사용중에 넘어온 결과
                If zqv.Contains(eng(141774)) Then
                    zra = True
                    range = drSPLIT(zqv, eng(141782), 2, 1000)
                    zqv = range(1)
                    If zqv = eng(141788) Then
                        zqv = J_DTOC(Today, True, 0)
                    ElseIf zqv = eng(141794) Then
                        zqv = J_DTOC(config.x가상시계.AddDays(-7), True, 0)
                    ElseIf zqv = eng(141800) Then
                        zqv = J_DTOC(config.x가상시계.AddMonths(-1), True, 0)
                    ElseIf zqv = eng(141806) Then
                        zqv = J_DTOC(config.x가상시계.AddMonths(-3), True, 0)
                    ElseIf zqv = eng(141812) Then
                        zqv = J_DTOC(config.x가상시계.AddMonths(-6), True, 0)
                    Else
                        zqv = J_DTOC(config.x가상시계.AddYears(-1), True, 0)
                    End If

                Else
                    zra = False
                End If
            Catch ex As Exception
                ' On failure the period falls back to this view's default in zqy.
                zqv = zqy
            End Try

            '추가DB
            zrf = cfgRead(zre, zrd, "")
            zrg = drSPLIT(zrf, eng(141818), 5, 1000)
            '경로
            zrm = cfgRead(zrl, zrk, "")
            If zrm.Trim = "" Then zrm = zrk
            ' Slot 1 of zrq holds the card-company path, so each view writes only its own slot.
            zrq(1) = zrm
        End If

    End Sub

End Class
