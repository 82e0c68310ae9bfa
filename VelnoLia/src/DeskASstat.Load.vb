Partial Public Class DeskASstat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Default layout record, used whenever the stored record or its column-width part is blank.
    ''' </summary>
    Dim elq As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("DeskASstat.elq")
    ''' <summary>
    ''' Key under which the layout record is read by F창설정읽기 and written back on closing.
    ''' </summary>
    Dim elr As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("DeskASstat.elr")
    ''' <summary>
    ''' Layout record as last read by F창설정읽기; closing compares the fresh record against it so an
    ''' unchanged layout is not written again.
    ''' </summary>
    Dim 창설정기록 As String
    Dim elt As String
    ''' <summary>
    ''' Set only as the last step of Load, so it stays False while the grids are being built and
    ''' filled.
    ''' </summary>
    Private is로드완료 As Boolean
    ''' <summary>
    ''' Column helper for Fp통계, created in Load.
    ''' </summary>
    Private fp통계유틸 As fp유틸
    ''' <summary>
    ''' Column helper for Fp직원별, created in Load.
    ''' </summary>
    Private 컬럼 As fp유틸

    ''' <summary>
    ''' Puts the window back into the normal state once it has closed.
    ''' </summary>
    Private Sub DeskASstat_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Builds the layout record in the fixed-width form F창설정읽기 parses: height in 4 characters,
    ''' width in 4, top in 5, left in 5, then 3 per fps column. For example, with three columns, the
    ''' third width sits at positions 25 to 27. Values must fit these widths for the reading side to
    ''' line up.
    ''' </summary>
    Private Sub DeskASstat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When this check holds, nothing is saved.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(2096) Then Exit Sub
        Dim kk As Integer : Dim n As String = ""
        If Me.WindowState <> FormWindowState.Normal Then Me.WindowState = FormWindowState.Normal
        n = n & util.drSTR(Me.Height, 4)
        n = n & util.drSTR(Me.Width, 4)
        n = n & util.drSTR(Me.Top, 5)
        n = n & util.drSTR(Me.Left, 5)
        For kk = 0 To fps.Columns.Count - 1
            n = n & util.drSTR(fps.Columns(kk).Width, 3)
        Next
        ' Writes only when the record differs from the one loaded, so closing without moving,
        ' resizing or changing column widths leaves the setting untouched.
        If 창설정기록 <> n Then Call util.cfg(elr, n)
    End Sub

    ''' <summary>
    ''' Re-enables the label that Enter may have disabled.
    ''' </summary>
    Private Sub DeskASstat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Me.lb평균처리시간라벨.Enabled = True
    End Sub

    Private Sub DeskASstat_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' The label is disabled only when config.xJIGWON matches this value, and Leave turns it
        ' back on.
        If config.xJIGWON = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584740) Then Me.lb평균처리시간라벨.Enabled = False
    End Sub

    Private Sub DeskASstat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Unlike the checks in closing and F창설정읽기, this one is negated: Load does nothing at all
        ' unless it holds.
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(2100) Then Exit Sub
        ' A colour setting of 0 gives the dark skin on the system control colour. Any other value
        ' uses the yellow skin on the configured background and recolours the two buttons to suit
        ' it.
        If config.cfgFCOLOR = 0 Then
            Fp직원별S.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Fp직원별S.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색

            Call util.F버튼색상처리(Me.BackColor, New System.Windows.Forms.Button() {Me.bt새로고침, Me.bt세부내역})
        End If
        ' Copied after the branch so both grids always share the skin chosen above.
        Fp통계S.ActiveSkin = Fp직원별S.ActiveSkin

        Me.TabPage1.BackColor = Me.BackColor
        Me.TabPage2.BackColor = Me.BackColor

        Me.dt1.Value = Me.pDate

        ' The per-staff grid gets no scroll bars in either direction, so it must be sized to show
        ' its rows.
        Fp직원별.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Fp직원별.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        ' The triplets in spFIELD and pairs in spEXTEND are set before fp정의, and the styling below
        ' then works on the columns it defines.
        fp통계유틸 = New fp유틸(Fp통계)
        fp통계유틸.spFIELD = {
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584746), "", ""}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584754), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584764), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584778)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584788), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584798), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584812)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584822), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584832), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584846)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584856), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584866), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584880)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584890), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584900), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584914)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584924), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584934), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584948)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584958), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584968), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584982)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(584992), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585002), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585016)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585026), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585036), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585050)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585060), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585070), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585084)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585094), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585106), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585120)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585130), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585140), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585154)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585164), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585174), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585188)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585198), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585208), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585222)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585232), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585242), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585256)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585266), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585276), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585290)}, _
            {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585300), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585310), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585324)}}
        fp통계유틸.spEXTEND = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585334), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585352)}}
        fp통계유틸.fp정의(False, True)

        Dim aa As Farpoint.Win.Spread.SheetView

        aa = Fp통계S : aa.RowHeaderVisible = False
        aa.OperationMode = Farpoint.Win.Spread.OperationMode.RowMode
        ' Makes the first cell's font the default for the whole sheet.
        aa.DefaultStyle.Font = aa.Cells(0, 0).Font
        aa.DefaultStyle.CellType = util_Farpoint.TxtCell
        aa.DefaultStyle.Locked = True
        aa.DefaultStyle.VerticalAlignment = Farpoint.Win.Spread.CellVerticalAlignment.Center
        aa.Rows.Default.Resizable = False
        ' Columns 1 through 4 are right-aligned.
        aa.Columns(1, 4).HorizontalAlignment = Farpoint.Win.Spread.CellHorizontalAlignment.Right
        ' pos turns the two names into column indexes, and the columns from the first to the
        ' second are shaded green.
        aa.Columns(fp통계유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585358), True, True), fp통계유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585370), True, True)).BackColor = System.Drawing.Color.PaleGreen
        ' The sheet always has exactly 20 rows.
        aa.RowCount = 20

        컬럼 = New fp유틸(Fp직원별)
        컬럼.spFIELD = {
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585380), "", ""}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585388), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585396)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585406), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585414)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585424), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585434)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585444), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585450)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585460), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585468), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585482)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585492), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585498), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585512)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585522), "", ""}
        }
        컬럼.spEXTEND = {
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585534), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585546)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585552), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585562)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585568), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585582)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585588), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585598)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585604), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585614)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585620), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585630)}, _
        {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585636), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585646)}
        }

        컬럼.fp정의(False, True)
        ' The header text of a single column is drawn in red.
        Fp직원별S.ColumnHeader.Cells(0, 컬럼.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(585652), True, True)).ForeColor = Color.Red
        Call F창설정읽기()
        Call set_spread()
        Call 통계조회(False)
        ' The refresh timer is stopped only after the three calls above have run.
        Me.tm갱신요청.Stop()
        is로드완료 = True
    End Sub


    ''' <summary>
    ''' Restores size, position and column widths from the record written on closing, and falls back
    ''' to elq where the stored record is blank.
    ''' </summary>
    Private Sub F창설정읽기()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(2104) Then Exit Sub
        ' A missing setting comes back as elq.
        창설정기록 = util.cfgRead(elr, elq, "")
        ' A stored record of blanks alone is also replaced by the default.
        If 창설정기록.Trim = "" Then 창설정기록 = elq
        ' Arguments are taken from fixed positions: top (9, length 5), left (14, length 5), width
        ' (5, length 4) and height (1, length 4).
        Call MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(창설정기록, 9, 5), True)), CInt(util.drVAL(util.SUBS(창설정기록, 14, 5), True)), CInt(util.drVAL(util.SUBS(창설정기록, 5, 4), True)), CInt(util.drVAL(util.SUBS(창설정기록, 1, 4), True)), False)
        ' Everything from position 19 on is the column-width part.
        elt = util.SUBS(창설정기록, 19, 10000000)
        ' Only the width part falls back here, so a record holding size and position without
        ' widths still gets the default widths.
        If elt.Trim.Length = 0 Then elt = util.SUBS(elq, 19, 10000000) '기본값 적용.
        Dim kk As Integer, aa As Integer
        For kk = 0 To fps.Columns.Count - 1
            ' Column kk reads three characters from offset kk*3+1 of the width part. Column 2, for
            ' example, reads offsets 7 to 9, which is positions 25 to 27 of the whole record.
            aa = CInt(util.drVAL(util.SUBS(elt, kk * 3 + 1, 3), True))
            ' A zero or blank width becomes 50, so no column is left invisible.
            fps.Columns(kk).Width = IIf(aa = 0, 50, aa)
            fps.Columns(kk).AllowAutoSort = True
        Next
        ' Keeps the two characters that follow the last column width.
        elt = util.SUBS(elt, fps.Columns.Count * 3 + 1, 2)
    End Sub
End Class
