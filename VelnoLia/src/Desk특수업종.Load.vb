Imports VelnoLia.util
Imports VelnoLia.util_Farpoint
Imports FarPoint.Win.Spread
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Company name read for p거래처코드 in fm_Load and shown in tb상호.
    ''' </summary>
    Dim jrc As String '상호
    ''' <summary>
    ''' Registration number read for p거래처코드 in fm_Load and shown in tb사업번호.
    ''' </summary>
    Dim jrd As String '사업번호

    Dim jri As Boolean
    ''' <summary>
    ''' Layout string as read by sc읽기, kept so fm_FormClosing writes the configuration only when the
    ''' layout has changed.
    ''' </summary>
    Dim jrk As String
    ''' <summary>
    ''' Default layout string, used when nothing is stored under the key in jrm.
    ''' </summary>
    Dim jrl As String
    ''' <summary>
    ''' Configuration key that both sc읽기 and fm_FormClosing use for the layout string.
    ''' </summary>
    Dim jrm As String
    ''' <summary>
    ''' Tail of the layout string from position 19: a 3-character panel height followed by 3
    ''' characters per column width.
    ''' </summary>
    Dim jrn As String  '넓이 사이즈 관리
    Dim jrq() As String
    Dim jrs As FarPoint.Win.Spread.CellType.ComboBoxCellType

    ''' <summary>
    ''' Helper for the detail grid, built from the same field array as jrw so both grids share one
    ''' column order.
    ''' </summary>
    Dim jrx As fp유틸

#Region " FORM 정의 "

    ''' <summary>
    ''' Saves window bounds, panel height and every column width as one fixed-width string, in the
    ''' field order that sc읽기 parses.
    ''' </summary>
    Private Sub fm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e6EgGHlmH(4416) Then Return
        Dim str As String
        Dim i As Integer

        jsr(True)

        ' Restoring to Normal first makes Height, Width, Top and Left the restored bounds rather
        ' than the maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal

        str = ""
        ' Height and width take 4 characters each (positions 1-8), top and left 5 each (9-18), and
        ' the panel height 3 (19-21); column widths follow at 3 characters apiece.
        str &= drSTR(Me.Height, 4)
        str &= drSTR(Me.Width, 4)
        str &= drSTR(Me.Top, 5)
        str &= drSTR(Me.Left, 5)
        str &= drSTR(Panel1.Height, 3)

        For i = 0 To FpS.Columns.Count - 1
            str &= drSTR(FpS.Columns(i).Width, 3)
        Next

        For i = 0 To FpS세부.Columns.Count - 1
            str &= drSTR(FpS세부.Columns(i).Width, 3)
        Next

        ' Skips the write when nothing changed since load.
        If jrk <> str Then
            util.cfg(jrm, str)
        End If

    End Sub


    ''' <summary>
    ''' With KeyPreview set in fm_Load, Escape reaches the form even when a child control has focus,
    ''' and Close still runs fm_FormClosing so the layout is saved.
    ''' </summary>
    Private Sub fm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Escape
                e.Handled = True
                Close()
        End Select
    End Sub

    Private Sub fm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If e6EgGHlmH(4420) Then Return
        KeyPreview = True
        If p거래처코드 = 0 Then
            Me.bt승인.Enabled = False
        Else
            ' Name and registration number are cached in jrc and jrd as well as shown; the phone
            ' number below goes only to its text box.
            jrc = STRT(DBUtil.GuraeRead(eaFkVdCf4(912618), p거래처코드, True, False), eaFkVdCf4(912630), "")
            jrd = STRT(DBUtil.GuraeRead(eaFkVdCf4(912636), p거래처코드, False, False), eaFkVdCf4(912648), "")
            Me.tb상호.Text = jrc
            Me.tb사업번호.Text = jrd
            Me.tb전화번호.Text = STRT(DBUtil.GuraeRead(eaFkVdCf4(912654), p거래처코드, False, False), eaFkVdCf4(912664), "")
        End If
        cb특수업종.DataSource = aFWORK
        ' Preselects the fourth entry, so aFWORK needs at least four items.
        cb특수업종.SelectedIndex = 3
        ' Default expiry is one year from the server clock, e.g. a server date of 2 March gives 2
        ' March of the next year.
        dt만기일.Value = x서버시계.AddYears(1)

        ' Past the limit the form closes before any grid is set up, so the rest of this method
        ' never runs.
        If DTOC4(x서버시계, False) > KEYLIMIT Then
            MsgBox(eaFkVdCf4(912670), vbCritical, eaFkVdCf4(912690))
            Me.Close()
            Exit Sub
        End If
        If (xJIGWON = eaFkVdCf4(912714) Or xJIGWON명 = eaFkVdCf4(912720)) Then
        Else
            bt삭제.Visible = False
        End If
        jrw = New fp유틸(Fp)
        With jrw
            .spFIELD = New String(,) { _
            {eaFkVdCf4(912730), "", ""}, _
            {eaFkVdCf4(912738), "", ""}, _
            {eaFkVdCf4(912750), "", ""}, _
            {eaFkVdCf4(912762), "", ""}, _
            {eaFkVdCf4(912774), "", ""}, _
            {eaFkVdCf4(912784), "", ""}, _
            {eaFkVdCf4(912794), "", ""}, _
            {eaFkVdCf4(912802), "", ""}, _
            {eaFkVdCf4(912810), "", ""}, _
            {eaFkVdCf4(912828), eaFkVdCf4(912846), ""}, _
            {eaFkVdCf4(912864), eaFkVdCf4(912882), ""}, _
            {eaFkVdCf4(912898), eaFkVdCf4(912914), ""}, _
            {eaFkVdCf4(912930), "", ""}, _
            {eaFkVdCf4(912944), "", ""}, _
            {eaFkVdCf4(912956), "", ""}, _
            {eaFkVdCf4(912968), "", ""}, _
            {eaFkVdCf4(912982), eaFkVdCf4(913004), ""}, _
            {eaFkVdCf4(913014), eaFkVdCf4(913040), ""}, _
            {eaFkVdCf4(913050), "", ""}, _
            {eaFkVdCf4(913080), "", ""}, _
            {eaFkVdCf4(913098), "", ""}, _
            {eaFkVdCf4(913118), "", ""}, _
            {eaFkVdCf4(913138), "", ""}, _
            {eaFkVdCf4(913162), "", ""}, _
            {eaFkVdCf4(913188), "", ""}, _
            {eaFkVdCf4(913208), "", ""}, _
            {eaFkVdCf4(913216), eaFkVdCf4(913236), ""}, _
            {eaFkVdCf4(913252), eaFkVdCf4(913270), ""}, _
            {eaFkVdCf4(913286), "", ""}, _
            {eaFkVdCf4(913306), "", ""}, _
            {eaFkVdCf4(913322), "", ""}, _
            {eaFkVdCf4(913336), "", ""}, _
            {eaFkVdCf4(913356), "", ""}, _
            {eaFkVdCf4(913366), "", ""}, _
            {eaFkVdCf4(913380), "", ""}, _
            {eaFkVdCf4(913392), "", ""}, _
            {eaFkVdCf4(913404), "", ""}}
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
        End With
        jrx = New fp유틸(Fp세부)
        ' Sharing the field array means a position found with jrw.pos is valid for FpS세부 too,
        ' which the detail-grid lines below rely on.
        jrx.spFIELD = jrw.spFIELD
        jrx.spEXTEND = New String(,) {}
        jrx.fp정의(False, True)

        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        FpS.Rows.Default.Resizable = False
        FpS.DefaultStyle.Locked = True
        FpS.DefaultStyle.CellType = TxtCell

        FpS.ColumnHeader.Columns(0, FpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Left
        FpS.ColumnHeader.Columns(0, FpS.ColumnCount - 1).CellType = TxtCell
        FpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Fp세부.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        FpS세부.DefaultStyle.CellType = TxtCell

        FpS세부.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        FpS세부.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        FpS세부.ColumnHeader.Columns(0, FpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Left
        FpS세부.ColumnHeader.Columns(0, FpS.ColumnCount - 1).CellType = TxtCell

        ' The first four columns stay fixed while the rest scroll horizontally.
        FpS.FrozenColumnCount = 4
        FpS.Columns(0, FpS.ColumnCount - 1).AllowAutoSort = True

        ' The main sheet is locked by default, so only the columns unlocked here can be edited.
        FpS.Columns(jrw.pos(eaFkVdCf4(913422), True, True)).Locked = False '약찾기

        FpS.Columns(jrw.pos(eaFkVdCf4(913430), True, True)).Locked = False '발급번호
        FpS.Columns(jrw.pos(eaFkVdCf4(913448), True, True)).Locked = False '인정만료
        FpS.Columns(jrw.pos(eaFkVdCf4(913462), True, True)).Locked = False '영업정지
        FpS.Columns(jrw.pos(eaFkVdCf4(913474), True, True)).Locked = False '면허번호
        FpS.Columns(jrw.pos(eaFkVdCf4(913486), True, True)).Locked = False '업체용도
        FpS.Columns(jrw.pos(eaFkVdCf4(913500), True, True)).Locked = False '사업자번호
        FpS.Columns(jrw.pos(eaFkVdCf4(913522), True, True)).Locked = False '적용산출단가
        FpS.Columns(jrw.pos(eaFkVdCf4(913548), True, True)).Locked = False '제조일자
        FpS.Columns(jrw.pos(eaFkVdCf4(913578), True, True)).Locked = False '신고만료일
        FpS.Columns(jrw.pos(eaFkVdCf4(913596), True, True)).Locked = False '신고율
        FpS.Columns(jrw.pos(eaFkVdCf4(913616), True, True)).Locked = False '특수업종
        FpS.Columns(jrw.pos(eaFkVdCf4(913636), True, True)).Locked = False '기본단가
        ' The classification column is editable only for one role.
        If xJIGWON = eaFkVdCf4(913660) Then FpS.Columns(jrw.pos(eaFkVdCf4(913666), True, True)).Locked = False '분류
        FpS.Columns(jrw.pos(eaFkVdCf4(913686), True, True)).Locked = False '친숙도
        FpS.Columns(jrw.pos(eaFkVdCf4(913702), True, True)).Locked = False '세부메뉴
        FpS.Columns(jrw.pos(eaFkVdCf4(913716), True, True)).CellType = jrs '유통기한

        FpS세부.Columns(jrw.pos(eaFkVdCf4(913736), True, True)).CellType = jrs '유통기한
        FpS.Columns(jrw.pos(eaFkVdCf4(913756), True, True)).Locked = True '유통기한


        jrs.Items = jrq
        jrs.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        jrs.Editable = False
        jrs.MaxDrop = 10

        If cfgFCOLOR = 0 Then
            FpS.ActiveSkin = BlackSkin
            FpS세부.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            FpS.ActiveSkin = YellowSkin
            FpS세부.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If

        ' For every role but one, the same two columns are hidden in both grids.
        If xJIGWON <> eaFkVdCf4(913776) Then
            FpS.Columns(jrw.pos(eaFkVdCf4(913782), True, True)).Visible = False '진료기관
            FpS.Columns(jrw.pos(eaFkVdCf4(913794), True, True)).Visible = False '약찾기
            FpS세부.Columns(jrw.pos(eaFkVdCf4(913812), True, True)).Visible = False '진료기관
            FpS세부.Columns(jrw.pos(eaFkVdCf4(913824), True, True)).Visible = False '약찾기
        End If


        jri = True

        ' Runs after fp정의 so the columns that sc읽기 sizes already exist.
        sc읽기()
        jsd("")

        jri = True
    End Sub

    ''' <summary>
    ''' Reads the stored layout string and applies window bounds, panel height and column widths.
    ''' </summary>
    Private Sub sc읽기()
        If e6EgGHlmH(4424) Then Return
        jrl = eaFkVdCf4(913842)
        jrm = eaFkVdCf4(913936)
        jrk = util.cfgRead(jrm, jrl, "")

        ' An empty stored value falls back to the default string, so the parsing below always has
        ' input.
        If jrk.Trim = "" Then jrk = jrl
        ' Positions 9-13 hold top, 14-18 left, 5-8 width and 1-4 height, the order fm_FormClosing
        ' writes them in.
        F폼조정_독립(Me, drVAL(SUBS(jrk, 9, 5), True), drVAL(SUBS(jrk, 14, 5), True), drVAL(SUBS(jrk, 5, 4), True), drVAL(SUBS(jrk, 1, 4), True), False)

        jrn = SUBS(jrk, 19, 10000000)

        Dim sz As String = jrn
        ' After the 3-character panel height is taken, sz starts at the first column width.
        Panel1.Height = drVAL(SUBS(jrn, 1, 3), True) : sz = SUBS(sz, 4, 10000000)

        Dim j, w As Integer
        For j = 0 To FpS.Columns.Count - 1
            ' Column j is read from positions j*3+1 to j*3+3 of sz, so column 2 is read from
            ' positions 7-9.
            w = drVAL(SUBS(sz, j * 3 + 1, 3), True)
            ' A width that is empty or reads as zero becomes 30; the same width goes to both
            ' grids, since they share one column layout.
            FpS.Columns(j).Width = IIf(w = 0, 30, w)
            FpS세부.Columns(j).Width = IIf(w = 0, 30, w)
        Next

    End Sub
#End Region


End Class
