Imports FarPoint.Win.Spread.CellType

Partial Public Class DeskPaperPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load binds ggv to cb박스 for 젠다이 and ggw otherwise (then selects index 2, so ggw needs at
    ''' least three entries), copies ggx into cb승인처조건, and binds ggz to cb발송완료.
    ''' </summary>
    Private ggv() As String, ggw() As String, ggx() As String, ggz() As String
    ''' <summary>
    ''' Dropdown cell types for the 승인처, 발송처 and 발송제약사 columns; Load fills them from ghd, ghe and
    ''' ghf outside 젠다이.
    ''' </summary>
    Dim gha, ghb, ghc As ComboBoxCellType
    Dim ghd() As String, ghe() As String, ghf() As String

#Region "초기화"
    ''' <summary>
    ''' ghr holds the saved column-width digits. ghu collects column 0 of each config.aJigwon row
    ''' added to cb승인처조건; because ggx's items come first, ghu(i) pairs with combo item ggx.Length +
    ''' i.
    ''' </summary>
    Private ghr As String, ghu As ArrayList
    ''' <summary>
    ''' Grid helper that defines the columns from spFIELD and maps a column name to its index
    ''' through pos.
    ''' </summary>
    Private ghx As fp유틸
    ''' <summary>
    ''' Layout string loaded at startup (saved or default); closing compares against it so an
    ''' unchanged layout is not written back.
    ''' </summary>
    Private gho As String
    Private ghp As String
    Private ghq As String
    ''' <summary>
    ''' Set to True at the very end of Load, after all grid and control setup.
    ''' </summary>
    Private ghm As Boolean

    ''' <summary>
    ''' Saves the window and column layout in the fixed-width form that 화면배치불러오기 slices apart.
    ''' </summary>
    Private Sub DeskPaperPermit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restoring Normal first means a maximized or minimized window records its normal size and
        ' position.
        Me.WindowState = FormWindowState.Normal
        Dim i As Integer, s As String = ""
        ' Fields: height 4 characters, width 4, top 5, left 5, then 3 per column. So a column
        ' wider than three digits, or a window field wider than its slot, would shift every field
        ' after it on reload.
        s = s & drSTR(Me.Height, 4)
        s = s & drSTR(Me.Width, 4)
        s = s & drSTR(Me.Top, 5)
        s = s & drSTR(Me.Left, 5)
        For i = 0 To FpS.Columns.Count - 1
            s = s & drSTR(FpS.Columns(i).Width, 3)
        Next
        ' Only writes to the config store under key ghq when the layout differs from what was
        ' loaded.
        If gho <> s Then cfg(ghq, s)
    End Sub

    Private ggp As String
    Private Sub DeskPaperPermit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        If p거래처코드 <= 0 Then
            bt주문.Enabled = False : ck전체보기.Checked = True
        Else
            Slipinput()
            dt1.Enabled = False : dt2.Enabled = False
        End If
        cb발송완료.DataSource = ggz

        ' ggx items are added before any branch-specific items, so they always head the list.
        For i As Integer = 0 To ggx.Length - 1 : cb승인처조건.Items.Add(ggx(i)) : Next
        lb다운로드중.Visible = False

        ' All three pickers start at the server clock rather than the local clock.
        dt1.Value = x서버시계 : dt2.Value = x서버시계 : dt송장번호.Value = x서버시계
        ' For 젠다이 the shipping, invoice and approval-source controls are hidden and cb박스 uses ggv.
        If xJIGWON = "젠다이" Then
            cb박스.DataSource = ggv
            bt택배엑셀.Visible = False : bt소장님.Visible = False
            lb승인처.Visible = False : cb발송완료.Visible = False : ck소장님only.Visible = False
            cb승인처조건.Visible = False
            bt송장전송.Visible = False : bt송장번호불러오기.Visible = False : bt송장조회.Visible = False
            If xJIGWON명 = "조치원" Or xJIGWON명 = "대전" Then cb박스.SelectedIndex = 1 Else cb박스.SelectedIndex = 0
            ' Each of these four lines replaces the Text set by the line before, so the value left
            ' is the one from the 부산 call.
            cb승인처조건.Text = STRT(xJIGWON명, "대전", "")
            cb승인처조건.Text = STRT(xJIGWON명, "조치원", "")
            cb승인처조건.Text = STRT(xJIGWON명, "대림동", "")
            cb승인처조건.Text = STRT(xJIGWON명, "부산", "")
            ' The caption captures FpS.RowCount as it is at this point in Load; later row changes
            ' do not update ggp.
            ggp = "지원별승인처출력 [" & xJIGWON명 & "]  [총 " & FpS.RowCount & "건]"
        Else
            cb박스.DataSource = ggw : cb박스.SelectedIndex = 2
            ggp = "승인처출력   [총 " & FpS.RowCount & "건]   - 규격은   20.5×16cm   입니다. - "
            Dim x As String
            ghu = New ArrayList
            ' Adds each config branch flagged "Y" in column 2 by its display name in column 1; a
            ' repeated name is skipped, so the first such row supplies ghu's entry.
            For i As Integer = 0 To config.aJigwon.Count - 1
                If config.aJigwon(i)(2) = "Y" Then
                    x = config.aJigwon(i)(1)
                    If cb승인처조건.Items.IndexOf(x) = -1 Then
                        cb승인처조건.Items.Add(x) : ghu.Add(config.aJigwon(i)(0))
                    End If
                End If
            Next
            Dim k As Integer = cb승인처조건.Items.IndexOf(xJIGWON명)
            ' Selects the user's own branch when listed; otherwise the first item, which is ggx(0) whenever ggx is not empty.
            If k >= 0 Then cb승인처조건.SelectedIndex = k Else cb승인처조건.SelectedIndex = 0
            If xJIGWON명 = "대림동" Or xJIGWON명 = "서울광진" Then
                bt삭제.Visible = True
            Else
                bt삭제.Visible = False
            End If

        End If


        ' Licence check: once the server date passes KEYLIMIT, the form closes before the grid is
        ' built.
        If DTOC4(x서버시계, False) > KEYLIMIT Then MsgBox("오류발생!!!", MsgBoxStyle.Critical, "취소") : Me.Close() : Exit Sub


        With Fp
            ghx = New fp유틸(Fp)
            fpUtil = ghx : f = ghx
            ' One row per grid column in display order; ghx.pos later finds a column by these
            ' names.
            ghx.spFIELD = New String(,) { _
                {"번호", "", ""}, _
                {"항목", "", ""}, _
                {"주문번호", "", ""}, _
                {"주문일", "", ""}, _
                {"본사수령일", "", ""}, _
                {"지원도착예정일", "", ""}, _
                {"TO_BE거래처ID", "", ""}, _
                {"XX대림동서울광진광주부산대전조치원지원별승인처명칭", "", ""}, _
                {"승인번호", "", ""}, _
                {"기보증번호", "", ""}, _
                {"승인일", "", ""}, _
                {"전출발송완료일", "", ""}, _
                {"센터발송완료일", "", ""}, _
                {"전출구분코드", "", ""}, _
                {"발송소장님", "", ""}, _
                {"발송제조사", "", ""}, _
                {"효능", "", ""}, _
                {"발송제약사", "", ""}, _
                {"이전정식거래처명칭", "", ""}, _
                {"제품명", "", ""}, _
                {"규격", "", ""}, _
                {"수량", "", ""}, _
                {"원가", "", ""}, _
                {"재고", "", ""}, _
                {"발송처", "", ""}, _
                {"택배번호", "", ""}, _
                {"거래처명칭", "", ""}, _
                {"본문", "", ""}, _
                {"정식거래처여부", "", ""}, _
                {"우편번호", "", ""}, _
                {"거래처주소", "", ""}, _
                {"이전주문번호", "", ""}, _
                {"거래처전화번호", "", ""}}
            ghx.spEXTEND = New String(,) {}
            ghx.fp정의(False, True)
            ' Both scroll bars redraw the grid while the thumb is dragged.
            .ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End With
        FpS.DefaultStyle.CellType = TxtCell
        FpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        ' cfgFCOLOR 0 keeps system colours; any other value applies the yellow skin and recolours
        ' the listed buttons to match the form background.
        If cfgFCOLOR = 0 Then
            FpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            FpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색

            F버튼색상처리(Me.BackColor, bt구버전승인 _
            , bt삭제, bt거래처, bt승인, bt승인라벨, bt승인취소 _
            , bt인쇄해제, bt종료, bt주문 _
            , bt송장전송, bt송장조회, bt송장번호불러오기)

        End If


        ' Columns 0 through the found position stay fixed while the rest scroll horizontally.
        FpS.FrozenColumnCount = ghx.pos("TO_BE승인처명칭", True, True) + 1
        Dim ck As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        ' Two-state checkbox in column 0 shows 출력 when ticked; the loop below starts at 1, so this
        ' column stays editable.
        ck.ThreeState = False : ck.TextTrue = "출력" : ck.TextFalse = ""
        FpS.Columns.Item(0).CellType = ck


        FpS.Columns.Item(ghx.pos("이전주문번호", True, True)).Font = New Font("돋움", 14, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
        FpS.Columns.Item(ghx.pos("이전주문번호", True, True)).ForeColor = Color.Red

        ' Every other column is sortable and locked, except 이전정식거래처명칭 and 재고, which stay editable.
        For i As Integer = 1 To FpS.ColumnCount - 1
            FpS.Columns(i).AllowAutoSort = True
            If i <> ghx.pos("이전정식거래처명칭", True, True) And i <> ghx.pos("재고", True, True) Then FpS.Columns(i).Locked = True
        Next
        ' 젠다이 hides internal shipping, cost and stock columns instead of giving them dropdown
        ' editors.
        If xJIGWON = "젠다이" Then
            FpS.Columns.Item(ghx.pos("거래처전화번호", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("발송처", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("발송제약사", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("발송제조사", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("본사수령일", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("TO_BE거래처ID", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("주문번호", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("전출발송완료일", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("센터발송완료일", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("이전정식거래처명칭", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("기보증번호", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("재고", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("전출구분코드", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("규격", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("원가", True, True)).Visible = False
        Else
            ' Outside 젠다이, 정식거래처여부 becomes a 붙임 checkbox and three columns get the read-only
            ' dropdowns, with type-ahead on the first character.
            Dim vc2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
            vc2.ThreeState = False : vc2.TextTrue = "붙임" : vc2.TextFalse = ""
            FpS.Columns.Item(ghx.pos("정식거래처여부", True, True)).CellType = vc2
            FpS.Columns.Item(ghx.pos("XX대림동서울광진광주부산대전조치원지원별승인처명칭", True, True)).CellType = gha
            FpS.Columns.Item(ghx.pos("발송처", True, True)).CellType = ghb
            FpS.Columns.Item(ghx.pos("발송제약사", True, True)).CellType = ghc
            FpS.Columns.Item(ghx.pos("택배번호", True, True)).CellType = TxtCell
            ' Items are set after the cell types are attached; the columns hold these same
            ' objects, so they see the lists.
            gha.Items = ghd : gha.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter : gha.Editable = False : gha.MaxDrop = 10
            ghb.Items = ghe : ghb.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter : ghb.Editable = False : ghb.MaxDrop = 20
            ghc.Items = ghf : ghc.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter : ghc.Editable = False : ghc.MaxDrop = 10
            ' Each call unlocks the contiguous column range between the two looked-up positions,
            ' overriding the loop's locks.
            FpS.Columns(ghx.pos("이전주문번호", True, True), ghx.pos("팩스번호", True, True)).Locked = False
            FpS.Columns(ghx.pos("기관명", True, True), ghx.pos("우편번호", True, True)).Locked = False
            FpS.Columns(ghx.pos("제조사구분", True, True), ghx.pos("출력", True, True)).Locked = False
        End If
        ' Outside 젠다이 these three columns are hidden too, so they are hidden for every branch.
        If xJIGWON <> "젠다이" Then
            FpS.Columns.Item(ghx.pos("주문번호", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("전출발송완료일", True, True)).Visible = False
            FpS.Columns.Item(ghx.pos("센터발송완료일", True, True)).Visible = False
        End If
        ' User 조치 starts with the 소장님only filter on.
        If xID = "조치" Then ck소장님only.Checked = True
        ghm = True

        화면배치불러오기()
        ' Runs after the saved layout has been applied.
        gic()
    End Sub
#End Region

#Region "이벤트처리"
    ''' <summary>
    ''' Restores window position, size and column widths from the layout string that closing writes.
    ''' </summary>
    Private Sub 화면배치불러오기()
        Dim e As Integer
        ' Factory layout used when nothing has been saved yet.
        ghp = "7080808000468008000901000000060014000900081080090804100104000000431002000110030011100400161005000310061103400107110012001871001600619002005212001855220710300088001"
        ghq = "net사적\lormeLia\대리점사적_지원출력\"
        gho = cfgRead(ghq, ghp, "")
        If gho.Trim = "" Then gho = ghp
        ' Slices 9–13 top, 14–18 left, 5–8 width and 1–4 height, the same slots the closing
        ' handler writes.
        F폼조정_독립(Me, drVAL(SUBS(gho, 9, 5), True), drVAL(SUBS(gho, 14, 5), True), drVAL(SUBS(gho, 5, 4), True), drVAL(SUBS(gho, 1, 4), True), False)
        ' Everything from character 19 on is the column-width list.
        ghr = SUBS(gho, 19, 10000000)
        For i As Integer = 0 To FpS.Columns.Count - 1
            ' Column i reads characters i*3+1 to i*3+3; for i = 2 that is characters 7–9. A stored
            ' 0 becomes 50 so no column collapses to zero width.
            e = drVAL(SUBS(ghr, i * 3 + 1, 3), True) : FpS.Columns.Item(i).Width = IIf(e = 0, 50, e)
        Next
    End Sub
#End Region

End Class
