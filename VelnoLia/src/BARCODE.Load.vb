Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj
Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ara and aqz are the settings key and the default used for the window geometry string, arb
    ''' holds the stored copy, and ars holds five 13-character entries rebuilt from the
    ''' print-options string.
    ''' </summary>
    Private aqz As String = HiddenRuntime.eaFkVdCf4("BARCODE.aqz"), ara As String = HiddenRuntime.eaFkVdCf4("BARCODE.ara"), arb, arc As String, ard, arf As String, arh() As Integer, ari() As Integer, ars(4) As String
    Private art, aru As String, asc As Integer, asd() As String = {HiddenRuntime.eaFkVdCf4("BARCODE.asd(0)"), HiddenRuntime.eaFkVdCf4("BARCODE.asd(1)"), HiddenRuntime.eaFkVdCf4("BARCODE.asd(2)"), HiddenRuntime.eaFkVdCf4("BARCODE.asd(3)"), HiddenRuntime.eaFkVdCf4("BARCODE.asd(4)"), HiddenRuntime.eaFkVdCf4("BARCODE.asd(5)")}, ase() As String = {HiddenRuntime.eaFkVdCf4("BARCODE.ase(0)"), HiddenRuntime.eaFkVdCf4("BARCODE.ase(1)"), HiddenRuntime.eaFkVdCf4("BARCODE.ase(2)")}, asf() As String = {HiddenRuntime.eaFkVdCf4("BARCODE.asf(0)"), HiddenRuntime.eaFkVdCf4("BARCODE.asf(1)"), HiddenRuntime.eaFkVdCf4("BARCODE.asf(2)")}
    Private asj As String = HiddenRuntime.eaFkVdCf4("BARCODE.asj"), ask As String = HiddenRuntime.eaFkVdCf4("BARCODE.ask"), asl As String
    Private aso As New C지점고정

    ''' <summary>
    ''' Each spread control on the form is passed to releaseObject once the form has closed.
    ''' </summary>
    Private Sub BARCODE_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        releaseObject(fp)
        releaseObject(Fp2)
        releaseObject(Fp거래)
        releaseObject(Fp로트양식1)
        releaseObject(Fp바코드1)
        releaseObject(Fp바코드2)
        releaseObject(Fp시작위치)
        releaseObject(Fp외부)
        releaseObject(Fp전체여백)
    End Sub
    Private Sub BARCODE_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim aa As String = ""
        ' Geometry is stored as fixed-width text: height in positions 1–4, width in 5–8, top in
        ' 9–13 and left in 14–18; F창설정읽기 reads it back with the same offsets.
        aa = "" : aa = aa & drSTR(Me.Height, 4) : aa = aa & drSTR(Me.Width, 4) : aa = aa & drSTR(Me.Top, 5) : aa = aa & drSTR(Me.Left, 5)
        ' Settings are written only when the new string differs from the one loaded at startup, so
        ' an unchanged window causes no write.
        If arb <> aa Then cfg(ara, aa)

        ' The options string has a fixed layout that Load reads back by position: 1 flag, 2–3
        ' first format index, 4–6 left margin, 7–8 second format index, 9–58 five 10-character
        ' blocks, 59–73 five 3-character blocks, and 74 a flag.
        aa = "" : aa = aa & StrIF(ck즉시인쇄.Checked, "Y", "N")
        aa = aa & STRZERO(cb바코드1_양식.SelectedIndex, 2)
        aa = aa & ASPACE(tb바코드1왼쪽여백.Text.Trim, 3)
        aa = aa & STRZERO(cb바코드2_양식.SelectedIndex, 2)
        ' Each ars entry is split across two blocks: its first 10 characters go here and its
        ' characters 11–13 go into the 3-character blocks below.
        aa = aa & ASPACE(ars(0), 10)
        aa = aa & ASPACE(ars(1), 10)
        aa = aa & ASPACE(ars(2), 10)
        aa = aa & ASPACE(ars(3), 10)
        aa = aa & ASPACE(ars(4), 10)
        aa = aa & ASPACE(SUBS(ars(0), 11, 3), 3)
        aa = aa & ASPACE(SUBS(ars(1), 11, 3), 3)
        aa = aa & ASPACE(SUBS(ars(2), 11, 3), 3)
        aa = aa & ASPACE(SUBS(ars(3), 11, 3), 3)
        aa = aa & ASPACE(SUBS(ars(4), 11, 3), 3)
        aa = aa & StrIF(ck줄바꿈인식.Checked, "Y", "N")
        ' As with geometry, asj is written only when the string differs from the one read in Load.
        If asl <> aa Then cfg(asj, aa)

        ' Column widths of the main grid and the trade grid are saved under their own keys, using
        ' the width arrays F폭디자인 filled in F그리드정의.
        F폭저장(fpS, 주폭키, 주폭목록)
        F폭저장(Fp거래S, 거래폭키, 거래폭목록)
    End Sub
    Private Sub F창설정읽기()
        ' An empty stored value falls back to the default aqz, so SUBS below always reads from a
        ' string in the same layout.
        arb = cfgRead(ara, aqz, "") : If arb.Trim = "" Then arb = aqz
        ' The stored fields are passed as top (9–13), left (14–18), width (5–8) and height (1–4),
        ' the reverse of the order they were written in.
        F폼조정_독립(Me, drVAL(SUBS(arb, 9, 5), True), drVAL(SUBS(arb, 14, 5), True), drVAL(SUBS(arb, 5, 4), True), drVAL(SUBS(arb, 1, 4), True), False)

        ' Everything from position 19 onward is kept in arc, and the tail of the default is used
        ' when that part is blank.
        arc = SUBS(arb, 19) : If arc.Trim.Length = 0 Then arc = SUBS(aqz, 19)

    End Sub
    Private Sub BARCODE_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Geometry is restored before any control is set up.
        F창설정읽기()
        btcode39테스트.Visible = BooIF(config.xJIGWON = "ixnefen" Or config.xJIGWON = "solvenix", True, False)

        Me.KeyPreview = True
        AddHandler lst지점.ColumnClick, AddressOf lstColumnClick

        '--------------------------------------------------------------------------------------------- 바코드1 초기화
        cb바코드1_가격.DataSource = asd
        ' A stored asc of 0 is treated as 1, so asc 0 selects index 0 and asc 3 selects index 2.
        cb바코드1_가격.SelectedIndex = IIf(asc = 0, 1, asc) - 1
        ' Each combo gets its own cloned array. Combos bound to the same object share one currency
        ' position, so selecting in one would move the others.
        cb바코드1_정렬1.DataSource = ase.Clone : cb바코드1_정렬1_2.DataSource = ase.Clone : cb바코드1_정렬2.DataSource = ase.Clone
        cb바코드1_정렬3.DataSource = ase.Clone : cb바코드1_정렬4.DataSource = ase.Clone : cb바코드1_정렬5.DataSource = ase.Clone
        cb바코드2_수평정렬.DataSource = ase.Clone : cb바코드2_수직정렬.DataSource = asf.Clone
        Fp2.Visible = False
        F그리드정의()
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin : Me.BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg메뉴바탕색 : F버튼색상처리(Me.BackColor, bt거래검색, bt검색, bt다시, bt도움말, bt바코드1_디폴트, bt인쇄, bt인쇄대기, bt일괄선택, bt일괄취소, bt바코드1_저장, bt바코드2_저장, bt전용프린터1, bt전용프린터2, bt종료, bt출력대분류, bt바코드1_취소, bt바코드2_취소, bt바코드1_테스트인쇄, bt바코드1_폰트1, bt바코드1_폰트1_2, bt바코드1_폰트2, bt바코드1_폰트3, bt바코드1_폰트4, bt바코드1_폰트5, Tag발행기, Tag양식)
        End If
        '--------------------------------------------------------------------------------------------- 메인 화면 초기화
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "/" & "01/01") : dt1.Value = config.x가상시계 : dt1.Format = DateTimePickerFormat.Custom : dt1.CustomFormat = "yy년 MM월 dd일"
        ' cb품목정렬 is filled from NTXITEM and shows up to 20 entries before scrolling.
        cb품목정렬.DataSource = NTXITEM(-1, "", "") : cb품목정렬.MaxDropDownItems = 20
        aso.F지점준비(lst지점, rd본사, rd지점, rd본지점, Tab지점, gb본지점선택)
        ' In a single-line If every statement after Then is conditional, so branch choice and both
        ' bulk-select buttons are disabled only when x지점고정 is greater than 0.
        If config.x지점고정 > 0 Then rd지점.Checked = True : gb본지점선택.Enabled = False : bt일괄선택.Enabled = False : bt일괄취소.Enabled = False
        ' asl is loaded here, after the other controls are set up. An empty value falls back to
        ' ask.
        asl = cfgRead(asj, ask, "") : If asl = "" Then asl = ask
        ' The format combos must have a DataSource before SelectedIndex is set from asl on the
        ' lines below.
        cb바코드1_양식.DataSource = {"양식코드1", "양식코드2", "양식코드3", "양식코드4", "양식코드5"}
        cb바코드2_양식.DataSource = {"양식코드1", "양식코드2", "양식코드3", "양식코드4", "양식코드5"}
        cb바코드2_양식싱크.DataSource = {"양식싱크1", "양식싱크2", "양식싱크3", "양식싱크4", "양식싱크5"}
        ck즉시인쇄.Checked = BooIF(SUBS(asl, 1, 1) = "Y", True, False)
        cb바코드1_양식.SelectedIndex = Val(SUBS(asl, 2, 2))
        tb바코드1왼쪽여백.Text = drVAL(SUBS(asl, 4, 3), True)
        cb바코드2_양식.SelectedIndex = Val(SUBS(asl, 7, 2))
        ' art takes the 50 characters at 9–58 and aru the 15 at 59–73. The line-break checkbox is
        ' checked unless position 74 is exactly "N".
        art = SUBS(asl, 9, 50) : aru = SUBS(asl, 59, 15) : ck줄바꿈인식.Checked = BooIF(SUBS(asl, 74, 1) <> "N", True, False)
        For i As Integer = 0 To 4
            ' For i = 2, characters 21–30 of art are joined with characters 7–9 of aru, giving the
            ' 13-character entry that FormClosing splits apart again.
            ars(i) = SUBS(art, i * 10 + 1, 10) & SUBS(aru, i * 3 + 1, 3)
        Next
        ' Tag발행기, bt전용프린터1 and bt전용프린터2 stay enabled only when their checks return True.
        If VIP유료(False) = False Then Tag발행기.Enabled = False
        If F특수업종(49) = False Then bt전용프린터1.Enabled = False
        If F특수업종(5) = False Then bt전용프린터2.Enabled = False

        F라벨그리드초기화()
        If al품목코드기억.Count > 0 Then
            ' Item codes take precedence, so the external-production branch runs only when no item
            ' codes are held.
            F기억품목채우기()
        ElseIf al출력사항외부제작.Count > 0 Then
            ' The configured value picks F외부제작수정채우기 for 5, F외부제작입고채우기 for 7 and F외부제작채우기 for any other value.
            Select Case cfg숫자(sCFGSQL1_BARCODE1, "외부제작SW", "")
                Case 5
                    F외부제작수정채우기()
                Case 7
                    F외부제작입고채우기()
                Case Else
                    F외부제작채우기()
            End Select
        End If

        ' is초기화완료 is set only after every control has been filled, just before the two layout
        ' handlers load the chosen layouts.
        is초기화완료 = True
        Call cb바코드1_양식_SelectedIndexChanged(sender, e)
        Call cb바코드2_양식_SelectedIndexChanged(sender, e)
    End Sub

End Class
