''' <summary>
''' Dialog whose grid rows are built from another form's voucher sheet. 조건변경 reads the source rows
''' into dt. SVFLDDATA_SET turns the rows of one voucher kind into six-field print lines in
''' Keep_라인수. FpS_ADD행추가 packs those lines into grid rows, which frmSPACE prints or previews.
''' Key_그룹, Key_그룹2, the g* codes and the running totals are fields shared by these steps, so each
''' call depends on what the previous step left in them.
''' </summary>
Public Class JUNPO
    Public mDate    As String           'REF.전표일자
    Public mJunNo   As Integer          'REF.전표번호
    Public mCust    As Integer          'REF.거래처
    Public mCustName As String          'REF.거래처명
    Public is전체입력 As Boolean        'REF.전체입력모드 TRUE, 전체출력모드 FALSE
    Public p_cb전표종류 As Integer      'REF.전표화면
    Public f전체입력 As fp유틸          'REF.전체입력 FP.유틸
    Public f전체입력2 As fp유틸         'REF.전체입력 유틸2(라인별)
    ''' <summary>
    ''' Source sheet read by 조건변경; its column positions come from f전체입력 in both input modes.
    ''' </summary>
    Public FpS전표 As FarPoint.Win.Spread.SheetView     'REF.전체입력시 스프레드 참조
    Public mSel     As Integer          'REF. -1:전체내역 / ELSE:선택인쇄
    ''' <summary>
    ''' Read only when mSel is not -1; 조건변경 then walks record indexes n시작 to n끝 inclusive.
    ''' </summary>
    Public n시작 As Integer             'REF. 배열.START
    Public n끝 As Integer               'REF. 배열.END
    'PRIVATE
    Private INI_SETT As String
    Private CFGNAME As String
    ''' <summary>
    ''' Keeps the settings string exactly as cfg_READ found it, so closing writes the configuration
    ''' only when the packed string has changed.
    ''' </summary>
    Private sv_CFG As String    '환경변수정보
    Private SVFLDINFO As String
    ''' <summary>
    ''' Current voucher kind, 1 to 12. 조건변경 sets it before each SVFLDDATA_SET call, and both
    ''' SVFLDDATA_SET and bnw_ChkMode_ch read it to pick the filter and the line layout.
    ''' </summary>
    Private Key_그룹 As Integer
    ''' <summary>
    ''' Source row code that kinds 7 and 8 must match in bnw_ChkMode_ch. SVFLDDATA_SET sets it for
    ''' some kinds only, so the other kinds leave the previous value in place.
    ''' </summary>
    Private Key_그룹2 As Integer
    ''' <summary>
    ''' Account codes written into print lines. Only some Select Case arms in SVFLDDATA_SET assign
    ''' them, so a kind that skips an assignment uses the value left by an earlier row or call.
    ''' </summary>
    Private gPROJECT As Integer
    Private gITEM As Integer
    Private gCUST As Integer
    Private S_COL1 As Integer
    Private 부가세한줄처리 As Boolean
    Private 있을전표종류 As String
    Private s_전표종류 As String       '현재 인출하고 있는 전표종류
    Private 금액합계 As Decimal
    ''' <summary>
    ''' Per-row amounts in SVFLDDATA_SET. Both are zeroed at the start of every row, so they carry
    ''' across rows only through the 품목별 entries they are added into.
    ''' </summary>
    Private 총계1, 총계2 As Decimal
    ''' <summary>
    ''' VAT carried into VAT lines. With one-line VAT it sums over the rows of one SVFLDDATA_SET
    ''' call; otherwise it holds only the current row's VAT. It is zeroed before each call's row
    ''' loop.
    ''' </summary>
    Private 총계부가세 As Decimal
    ''' <summary>
    ''' FpS_ADD행추가 uses this as a scratch value while adding each line's amounts to the row total
    ''' cells.
    ''' </summary>
    Private 총계1건수 As Decimal
    Private 총계2건수 As Decimal
    ''' <summary>
    ''' The two amount slots of the line being built, set per row before the line is added to
    ''' Keep_라인수.
    ''' </summary>
    Private 인쇄용총계1 As Decimal
    Private 인쇄용총계2 As Decimal
    ''' <summary>
    ''' Row counts from the counting pass in SVFLDDATA_SET; together with LINECNT they decide
    ''' whether the call produces any lines.
    ''' </summary>
    Private 건수1, 건수2 As Decimal
    Private STARTLINE, ENDLINE As Integer
    Private n시작위치 As Integer
    Private n끝위치 As Integer
    ''' <summary>
    ''' Shared counter: SVFLDDATA_SET increments it in its counting pass, and FpS_ADD행추가 overwrites
    ''' it with the number of collected lines before packing them.
    ''' </summary>
    Private LINECNT As Integer
    Private bRtn As Boolean
    ''' <summary>
    ''' Print lines waiting for the grid, each an Object array of six slots: first code, first
    ''' amount, text, second code, second amount, text. 조건변경 replaces it with a new list to start
    ''' each grid block; SVFLDDATA_SET appends to it and FpS_ADD행추가 consumes it.
    ''' </summary>
    Private Keep_라인수 As ArrayList
    Private is전체출력 As Boolean
    ''' <summary>
    ''' False until Load has built the grid once, and every change handler returns at once while it
    ''' is False. The checkbox handlers also lower it briefly so the handler of the box they uncheck
    ''' stays silent.
    ''' </summary>
    Private is로딩 As Boolean
    ''' <summary>
    ''' Column layout helper for this dialog's grid; pos looks up a column by field name, and the
    ''' helper is handed to frmSPACE for printing.
    ''' </summary>
    Private f As fp유틸
    ''' <summary>
    ''' Snapshot of the selected voucher rows, rebuilt by each 조건변경 call. SVFLDDATA_SET works on a
    ''' copy, so its deletions never reach this table.
    ''' </summary>
    Private dt As DataTable

#Region "LOAD_EVNTENT"
    ''' <summary>
    ''' Packs window and grid state into one fixed-width string: height 4 chars, width 4, top 5,
    ''' left 5, then 3 chars per column width, the 2-digit kind index, and one flag char per option
    ''' box. cfg_READ reads it back by the same offsets, so any change to widths or order here must
    ''' be mirrored there. With 3 columns, the widths take positions 19 to 27, the index 28 to 29
    ''' and the flags 30 to 34.
    ''' </summary>
    Private Sub JUNPO_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim i As Integer
        Dim fpStyle As String = ""

        fpStyle = fpStyle & util.drSTR(Me.Height, 4)
        fpStyle = fpStyle & util.drSTR(Me.Width, 4)
        fpStyle = fpStyle & util.drSTR(Me.Top, 5)
        fpStyle = fpStyle & util.drSTR(Me.Left, 5)
        For i = 0 To FpS.Columns.Count - 1
            fpStyle = fpStyle & util.drSTR(FpS.Columns(i).Width, 3)
        Next
        fpStyle = fpStyle & util.STRZERO(cb전표종류.SelectedIndex, 2)

        fpStyle = fpStyle & util.StrIF(ck품목외인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360456), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360462))
        fpStyle = fpStyle & util.StrIF(ck전표No별.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360468), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360474))
        fpStyle = fpStyle & util.StrIF(ck전표종류별처리.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360480), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360486))
        fpStyle = fpStyle & util.StrIF(ck끝페이지총계.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360492), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360498))
        fpStyle = fpStyle & util.StrIF(ck부가세한줄처리.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360504), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360510))

        ' Writes only when the string differs from the one read at load, so closing without
        ' changes leaves the stored settings alone.
        If sv_CFG <> fpStyle Then
            util.cfg(CFGNAME, fpStyle)
        End If
    End Sub

    ''' <summary>
    ''' Sets up the grid in a fixed order: list sources, column layout, styles, saved settings, then
    ''' the kind passed by the caller, and finally one explicit 조건변경. is로딩 stays False throughout,
    ''' so the change events raised by these assignments do not rebuild the grid early.
    ''' </summary>
    Private Sub JUNPO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form receive key events before the focused control.
        KeyPreview = True

        ' The cfgJPR_EA setting picks both the start-page choices and the grid layout. The same
        ' setting later decides whether FpS_ADD행추가 puts 9 or 5 lines in each grid row.
        If config.cfgJPR_EA = 0 Then
            Me.cb시작페이지.DataSource = New String() {1, 2}
        Else
            Me.cb시작페이지.DataSource = New String() {1, 2, 3}
        End If
        ' Twelve kinds. 조건변경 uses SelectedIndex + 1 as the kind number, so this order must match
        ' the Select Case numbers in SVFLDDATA_SET, and the twelfth entry makes 조건변경 process every
        ' kind found.
        Me.cb전표종류.DataSource = New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360516), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360534), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360552), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360570), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360588), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360610), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360632), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360654), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360676), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360704), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360732), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360760)}

        '스프레드기본설정
        f = New fp유틸(Fp)
        ' Each entry is a field name plus a numeric picture and a second setting, and amount
        ' fields use config.xxPICGUM. FpS_ADD행추가 addresses per-line fields by a name plus a slot
        ' number from 1 to 9 or 1 to 5, so each list must define every slot that layout writes.
        If config.cfgJPR_EA = 0 Then
            With f
                .spFIELD = New String(,) {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360774), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360782), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360794), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360806), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360818), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360830)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360840), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360852)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360862), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360882), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360898)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360908), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360920), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360930), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360950), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360966)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360976), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2360996), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361012)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361022), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361034), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361044), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361064), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361080)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361090), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361110), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361126)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361136), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361148), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361158), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361178), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361194)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361204), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361224), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361240)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361250), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361262), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361272), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361292), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361308)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361318), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361338), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361354)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361364), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361376), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361386), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361406), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361422)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361432), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361452), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361468)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361478), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361490), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361500), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361520), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361536)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361546), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361566), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361582)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361592), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361604), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361614), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361634), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361650)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361660), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361680), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361696)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361706), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361718), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361728), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361748), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361764)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361774), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361794), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361810)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361820), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361832), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361842), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361862), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361878)}}
            End With
        Else
            With f
                .spFIELD = New String(,) {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361888), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361896), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361908), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361920), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361932), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361944)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361954), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361966)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361976), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2361996), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362012)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362022), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362034), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362044), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362064), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362080)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362090), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362110), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362126)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362136), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362148), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362158), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362178), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362194)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362204), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362224), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362240)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362250), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362262), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362272), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362292), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362308)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362318), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362338), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362354)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362364), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362376), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362386), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362406), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362422)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362432), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362452), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362468)}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362478), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362490), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362500), "", ""}, _
                                          {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362520), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362536)}}
            End With
        End If
        f.spEXTEND = New String(-1, -1) {}
        f.fp정의(False, True)
        ' Cells are read-only by default; only the first column is unlocked below so the user can
        ' toggle its check box.
        FpS.DefaultStyle.Locked = True
        FpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        ' cfgFCOLOR 0 keeps the system colours. Any other value applies the yellow skin and the
        ' configured background, and recolours the print and cancel buttons to match.
        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = util_Farpoint.BlackSkin
            BackColor = SystemColors.Control
        Else
            FpS.ActiveSkin = util_Farpoint.YellowSkin
            BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(BackColor, bt인쇄, bt취소)
        End If
        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        '체크박스선언
        Dim kCellType_check As New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        ' Column 0 becomes a two-state check box; FpS_ADD행추가 sets it True on every row it creates.
        kCellType_check.ThreeState = False
        kCellType_check.TextTrue = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362546)
        kCellType_check.TextFalse = ""
        FpS.Columns(0).CellType = kCellType_check
        FpS.Columns(0).Locked = False


        FpS.Rows.Default.Resizable = False
        ' The first two columns stay in view while scrolling sideways.
        FpS.FrozenColumnCount = 2
        ' Starts empty; 조건변경 fills the rows.
        FpS.RowCount = 0

        ' Restores size, position, column widths and options. It also sets the kind box, but the
        ' caller's choice below overrides that.
        cfg_READ()

        ' Print stays disabled until 조건변경 has produced at least one row.
        bt인쇄.Enabled = False
        ' p_cb전표종류 is 1-based, so 1 selects the first kind; 0 gives index -1 and no selection.
        cb전표종류.SelectedIndex = p_cb전표종류 - 1

        ' Called directly because the selection changes above happened while is로딩 was False.
        ' Setting is로딩 afterwards turns the handlers on for user changes, and ck품목외인쇄 keeps its
        ' designer Enabled state until the user changes the kind.
        Call 조건변경()
        is로딩 = True
    End Sub
#End Region

#Region "FUNCTIONS"
    ''' <summary>
    ''' Decodes the string written on closing. An empty stored value falls back to INI_SETT, and a
    ''' blank column part falls back to the column part of INI_SETT.
    ''' </summary>
    Private Sub cfg_READ()
        sv_CFG = util.cfgRead(CFGNAME, INI_SETT, "")
        If sv_CFG.Trim = "" Then sv_CFG = INI_SETT

        ' Offsets follow the closing layout: top from position 9 for 5 chars, left from 14 for 5,
        ' width from 5 for 4, height from 1 for 4.
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(sv_CFG, 9, 5), True), util.drVAL(util.SUBS(sv_CFG, 14, 5), True), util.drVAL(util.SUBS(sv_CFG, 5, 4), True), util.drVAL(util.SUBS(sv_CFG, 1, 4), True), False)

        SVFLDINFO = util.SUBS(sv_CFG, 19, 10000000)
        If SVFLDINFO.Trim.Length = 0 Then SVFLDINFO = util.SUBS(INI_SETT, 19, 10000000)

        Dim j As Integer
        ' Each column takes three characters, and a missing or non-positive width becomes 30. For
        ' example, column 2 reads its width from positions 7 to 9.
        For i As Integer = 0 To FpS.Columns.Count - 1
            j = util.drVAL(util.SUBS(SVFLDINFO, i * 3 + 1, 3), True)
            FpS.Columns(i).Width = IIf(j <= 0, 30, j)
        Next

        ' Everything after the column widths: two digits of kind index, then the option flags at
        ' positions 3 to 7.
        Dim 선택전표 As String = util.SUBS(SVFLDINFO, FpS.Columns.Count * 3 + 1, 10000000)

        ' An index beyond the list is ignored and the current selection is kept; Val of blank text
        ' is 0, which selects the first kind.
        If Val(util.SUBS(선택전표, 1, 2)) < cb전표종류.Items.Count Then
            cb전표종류.SelectedIndex = Val(util.SUBS(선택전표, 1, 2))
        End If
        ' The first three boxes are checked unless their flag equals the given marker; the last
        ' two are checked only when their flag matches.
        ck품목외인쇄.Checked = util.BooIF(util.SUBS(선택전표, 3, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362554), False, True)
        ck전표No별.Checked = util.BooIF(util.SUBS(선택전표, 4, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362560), False, True)
        ck전표종류별처리.Checked = util.BooIF(util.SUBS(선택전표, 5, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362566), False, True)

        ck끝페이지총계.Checked = util.BooIF(util.SUBS(선택전표, 6, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362572), True, False)
        ck부가세한줄처리.Checked = util.BooIF(util.SUBS(선택전표, 7, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362578), True, False)

        ' The two grouping modes exclude each other; when both are stored, voucher-number grouping
        ' wins.
        If ck전표No별.Checked = True AndAlso ck전표종류별처리.Checked = True Then
            ck전표종류별처리.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Hands the grid and its layout to a frmSPACE instance, which renders the pages. The start
    ''' position comes from the page box (1 to 3) and the last-page total flag from its box. The
    ''' form is disposed as soon as F회계인쇄 returns.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim frm As New frmSPACE(FpS)
        frm.f = f
        frm.F폰트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362584))
        frm.n시작위치 = Val(cb시작페이지.Text)
        frm.ck끝페이지총계 = ck끝페이지총계.Checked
        frm.is미리보기 = False
        frm.F회계인쇄()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same hand-off as printing, except that is미리보기 is True so frmSPACE shows a preview.
    ''' </summary>
    Private Sub bt미리보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt미리보기.Click
        Dim frm As New frmSPACE(FpS)
        frm.f = f
        frm.F폰트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362592))
        frm.n시작위치 = Val(cb시작페이지.Text)
        frm.ck끝페이지총계 = ck끝페이지총계.Checked
        frm.is미리보기 = True
        frm.F회계인쇄()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the source sheet. It first copies each selected record into dt while
    ''' collecting distinct voucher numbers and kinds in first-seen order. Then, according to the
    ''' kind box and the two grouping boxes, it calls SVFLDDATA_SET once per kind to fill Keep_라인수,
    ''' and FpS_ADD행추가 to turn each filled list into grid rows.
    ''' </summary>
    Private Sub 조건변경()
        Dim i, ii As Integer

        ' With mSel -1 every record from 0 to Recc() - 1 is taken; otherwise the caller's range
        ' n시작 to n끝 is used.
        If mSel = -1 Then
            n시작위치 = 0
            n끝위치 = Recc() - 1
        Else
            n시작위치 = n시작
            n끝위치 = n끝
        End If

        ' A new table each time, so rows from an earlier rebuild never mix in.
        dt = New DataTable()

        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362600), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362610))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362638), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362650))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362678), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362690))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362718), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362734))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362762), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362782))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362810), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362818))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362850), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362860))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362892), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362906))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362938), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362948))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362980), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2362990))))
        dt.Columns.Add(New DataColumn(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363022), Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363034))))

        'FOR문을 돌면서 DT에데이터를 담는다.
        Dim 전표No As New ArrayList
        Dim 전표종류 As New ArrayList
        Dim Key_전표번호 As Integer
        Dim str적요 As String
        Dim n프NUM, n차변자, n대변자 As Integer
        Dim n부번호 As Integer
        Dim n발생액, n부가세액 As Decimal
        Dim n총계1, n총계2, n총계부가세 As Decimal
        Dim nkind As Integer
        Dim row As DataRow
        Dim 종류, forcnt As Integer

        For i = n시작위치 To n끝위치
            ' In full-entry mode the record index goes through ILUTIL.L1 to find its sheet row;
            ' otherwise the index is the sheet row itself.
            If is전체입력 = True Then
                Key_전표번호 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363064), True, True)).Value
                n부번호 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363074), True, True)).Value
                n프NUM = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363086), True, True)).Value
                n대변자 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363098), True, True)).Value
                n차변자 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363108), True, True)).Value
                n발생액 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363120), True, True)).Value
                n부가세액 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363128), True, True)).Value
                n총계1 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363138), True, True)).Value
                n총계2 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363152), True, True)).Value
                n총계부가세 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363162), True, True)).Value
                str적요 = FpS전표.Cells(ILUTIL.L1(i), f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363172), True, True)).Text
            Else
                Key_전표번호 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363184), True, True)).Value
                n부번호 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363194), True, True)).Value
                n프NUM = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363206), True, True)).Value
                n대변자 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363218), True, True)).Value
                n차변자 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363228), True, True)).Value
                n발생액 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363240), True, True)).Value
                n부가세액 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363248), True, True)).Value
                n총계1 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363258), True, True)).Value
                n총계2 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363272), True, True)).Value
                n총계부가세 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363282), True, True)).Value
                str적요 = FpS전표.Cells(i, f전체입력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363292), True, True)).Text
            End If

            row = dt.NewRow
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363304)) = Key_전표번호
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363314)) = n부번호
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363326)) = n프NUM
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363338)) = n대변자
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363354)) = n차변자
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363374)) = n발생액
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363382)) = n부가세액
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363392)) = n총계1
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363406)) = n총계2
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363416)) = n총계부가세
            row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363426)) = str적요

            dt.Rows.Add(row)

            ' Keeps each voucher number once, in the order first met.
            If Not 전표No.IndexOf(Key_전표번호) <> -1 Then
                전표No.Add(Key_전표번호)
            End If
            ' Maps the source code to a kind number 1 to 10, the same numbers bnw_ChkMode_ch
            ' filters on. For example, code 1 gives kind 7, codes 11 and 12 give kind 3, and codes
            ' 29 and 30 give kind 4. Codes outside the list give 0 and are never recorded as a
            ' kind.
            Select Case n부번호
                Case 1 : nkind = 7
                Case 2 : nkind = 8
                Case 3, 22 : nkind = 5 '예금, 대출금
                Case 4, 23 : nkind = 6 '지외,지구
                Case 5 : nkind = 1
                Case 6 : nkind = 2
                Case 11, 12 : nkind = 3
                Case 29, 30 : nkind = 4
                Case 7 : nkind = 9
                Case 8 : nkind = 10
                Case Else : nkind = 0
            End Select
            ' Distinct kinds in first-seen order; this order becomes the order of blocks or lines
            ' when every kind is shown.
            If nkind > 0 And Not 전표종류.IndexOf(nkind) <> -1 Then
                전표종류.Add(nkind)
            End If
        Next
        ' Clears the grid before refilling, because every path below only appends rows.
        FpS.RowCount = 0
        종류 = cb전표종류.SelectedIndex + 1
        ' Kind 12 means every kind found, and each recorded kind is processed in turn. Any other
        ' value processes that one kind only.
        If 종류 = 12 Then
            ' Voucher-number grouping makes one grid block per voucher, holding the lines of every
            ' kind in that voucher. The kinds are recollected from dt for that voucher alone, so a
            ' kind absent from it is skipped.
            If ck전표No별.Checked = True Then
                For i = 0 To 전표No.Count - 1
                    Keep_라인수 = New ArrayList
                    전표종류 = New ArrayList
                    For ii = 0 To dt.Rows.Count - 1
                        If dt.Rows(ii)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363438)) = 전표No(i) Then
                            Select Case dt.Rows(ii)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363448))
                                Case 1 : nkind = 7
                                Case 2 : nkind = 8
                                ' The same code-to-kind mapping as above, except that the second
                                ' codes for kinds 5 and 6 come from config.xKIND.
                                Case 3, config.xKIND.지외 : nkind = 5 '예금, 대출금
                                Case 4, config.xKIND.지구 : nkind = 6 '지외,지구
                                Case 5 : nkind = 1
                                Case 6 : nkind = 2
                                Case 11, 12 : nkind = 3
                                Case 29, 30 : nkind = 4
                                Case 7 : nkind = 9
                                Case 8 : nkind = 10
                                Case Else : nkind = 0
                            End Select
                            If nkind > 0 And Not 전표종류.IndexOf(nkind) <> -1 Then
                                전표종류.Add(nkind)
                            End If
                        End If
                    Next
                    For forcnt = 0 To 전표종류.Count - 1
                        Key_그룹 = 전표종류(forcnt)
                        ' SVFLDDATA_SET keeps only rows of this voucher because ck전표No별 is
                        ' checked.
                        SVFLDDATA_SET(전표No(i))
                    Next
                    FpS_ADD행추가(전표No(i))
                Next
            ElseIf ck전표종류별처리.Checked = True Then
                ' Kind grouping makes a fresh line list and one block per kind, covering all
                ' vouchers. 전표No(0) only supplies the number shown on the rows, since with voucher
                ' grouping off SVFLDDATA_SET does not filter by voucher.
                For forcnt = 0 To 전표종류.Count - 1
                    Keep_라인수 = New ArrayList
                    Key_그룹 = 전표종류(forcnt)
                    SVFLDDATA_SET(전표No(0))
                    FpS_ADD행추가(전표No(0))
                Next
            Else
                ' One list shared by all kinds, so their lines follow each other in one block.
                Keep_라인수 = New ArrayList
                For forcnt = 0 To 전표종류.Count - 1
                    Key_그룹 = 전표종류(forcnt)
                    SVFLDDATA_SET(전표No(0))
                Next
                FpS_ADD행추가(전표No(0))
            End If
        Else
            ' A single kind, optionally split into one block per voucher.
            If ck전표No별.Checked = True Then
                For i = 0 To 전표No.Count - 1
                    Keep_라인수 = New ArrayList
                    Key_그룹 = 종류
                    SVFLDDATA_SET(전표No(i))
                    FpS_ADD행추가(전표No(i))
                Next
            Else
                ' Single block for the chosen kind; like the combined path above, it indexes
                ' 전표No(0) and so expects at least one source row.
                Keep_라인수 = New ArrayList
                Key_그룹 = 종류
                SVFLDDATA_SET(전표No(0))
                FpS_ADD행추가(전표No(0))
            End If
        End If
        ' Print is enabled only when the rebuild produced rows.
        Me.bt인쇄.Enabled = util.BooIF(Me.FpS.RowCount > 0, True, False)
    End Sub

    ''' <summary>
    ''' Packs the lines in Keep_라인수 into grid rows, sel lines per row, filling the slot columns
    ''' whose names end in 1 to sel. Every row also gets the check mark, the voucher number, the
    ''' kind label and the date. With 12 lines and sel 5, the rows hold 5, 5 and 2 lines.
    ''' </summary>
    Private Sub FpS_ADD행추가(ByVal 전표번호 As Integer)
        Dim i, ii As Integer
        Dim sel As Integer
        LINECNT = Keep_라인수.Count

        If config.cfgJPR_EA = 0 Then '가로
            sel = 9
        Else
            sel = 5
        End If

        ' ii is the index of the next line across all rows. The loop ends once every line has been
        ' placed, and an empty list never enters it.
        ii = -1
        While ii + 1 < LINECNT
            FpS.RowCount = FpS.RowCount + 1
            i = FpS.RowCount - 1

            For ix As Integer = 1 To sel
                ii += 1
                If ii > LINECNT - 1 Then
                    Exit While
                End If
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363460), True, True)).Value = True
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363468), True, True)).Text = 전표번호
                ' In the combined all-kinds view a fixed label replaces s_전표종류, which would only
                ' name the last kind processed.
                If (cb전표종류.SelectedIndex + 1) = 12 And ck전표No별.Checked = False And ck전표종류별처리.Checked = False Then
                    FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363480), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363492)
                Else
                    FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363500), True, True)).Text = s_전표종류
                End If


                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363512), True, True)).Text = util.YEAR4(mDate)
                ' The six slots of the line go to the columns named by each field prefix plus the
                ' slot number ix.
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363524) & ix, True, True)).Text = Keep_라인수(ii)(0)
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363542) & ix, True, True)).Text = Keep_라인수(ii)(1)
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363556) & ix, True, True)).Text = Keep_라인수(ii)(2)
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363564) & ix, True, True)).Text = Keep_라인수(ii)(3)
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363582) & ix, True, True)).Text = Keep_라인수(ii)(4)
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363596) & ix, True, True)).Text = Keep_라인수(ii)(5)
                총계1건수 = util.drVAL(FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363606), True, True)).Text, True)
                ' Running totals per grid row: each line's first amount is added to one total cell
                ' and its second amount to another. Lines with amounts 100 and 40, then 50 and 0,
                ' leave totals of 150 and 40.
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363618), True, True)).Text = 총계1건수 + Keep_라인수(ii)(1)
                총계1건수 = util.drVAL(FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363630), True, True)).Text, True)
                FpS.Cells(i, f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363642), True, True)).Text = 총계1건수 + Keep_라인수(ii)(4)
            Next
        End While
    End Sub

    ''' <summary>
    ''' Turns the dt rows of the current kind (Key_그룹) into print lines appended to Keep_라인수. It
    ''' sets the kind's title and codes, filters a copy of dt, counts what is left, then builds
    ''' lines row by row with a layout chosen by kind. Kind 4, and kinds 5 to 8 with item
    ''' aggregation on, collect into side lists that are appended after the row loop.
    ''' </summary>
    Private Sub SVFLDDATA_SET(ByVal 전표NO As Integer)
        Dim 내용2, 내용, 품목별, 부가세별 As ArrayList
        Dim 거래처, s수량, s단가 As String
        Dim n거래처, n거래처2, Key_전표번호 As Integer
        Dim dt2 As DataTable
        Dim n수량, n잔액, n금액 As Decimal
        Dim ifm, n품목, ir As Integer
        Dim n전표종류 As Integer = 0
        Dim tSANGHO, br1, br2 As String
        Dim n단가 As Decimal
        Dim 품목구분 As Integer
        Dim n부가세 As Decimal
        Dim is존재 As Boolean
        Dim nPos As Integer

        ' Each kind sets its title in s_전표종류 and, for some kinds, Key_그룹2 and the codes gPROJECT,
        ' gITEM and gCUST used in its lines. For example, kind 7 sets Key_그룹2 to 1, so
        ' bnw_ChkMode_ch keeps only code 1 rows for it.
        Select Case Key_그룹 'Key_그룹 - 전표종류-제목
            Case 1 : Key_그룹2 = 5 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363654)
            Case 2 : Key_그룹2 = 6 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363662)
            Case 3 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363670)
            Case 4 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363678)
            Case 5 : Key_그룹2 = 3 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363686) : gPROJECT = 16 : gITEM = 172 : gCUST = 138
            Case 6 : Key_그룹2 = 4 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363694) : gPROJECT = 193 : gITEM = 126 : gCUST = 56
            Case 7 : Key_그룹2 = 1 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363702) : gPROJECT = 10 : gITEM = 172 : gCUST = 138
            Case 8 : Key_그룹2 = 2 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363710) : gPROJECT = 193 : gITEM = 10 : gCUST = 56
            Case 9 : Key_그룹2 = 7 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363718) : gITEM = 10 : gCUST = 56
            Case 10 : Key_그룹2 = 8 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363726) : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363734)
            Case 11 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363742)
            Case 12 : s_전표종류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363750)
        End Select

        dt2 = New DataTable()
        ' Works on a copy so the shared dt keeps all rows for the next kind or voucher.
        dt2 = dt.Copy()

        ' Walks from the last row down, so the indexes still to be visited stay valid as rows are
        ' deleted.
        For ifm = dt2.Rows.Count - 1 To 0 Step -1
            With dt2.Rows(ifm)
                Key_전표번호 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363758))
                n전표종류 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363768))
                n거래처 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363780))
                n거래처2 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363792))
                n품목 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363808))
                n금액 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363828))
                n부가세 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363838))

                ' AndAlso binds tighter than OrElse: a row goes when voucher grouping is on and
                ' its number differs from 전표NO, or when bnw_ChkMode_ch rejects it.
                If ck전표No별.Checked AndAlso Key_전표번호 <> 전표NO OrElse Not bnw_ChkMode_ch(n전표종류, n거래처, n품목, n금액, n부가세) Then .Delete()
            End With
        Next
        건수1 = 0
        건수2 = 0
        총계부가세 = 0

        ' Counting pass: kind 4 counts into 건수1 or 건수2 by whether n전표종류 is 29, kinds 5 to 8 count
        ' into 건수1, and every other kind counts into LINECNT.
        For ifm = 0 To dt2.Rows.Count - 1 '건수 구하는..
            Select Case Key_그룹
                Case 4
                    If n전표종류 = 29 Then
                        건수1 += 1
                    Else
                        건수2 += 1
                    End If
                Case 5, 6, 7, 8 : 건수1 += 1
                Case Else : LINECNT += 1
            End Select
        Next
        ' Nothing to print for this kind, so the method returns before adding any line.
        If LINECNT = 0 And 건수1 = 0 And 건수2 = 0 Then Exit Sub

        내용 = New ArrayList
        내용2 = New ArrayList
        품목별 = New ArrayList
        부가세별 = New ArrayList

        ' Main pass. br1, br2, tSANGHO and the per-row totals are cleared for each row, so text
        ' from one row never leaks into the next.
        For ifm = 0 To dt2.Rows.Count - 1
            With dt2.Rows(ifm)
                Key_전표번호 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363848))
                n전표종류 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363858))
                n거래처 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363870))
                n거래처2 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363882))
                n품목 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363898))
                n수량 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363918))
                n잔액 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363926))
                n단가 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363936))
                n금액 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363950))
                n부가세 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363960))
                거래처 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363970))
            End With
            br1 = "" : br2 = "" : tSANGHO = ""
            총계1 = 0 : 총계2 = 0
            Select Case Key_그룹
                ' Kind 11 takes codes 8, 11 and 12 (see bnw_ChkMode_ch). Code 8 rows use the kind
                ' 10 layout; the others use the two-party kind 3 layout.
                Case 11
                    If n전표종류 = 8 Then
                        인쇄용총계1 = n금액 : 인쇄용총계2 = n금액 + n부가세 : 총계1 += 인쇄용총계1 : 총계2 += 인쇄용총계2
                        ' With one-line VAT the VAT is summed over the rows and written once,
                        ' after the last row; otherwise each row writes its own. Rows with VAT 10
                        ' and 20 give one line of 30, or two lines of 10 and 20.
                        If ck부가세한줄처리.Checked = True Then
                            총계부가세 += n부가세
                        Else
                            총계부가세 = n부가세
                        End If
                        If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363982), n거래처, False, False)
                        Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(ILUTIL.BI계정변환(CInt(n수량), False)), 인쇄용총계1, 거래처, MainUt.GURSTR_Int(CInt(n단가), 6), 인쇄용총계2, br1})
                        ' The VAT line uses fixed code 56 and only the first amount; a zero VAT
                        ' writes no line.
                        If 총계부가세 <> 0 Then
                            If ck부가세한줄처리.Checked = False OrElse ifm = dt2.Rows.Count - 1 Then
                                Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(56), 총계부가세, "", "", 0, ""})
                            End If
                        End If
                    Else
                        인쇄용총계1 = n금액 : 인쇄용총계2 = n금액 + n부가세
                        총계1 += 인쇄용총계1 + n부가세 : 총계2 += 인쇄용총계2 + n부가세
                        If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2363994), n거래처, False, False)
                        If n거래처2 > 0 Then br2 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364006), n거래처2, False, False)
                        Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(CInt(n수량)), 인쇄용총계1, 거래처, MainUt.GURSTR_Int(CInt(n단가), 6), 인쇄용총계2, br1 & "/" & br2 & "계 "})
                        ' Two-party rows: the note joins both partner names, and a non-zero VAT
                        ' becomes its own line with fixed code 253, naming the second partner.
                        If n부가세 <> 0 Then
                            Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(253), n부가세, br2, "", 0, ""})
                        End If
                        If ck부가세한줄처리.Checked = True AndAlso 총계부가세 <> 0 AndAlso ifm = dt2.Rows.Count - 1 Then
                            Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(56), 총계부가세, "", "", 0, ""})
                        End If
                    End If

                ' Kind 10 writes one line per row with the converted code from n수량 and the price
                ' code, the net amount first and the gross amount second.
                Case 10
                    인쇄용총계1 = n금액 : 인쇄용총계2 = n금액 + n부가세 : 총계1 += 인쇄용총계1 : 총계2 += 인쇄용총계2
                    If ck부가세한줄처리.Checked = True Then
                        총계부가세 += n부가세
                    Else
                        총계부가세 = n부가세
                    End If
                    If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364032), n거래처, False, False)

                    Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(ILUTIL.BI계정변환(CInt(n수량), False)), 인쇄용총계1, 거래처, MainUt.GURSTR_Int(CInt(n단가), 6), 인쇄용총계2, br1})
                    If 총계부가세 <> 0 Then
                        If ck부가세한줄처리.Checked = False OrElse ifm = dt2.Rows.Count - 1 Then
                            Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(56), 총계부가세, "", "", 0, ""})
                        End If
                    End If

                ' Kind 9 differs from kind 10 in using gITEM as the second code and gCUST as the
                ' code of the VAT line.
                Case 9
                    인쇄용총계1 = n금액 : 인쇄용총계2 = n금액 + n부가세 : 총계1 += 인쇄용총계1 : 총계2 += 인쇄용총계2
                    If ck부가세한줄처리.Checked = True Then
                        총계부가세 += n부가세
                    Else
                        총계부가세 = n부가세
                    End If

                    If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364044), n거래처, False, False)
                    Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(ILUTIL.BI계정변환(CInt(n수량), False)), 인쇄용총계1, 거래처, MainUt.GURSTR_Int(gITEM, 6), 인쇄용총계2, br1})

                    If 총계부가세 <> 0 Then
                        If ck부가세한줄처리.Checked = False OrElse ifm = dt2.Rows.Count - 1 Then
                            Keep_라인수.Add(New Object() {MainUt.GURSTR_Int(gCUST, 6), 총계부가세, "", "", 0, ""})
                        End If
                    End If

                ' Kinds 5 to 8 put the VAT on a side that depends on the kind. Kinds 5 and 7 put
                ' amount plus VAT in the first amount and the net in the second; kinds 6 and 8 do
                ' the reverse. For 1000 with VAT 100, kind 5 gives 1100 and 1000, and kind 6 gives
                ' 1000 and 1100.
                Case 5, 6, 7, 8
                    ' With svFJEJO 1 the item's class adjusts the codes. In kinds 5 and 7, class 1
                    ' switches gITEM to 175 and any other class gives 172; in kinds 6 and 8, class
                    ' 2 or 3 gives gPROJECT 42 or 43 and any other class gives 193. These are
                    ' fields, so the change persists for later calls until something resets it.
                    If config.svFJEJO = 1 Then
                        품목구분 = ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364056), n품목, False, False)
                        If Key_그룹 = 5 Or Key_그룹 = 7 Then
                            If 품목구분 = 1 Then gITEM = 175 Else gITEM = 172
                        ElseIf Key_그룹 = 6 Or Key_그룹 = 8 Then
                            If 품목구분 = 2 Or 품목구분 = 3 Then
                                gPROJECT = 40 + 품목구분
                            Else
                                gPROJECT = 193
                            End If
                        End If
                    End If
                    ' Item aggregation merges rows into one entry per customer number in 품목별, with
                    ' slots 1 to 6 matching a line's six fields. Amounts are summed into slots 2
                    ' and 5, while codes and texts come only from the first row of each customer.
                    If ck품목외인쇄.Checked Then
                        ' -1 means the customer has no entry yet, so a blank one is added with the
                        ' customer number first.
                        nPos = util.altASCAN(품목별, CStr(n거래처), 0)
                        If nPos = -1 Then
                            품목별.Add(New Object() {n거래처, "", 0, "", "", 0, ""})
                            nPos = 품목별.Count - 1
                            is존재 = False
                        Else
                            is존재 = True
                        End If
                        If n품목 > 0 Then tSANGHO = ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364072), n품목, False, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364084)
                        If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364092), n거래처, False, False)
                        If n거래처2 > 0 Then br1 = br1 & (ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364104) & DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364110), n거래처2, False, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364122))
                        If Key_그룹 = 5 Or Key_그룹 = 7 Then
                            총계1 += n금액 + n부가세
                            총계2 += n금액
                        Else
                            총계1 += n금액
                            총계2 += n금액 + n부가세
                        End If
                        If ck부가세한줄처리.Checked = True Then
                            총계부가세 += n부가세
                        Else
                            총계부가세 = n부가세
                        End If
                        품목별(nPos)(2) += 총계1
                        품목별(nPos)(5) += 총계2
                        If Not is존재 Then
                            품목별(nPos)(1) = MainUt.GURSTR_Full(gPROJECT)
                            품목별(nPos)(3) = tSANGHO
                            품목별(nPos)(4) = MainUt.GURSTR_Full(gITEM)
                            품목별(nPos)(6) = br1
                        End If
                        ' VAT is merged per customer as well, in 부가세별: into slot 5 for kinds 5 and
                        ' 7, or slot 2 otherwise, with gCUST as the code on the same side.
                        If 총계부가세 <> 0 Then
                            If ck부가세한줄처리.Checked = False OrElse ifm = dt2.Rows.Count - 1 Then
                                nPos = util.altASCAN(부가세별, CStr(n거래처), 0)
                                If nPos = -1 Then
                                    부가세별.Add(New Object() {n거래처, "", 0, "", "", 0, ""})
                                    nPos = 부가세별.Count - 1
                                    is존재 = False
                                Else
                                    is존재 = True
                                End If
                                If Key_그룹 = 5 Or Key_그룹 = 7 Then
                                    부가세별(nPos)(5) += 총계부가세
                                    If Not is존재 Then
                                        부가세별(nPos)(4) = MainUt.GURSTR_Full(gCUST)
                                        부가세별(nPos)(6) = br1
                                    End If
                                Else
                                    부가세별(nPos)(2) += 총계부가세
                                    If Not is존재 Then
                                        부가세별(nPos)(1) = MainUt.GURSTR_Full(gCUST)
                                        부가세별(nPos)(6) = br1
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' Line per row: formatted quantity and price, and an item description
                        ' built from two item fields padded to 20 and 10 characters, plus quantity
                        ' and price.
                        s수량 = util.ALLTRIM(util.TRA(n수량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364128), -1, -1))
                        s단가 = util.ALLTRIM(util.TRA(n단가, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364134), -1, -1))
                        If n품목 > 0 Then
                            tSANGHO = util.TRIM(util.ASPACE(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364140), n품목, False, False), 20)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364152) & util.TRIM(util.ASPACE(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364158), n품목, False, False), 10)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364168) & s수량 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364174) & s단가
                        End If
                        If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364180), n거래처, False, False)
                        If n거래처2 > 0 Then br1 = br1 & (ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364192) & DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364198), n거래처2, False, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364210))
                        If Key_그룹 = 5 Or Key_그룹 = 7 Then
                            인쇄용총계1 = n금액 + n부가세 : 인쇄용총계2 = n금액
                        Else
                            인쇄용총계1 = n금액 : 인쇄용총계2 = n금액 + n부가세
                        End If
                        총계1 += 인쇄용총계1 : 총계2 += 인쇄용총계2
                        If ck부가세한줄처리.Checked = True Then
                            총계부가세 += n부가세
                        Else
                            총계부가세 = n부가세
                        End If
                        ' Line layout: gPROJECT code, first amount, partner names, gITEM code,
                        ' second amount, item description.
                        Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(gPROJECT), 인쇄용총계1, br1, MainUt.GURSTR_Int(gITEM, 6), 인쇄용총계2, tSANGHO})
                        If 총계부가세 <> 0 Then
                            If ck부가세한줄처리.Checked = False OrElse ifm = dt2.Rows.Count - 1 Then
                                ' The VAT line sits on the side where the row amounts carry the
                                ' VAT: the second side for kinds 5 and 7, the first side
                                ' otherwise.
                                If Key_그룹 = 5 Or Key_그룹 = 7 Then
                                    Keep_라인수.Add(New Object() {"", 0, br1, MainUt.GURSTR_Full(gCUST), 총계부가세, ""})
                                Else
                                    Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(gCUST), 총계부가세, br1, "", 0, ""})
                                End If
                            End If
                        End If
                    End If

                ' Kind 4 pairs rows side by side. Code 29 rows go to the left list 내용 and the rest
                ' to the right list 내용2; the two lists are joined into lines after the loop.
                Case 4
                    If n거래처 > 0 Then
                        br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364216), n거래처, False, False)
                    Else
                        br1 = ""
                    End If
                    If n전표종류 = 29 Then
                        내용.Add(New Object() {MainUt.GURSTR_Full(CInt(n수량)), n금액, 거래처, util.ASPACE(br1, 12)})
                    Else
                        내용2.Add(New Object() {MainUt.GURSTR_Full(CInt(n단가)), n금액, 거래처, util.ASPACE(br1, 12)})
                    End If

                ' Kind 1: fixed label in the first code slot, the price field as second code, and
                ' the same amount on both sides.
                Case 1
                    인쇄용총계1 = n금액 : 인쇄용총계2 = n금액
                    총계1 += 인쇄용총계1 : 총계2 += 인쇄용총계2
                    If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364228), n거래처, False, False)
                    Keep_라인수.Add(New Object() {"입금:", 인쇄용총계1, 거래처, MainUt.GURSTR_Full(CInt(n단가)), 인쇄용총계2, br1})

                ' Kind 2: quantity code first, a fixed text as second code, and the same amount on
                ' both sides.
                Case 2
                    인쇄용총계1 = n금액 : 인쇄용총계2 = n금액
                    총계1 += 인쇄용총계1 : 총계2 += 인쇄용총계2
                    If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364268), n거래처, False, False)
                    Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(CInt(n수량)), 인쇄용총계1, 거래처, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364280), 인쇄용총계2, br1})

                ' Kind 3 uses the same two-party layout as kind 11's rows with codes other than 8.
                Case 3
                    인쇄용총계1 = n금액 : 인쇄용총계2 = n금액 + n부가세
                    총계1 += 인쇄용총계1 + n부가세 : 총계2 += 인쇄용총계2 + n부가세
                    If n거래처 > 0 Then br1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364308), n거래처, False, False)
                    If n거래처2 > 0 Then br2 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364320), n거래처2, False, False)
                    Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(CInt(n수량)), 인쇄용총계1, 거래처, MainUt.GURSTR_Int(CInt(n단가), 6), 인쇄용총계2, br1 & "/" & br2 & "계 "})
                    If n부가세 <> 0 Then
                        Keep_라인수.Add(New Object() {MainUt.GURSTR_Full(253), n부가세, br2, "", 0, ""})
                    End If

                Case Else
            End Select
        Next ifm

        ' Appends the merged entries in first-seen customer order, all item entries first and then
        ' all VAT entries.
        If ck품목외인쇄.Checked AndAlso 품목별.Count > 0 Then
            For ifm = 0 To 품목별.Count - 1
                Keep_라인수.Add(New Object() {품목별(ifm)(1), 품목별(ifm)(2), 품목별(ifm)(3), 품목별(ifm)(4), 품목별(ifm)(5), 품목별(ifm)(6)})
            Next
            For ifm = 0 To 부가세별.Count - 1
                Keep_라인수.Add(New Object() {부가세별(ifm)(1), 부가세별(ifm)(2), 부가세별(ifm)(3), 부가세별(ifm)(4), 부가세별(ifm)(5), 부가세별(ifm)(6)})
            Next
        End If

        ' Pads the shorter side with blank entries so both sides have the same count, then writes
        ' one line per pair, joining the two partner texts and the two notes. Three left rows and
        ' one right row give three lines, the last two with an empty right side.
        If Key_그룹 = 4 Then
            For ir = 1 To 내용2.Count - 내용.Count
                내용.Add(New Object() {"", 0, "", ""})
            Next
            For ir = 1 To 내용.Count - 내용2.Count
                내용2.Add(New Object() {"", 0, "", ""})
            Next
            For ir = 0 To 내용.Count - 1
                Keep_라인수.Add(New Object() {내용(ir)(0), 내용(ir)(1), util.TRIM(내용(ir)(2)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364346) + 내용2(ir)(2), 내용2(ir)(0), 내용2(ir)(1), util.TRIM(내용(ir)(3)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2364352) + 내용2(ir)(3)})
            Next
        End If
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Item aggregation applies only to kinds 5, 6, 7, 8 and 12, so the box is enabled only for
    ''' those; util.ASCAN gives -1 when the kind is absent. The grid is then rebuilt for the new
    ''' kind.
    ''' </summary>
    Private Sub cb전표종류_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb전표종류.SelectedIndexChanged
        If is로딩 = False Then Exit Sub
        Me.ck품목외인쇄.Enabled = util.ASCAN(New Integer() {5, 6, 7, 8, 12}, cb전표종류.SelectedIndex + 1) > -1
        조건변경()
    End Sub

    ''' <summary>
    ''' Row filter for the current kind. Case1 is the source code, t_LINECNT the item number, and
    ''' nu1 and nu2 the amount and VAT; Case2 is not read. It returns False for codes the kind does
    ''' not take, for kinds 5 to 8 also for rows without an item, and for every kind when item,
    ''' amount and VAT are all zero.
    ''' </summary>
    Private Function bnw_ChkMode_ch(ByVal Case1 As Integer, ByVal Case2 As Integer, ByVal t_LINECNT As Integer, ByVal nu1 As Decimal, ByVal nu2 As Decimal) As Boolean
        bnw_ChkMode_ch = True
        Select Case Key_그룹
            Case 7, 8
                If Case1 <> Key_그룹2 Or t_LINECNT = 0 Then bnw_ChkMode_ch = False
            Case 9
                If Case1 <> 7 Then bnw_ChkMode_ch = False
            Case 10
                If Case1 <> 8 Then bnw_ChkMode_ch = False
            Case 11
                ' Kind 11 takes codes 8, 11 and 12, whereas kind 3 takes only 11 and 12; kind 12
                ' below accepts every code.
                If Case1 <> 8 And Case1 <> 11 And Case1 <> 12 Then bnw_ChkMode_ch = False
            Case 12
            Case 1
                If Case1 <> 5 Then bnw_ChkMode_ch = False
            Case 2
                If Case1 <> 6 Then bnw_ChkMode_ch = False
            Case 3
                If Case1 <> 11 And Case1 <> 12 Then bnw_ChkMode_ch = False
            Case 4
                If Case1 <> 29 And Case1 <> 30 Then bnw_ChkMode_ch = False
            Case 5
                If Not (Case1 = 3 OrElse Case1 = 22) Or t_LINECNT = 0 Then bnw_ChkMode_ch = False
            Case 6
                If Not (Case1 = 4 OrElse Case1 = 23) Or t_LINECNT = 0 Then bnw_ChkMode_ch = False
        End Select
        If t_LINECNT = 0 And nu1 = 0 And nu2 = 0 Then bnw_ChkMode_ch = False
    End Function

    ''' <summary>
    ''' Converts a sheet row to a record index. In full-entry mode rows come in pairs, so rows 6 and
    ''' 7 both give 3; otherwise the row is the index.
    ''' </summary>
    Public Function Recn(ByVal msel As Integer) As Integer
        Dim ss As Integer = 0
        If is전체입력 = True Then
            If util.drMOD(msel, 2) = 0 Then
                ss = msel / 2
            Else
                ss = (msel - 1) / 2
            End If
        Else
            ss = msel
        End If
        Return ss
    End Function

    ''' <summary>
    ''' Number of records on the source sheet: half the row count in full-entry mode. The / operator
    ''' yields a Double, which is rounded to even on assignment, so 7 rows give 3.5 stored as 4, and
    ''' 5 rows give 2.5 stored as 2.
    ''' </summary>
    Public Function Recc() As Integer
        Dim rcc As Integer = 0
        If is전체입력 = True Then
            rcc = FpS전표.RowCount / 2
        Else
            rcc = FpS전표.RowCount
        End If
        Return rcc
    End Function

    ''' <summary>
    ''' Escape closes the dialog through the cancel handler.
    ''' </summary>
    Private Sub Carton_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Escape released inside the grid also closes the dialog.
    ''' </summary>
    Private Sub JUNPO_KEYUP(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub
#End Region

#Region "CHECKED CHANGED"
    ''' <summary>
    ''' Item aggregation changes which lines SVFLDDATA_SET builds, so the grid is rebuilt once
    ''' loading is done.
    ''' </summary>
    Private Sub ck품목외인쇄_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck품목외인쇄.CheckedChanged
        If is로딩 = False Then Exit Sub
        조건변경()
    End Sub
    ''' <summary>
    ''' One-line VAT changes how SVFLDDATA_SET emits VAT lines, so the grid is rebuilt.
    ''' </summary>
    Private Sub ck부가세한줄처리_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck부가세한줄처리.CheckedChanged
        If is로딩 = False Then Exit Sub
        조건변경()
    End Sub

    ''' <summary>
    ''' Keeps the two grouping modes exclusive. is로딩 is lowered while the other box is cleared, so
    ''' that box's handler returns early and only one rebuild runs, here.
    ''' </summary>
    Private Sub ck전표No별_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck전표No별.CheckedChanged
        If is로딩 = False Then Exit Sub
        If ck전표No별.Checked = True AndAlso ck전표종류별처리.Checked = True Then
            is로딩 = False
            ck전표종류별처리.Checked = False
            is로딩 = True
        End If
        조건변경()
    End Sub

    ''' <summary>
    ''' Mirror of the voucher-number handler: checking this box clears that one without a second
    ''' rebuild.
    ''' </summary>
    Private Sub ck전표종류별처리_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck전표종류별처리.CheckedChanged
        If is로딩 = False Then Exit Sub
        If ck전표No별.Checked = True AndAlso ck전표종류별처리.Checked = True Then
            is로딩 = False
            ck전표No별.Checked = False
            is로딩 = True
        End If
        조건변경()
    End Sub
#End Region

    ''' <summary>
    ''' Opens the margin settings. An open form found by menuGO.F폼존재 is reused; otherwise a new
    ''' frmSPACE(2) is created. Either way it is shown modally.
    ''' </summary>
    Private Sub bt여백환경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt여백환경.Click
        Dim frm As Form = menuGO.F폼존재("여백설정", "")
        If frm Is Nothing Then frm = New frmSPACE(2)
        frm.WindowState = FormWindowState.Normal
        frm.MinimizeBox = False
        frm.ShowDialog()
    End Sub
End Class
