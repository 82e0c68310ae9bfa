Imports System.Data.OleDb
Imports ed6Ijd6V48tSg9p6EG
Public Class WONJANG_BLIND
    ''' <summary>
    ''' Holds voucher date text: bt라벨_Click puts YEAR4 of it into every label row, and F제품라벨인쇄
    ''' overwrites it for each voucher it prints, so after that call it keeps the last date in the
    ''' list.
    ''' </summary>
    Public mDate As String = ""
    ''' <summary>
    ''' Checked by dt1_ValueChanged each time the year changes: at -1 the full range 1..Maximum is
    ''' selected, otherwise both up-downs are set to this number, which must then lie between 1 and
    ''' the new Maximum or NumericUpDown throws.
    ''' </summary>
    Public p전표범위 As Integer = -1
    Public mJunNo As Integer = -1 '-1 : 전표일자선택에서왔다는신호,그외는넘어온전표번호
    ''' <summary>
    ''' CFG설정값1 and CFG설정값2 are the read keys set in New; CFG설정값3 keeps the settings text exactly as
    ''' Load read it, so FormClosing can tell whether anything changed.
    ''' </summary>
    Dim CFG설정값1 As String
    Dim CFG설정값2 As String
    Dim CFG설정값3 As String

    ''' <summary>
    ''' The two keys are filled before InitializeComponent, so they are ready when Load reads the
    ''' saved settings.
    ''' </summary>
    Sub New()
        '호출에서 [WONJANG_BLIND] 로 호출한다!!!
        ' 이 메서드 호출은 Windows Form 디자이너에 필요합니다.
        CFG설정값1 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3629800)
        CFG설정값2 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3629830)

        InitializeComponent() '데자인추가

    End Sub

    ''' <summary>
    ''' Builds the same three-position text that Load parses with SUBS: position 1 the product
    ''' filter flag, position 2 the sort index, position 3 the subtotal flag; for example, sort
    ''' index 2 becomes the character 2 in the middle.
    ''' </summary>
    Private Sub WONJANG_BLIND_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ls As String = ""
        ls += StrIF(ck적요EA조건만.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630452), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630458))
        ls += STRZERO(cb정렬.SelectedIndex, 1)
        ls += StrIF(ck건별소계.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630464), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630470))

        ' Writes under CFG설정값1 only when the text differs from what Load read, so closing without
        ' changes stores nothing.
        If CFG설정값3 <> ls Then cfg(CFG설정값1, ls)
    End Sub

    ''' <summary>
    ''' Restores the three saved settings, then calls dt1_ValueChanged once so the number limits and
    ''' button states match the default year before the user sees the form.
    ''' </summary>
    Private Sub WONJANG_BLIND_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CFG설정값3 = cfgRead(CFG설정값1, CFG설정값2, "")
        ck적요EA조건만.Checked = BooIF(SUBS(CFG설정값3, 1, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630476), True, False)
        Try
            ' If the second character is missing or is not 0..2 (or -1), assigning SelectedIndex
            ' raises ArgumentOutOfRangeException and the first sort order is used.
            cb정렬.SelectedIndex = drVAL(SUBS(CFG설정값3, 2, 1), True)
        Catch ex As Exception
            cb정렬.SelectedIndex = 0
        End Try
        ck건별소계.Checked = BooIF(SUBS(CFG설정값3, 3, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630482), True, False)
        up시작.Minimum = 1
        up끝.Minimum = 1
        dt1_ValueChanged(sender, e) '다우로딩
    End Sub
    Private Sub bt단일전표번호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt단일전표번호.Click
        ' Acts only when a voucher number was passed in; that number must also lie inside the
        ' up-downs' current range or setting Value throws.
        If mJunNo > -1 Then
            up시작.Value = mJunNo
            up끝.Value = mJunNo
        End If
    End Sub

    Private Sub bt전체번호범위_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전체번호범위.Click
        ' In the shown code Maximum starts at 99999 and is only ever lowered to a positive MaxNo,
        ' so the whole range is 1 to that value.
        If up끝.Maximum > 0 Then
            up시작.Value = 1
            up끝.Value = up끝.Maximum
        End If
    End Sub
    ''' <summary>
    ''' Drives a WONJANG form in blind mode: sets is브라인드 before F로딩초기화, overrides its controls and
    ''' external condition and sort texts, prints with F인쇄, and then closes this form.
    ''' </summary>
    Private Sub bt원장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt원장.Click
        Dim wj As New WONJANG
        wj.is브라인드 = True
        wj.F로딩초기화()

        wj.rd기타.Checked = True

        '계정조건
        wj.ck전체계정.Checked = True
        '총합계출력
        wj.ck건계출력.Checked = False
        ' Per-item subtotals only take effect with the third sort choice; every other sort leaves
        ' them off whatever the checkbox says.
        If cb정렬.SelectedIndex = 2 Then
            wj.ck건계출력.Checked = ck건별소계.Checked
        End If


        '시작총합계 월계표(어제까지) CHECK
        wj.dt1.Value = dt1.Value
        ' Start and end dates take the same value from dt1.
        wj.dt2.Value = dt1.Value
        wj.ck일계출력.Checked = False

        '양식선택 원장으로 바로가야하는데 그냥 일단 전표로가게!
        wj.cb양식.SelectedIndex = 2

        Dim JuSeq As Integer
        ' Since cb양식 was just set to index 2, JuSeq comes out 54, and ls외부제목 is the fixed prefix
        ' followed by STRZERO(54, 2).
        Select Case wj.cb양식.SelectedIndex
            Case 0 : JuSeq = 42 '전표
            Case 1 : JuSeq = 53 '부전표
            Case 2 : JuSeq = 54 '대체전표
        End Select
        Dim ls외부제목 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630488) + STRZERO(JuSeq, 2)

        ' The stored title is used, trimmed, only when it is non-empty and MAINWORK differs from
        ' the given text; otherwise the fixed fallback title is used.
        If cfgRead(ls외부제목, "", "") <> "" And config.MAINWORK <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630506) Then
            wj.p외부제목 = TRIM(cfgRead(ls외부제목, "", ""))
        Else
            wj.p외부제목 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630512)
        End If

        ' Each account choice ticks one entry of wj.lst계정 (index 2, 20 or 13) and puts the start
        ' and end numbers between fixed text pieces; start 5 and end 12 are spliced in as 5 and
        ' 12.
        Select Case cb계정.SelectedIndex
            Case 0
                wj.lst계정.SetItemChecked(2, True) 'jalritec  258
                wj.sqlCONDI외부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630524) & up시작.Value & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630578) & up끝.Value
            Case 1
                wj.lst계정.SetItemChecked(20, True) '201
                wj.sqlCONDI외부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630608) & up시작.Value & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630664) & up끝.Value
            Case 2
                wj.lst계정.SetItemChecked(13, True) '라벨117
                wj.sqlCONDI외부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630694) & up시작.Value & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630750) & up끝.Value
        End Select

        '필드조건
        If ck적요EA조건만.Checked Then
            ' Either branch appends text, so the external condition always grows by one of two
            ' fixed pieces.
            wj.sqlCONDI외부 += enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630780)
        Else
            wj.sqlCONDI외부 += enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630836)
        End If

        '정렬
        Select Case cb정렬.SelectedIndex
            ' With no sort selected no case matches and sql정렬외부 keeps whatever wj already held.
            Case 0 : wj.sql정렬외부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630842) '전표순
            Case 1 : wj.sql정렬외부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630876) '계정순
            Case 2 : wj.sql정렬외부 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630894) '건별
        End Select

        wj.F인쇄()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads the year's voucher totals, then the detail lines for the chosen account, number range,
    ''' filter and sort; each line with a positive amount becomes one label row for BARCODE, whose
    ''' dialog is then shown.
    ''' </summary>
    Private Sub bt라벨_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt라벨.Click
        Dim Conn As OleDbConnection
        Dim ADApt As OleDbDataAdapter
        Dim Ds_전표합계 As DataTable
        Dim Ds_전표상세 As DataTable

        Dim n전표비고1, n전표비고2, n전표비고3 As String
        Dim SQL As String
        Dim CONDI As String
        Dim lbSortNo As Integer
        Dim lbDepart, lbDAMT, lbCAMT, lbJUJSER As Decimal
        Dim 정렬 As String
        Dim i As Integer
        Dim JunNo, JuSeq, JuGbn As Integer
        Dim AcPo그룹 As String

        n전표비고1 = "" : n전표비고2 = "" : n전표비고3 = ""
        '조건문
        CONDI = ""
        ' Each value is one more than the list index ticked in bt원장_Click for the same account:
        ' 2→3, 20→21, 13→14.
        Select Case cb계정.SelectedIndex
            Case 0 : lbSortNo = 3
            Case 1 : lbSortNo = 21
            Case 2 : lbSortNo = 14
        End Select

        Select Case cb정렬.SelectedIndex
            Case 0 : 정렬 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630930) '전표순
            Case 1 : 정렬 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630964) '계정순
            Case 2 : 정렬 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3630982) '건별
        End Select

        ' When unchecked CONDI stays empty, unlike bt원장_Click, which appends one of two texts
        ' either way.
        If ck적요EA조건만.Checked Then
            CONDI = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631018)
        End If
        '전표상세 SELECT
        Conn = New OleDbConnection(config.ConnStr)
        ' One connection serves both fills and every per-row lookup in the loop, so it must stay
        ' open until the loop ends.
        Conn.Open()

        '전표합계 READ
        SQL = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631070) + DTOC4(dt1.Value, False) + enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631224)
        ADApt = New OleDbDataAdapter(SQL, Conn)
        Ds_전표합계 = New DataTable
        ADApt.Fill(Ds_전표합계)


        ' The detail query splices in the first two characters of DTOC of dt1, lbSortNo, the start
        ' and end numbers, the DTOC date, CONDI and the sort text, in that order.
        SQL = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631230) & drLEFT(DTOC(dt1.Value, False, 0), 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631420) & lbSortNo & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631654) & up시작.Value & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631684) & up끝.Value & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631708) & DTOC(dt1.Value, False, 0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631742) & CONDI & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631748) & 정렬
        ADApt = New OleDbDataAdapter(SQL, Conn)
        Ds_전표상세 = New DataTable
        ADApt.Fill(Ds_전표상세)

        Dim BC1 As BARCODE
        BC1 = New BARCODE
        BC1.al출력사항외부제작 = New ArrayList
        Dim lnCntIMSI As Integer
        For i = 0 To Ds_전표상세.Rows.Count - 1
            With Ds_전표상세.Rows(i)
                ' All three remarks are matched in the totals table by year, voucher number, JUSEQ
                ' and DOCGU; the third is cut to its first 8 characters.
                n전표비고1 = ILUTIL.GTIT전표비고(Ds_전표합계, YEAR4(.Item("JUJDAT")), .Item("JUNNO"), .Item("JUSEQ"), .Item("DOCGU"), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631820))
                n전표비고2 = ILUTIL.GTIT전표비고(Ds_전표합계, YEAR4(.Item("JUJDAT")), .Item("JUNNO"), .Item("JUSEQ"), .Item("DOCGU"), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631878))
                n전표비고3 = SUBS(ILUTIL.GTIT전표비고(Ds_전표합계, YEAR4(.Item("JUJDAT")), .Item("JUNNO"), .Item("JUSEQ"), .Item("DOCGU"), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631936)), 1, 8)

                JunNo = .Item("JUNNO")
                AcPo그룹 = .Item("ACPOGROUP")
                JuSeq = .Item("JUSEQ")
                JuGbn = .Item("DCGBN")
                ' The setting is reread for every row; when it equals 3 the amount comes from
                ' F전표적요_lanlezo on the ACPOGROUP value, otherwise from the row's column through
                ' drINT.
                lbDepart = cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3631998), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632020), "")
                If lbDepart = 3 Then
                    lbDAMT = drVAL(ILUTIL.F전표적요_lanlezo(AcPo그룹, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632026)), True)
                Else
                    lbDAMT = drINT(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632040)))
                End If
                lbCAMT = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632048))
            End With
            ' Only positive amounts make labels, and lnCntIMSI numbers the kept rows from 1:
            ' amounts 0, 5, 3 give counts 1 and 2.
            If lbDAMT > 0 Then
                lnCntIMSI += 1
                ' Each label is a positional array of 20 entries read partly through the
                ' still-open connection; the order must stay the same in both methods that fill
                ' al출력사항외부제작.
                BC1.al출력사항외부제작.Add({ItemUT.ItemReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632058), JunNo, False, False),
                                           ItemUT.ItemReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632070), JunNo, False, False),
                                           YEAR4(mDate),
                                           DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632080), JuSeq, False, False),
                                           JunNo,
                                           lbDAMT,
                                           lbJUJSER,
                                           AcPo그룹,
                                           JuGbn,
                                           lnCntIMSI,
                                           n전표비고1,
                                           n전표비고2,
                                           n전표비고3,
                                           lbCAMT,
                                           mJunNo,
                                           enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632092),
                                           enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632106),
                                           DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632124), JuSeq, False, False),
                                           DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632134), JuSeq, False, False),
                                           DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632146), JuSeq, False, False)})  '20120709 최종예금잔액
            End If
        Next

        ' The connection is closed before any dialog; with no rows the BARCODE instance is
        ' disposed, a message is shown and this form stays open.
        Conn.Close()
        If BC1.al출력사항외부제작.Count = 0 Then
            BC1.Dispose()
            MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632160))
            Exit Sub
        End If
        BC1.ShowDialog()
        BC1.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Finds the highest voucher number for the chosen year; a null result counts as 0, which
    ''' disables both up-downs and both action buttons and leaves Maximum as it was.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        Dim conn As New OleDbConnection(config.ConnStr)
        Dim cmd As OleDbCommand
        Dim MaxNo As Integer
        conn.Open()
        cmd = conn.CreateCommand()
        cmd.CommandText = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632178) & drLEFT(DTOC(dt1.Value, False, 0), 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632228) & DTOC(dt1.Value, False, 0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632260)
        MaxNo = NullToNum(cmd.ExecuteScalar())
        ' For example, MaxNo 37 limits both up-downs to 1..37, and the range step below then
        ' selects 1 to 37.
        If MaxNo > 0 Then
            up시작.Maximum = MaxNo
            up끝.Maximum = MaxNo
        End If
        up시작.Enabled = BooIF((MaxNo > 0), True, False)
        up끝.Enabled = up시작.Enabled
        bt원장.Enabled = up시작.Enabled
        bt라벨.Enabled = up시작.Enabled
        conn.Close()

        ' Runs after the limits are set, so the full range or the passed number fits the new
        ' Maximum.
        If p전표범위 = -1 Then
            bt전체번호범위_Click(sender, e)
        Else
            up시작.Value = p전표범위
            up끝.Value = p전표범위
        End If

    End Sub

    Private Sub ck적요EA조건만_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck적요EA조건만.CheckedChanged
        ' Stores the filter flag under a separate key on every change, including when Load sets
        ' Checked to a value that differs from the current one.
        cfg(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632266), StrIF(ck적요EA조건만.Checked, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632288), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632294)))
    End Sub

    ''' <summary>
    ''' Public entry that prints labels for several vouchers: the two lists are read in parallel by
    ''' index, the count taken from the number list, and every voucher adds rows to one shared
    ''' BARCODE dialog.
    ''' </summary>
    Public Sub F제품라벨인쇄(ByVal al복수전표날짜선택 As ArrayList, ByVal al복수전표번호선택 As ArrayList)
        Dim Conn As OleDbConnection
        Dim ADApt As OleDbDataAdapter
        Dim Ds_전표합계 As DataTable
        Dim Ds_전표상세 As DataTable

        Dim n전표비고1, n전표비고2, n전표비고3 As String
        Dim SQL As String
        Dim CONDI As String
        Dim lbDepart, lbDAMT, lbCAMT, lbJUJSER As Decimal
        Dim i As Integer
        Dim JunNo, JuSeq, JuGbn As Integer
        Dim AcPo그룹 As String

        n전표비고1 = "" : n전표비고2 = "" : n전표비고3 = ""
        '조건문
        CONDI = ""

        Conn = New OleDbConnection(config.ConnStr)
        Conn.Open()


        Dim BC1 As BARCODE
        BC1 = New BARCODE
        BC1.al출력사항외부제작 = New ArrayList
        Dim lnCntIMSI As Integer
        For zz = 0 To al복수전표번호선택.Count - 1
            ' Overwrites the form's own fields on each pass, so the values placed in each label
            ' row come from the current pair.
            mDate = al복수전표날짜선택(zz)
            mJunNo = al복수전표번호선택(zz)

            '전표합계 READ
            SQL = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632300) + YEAR4(mDate) + enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632454)
            ADApt = New OleDbDataAdapter(SQL, Conn)
            Ds_전표합계 = New DataTable
            ADApt.Fill(Ds_전표합계)

            '전표상세 READ
            SQL = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632460) & drLEFT(mDate, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632650) & mJunNo & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632882) & mDate & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3632916)
            ADApt = New OleDbDataAdapter(SQL, Conn)
            Ds_전표상세 = New DataTable
            ADApt.Fill(Ds_전표상세)

            For i = 0 To Ds_전표상세.Rows.Count - 1
                With Ds_전표상세.Rows(i)
                    n전표비고1 = ILUTIL.GTIT전표비고(Ds_전표합계, YEAR4(.Item("JUJDAT")), .Item("JUNNO"), .Item("JUSEQ"), .Item("DOCGU"), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633022))
                    n전표비고2 = ILUTIL.GTIT전표비고(Ds_전표합계, YEAR4(.Item("JUJDAT")), .Item("JUNNO"), .Item("JUSEQ"), .Item("DOCGU"), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633080))
                    n전표비고3 = SUBS(ILUTIL.GTIT전표비고(Ds_전표합계, YEAR4(.Item("JUJDAT")), .Item("JUNNO"), .Item("JUSEQ"), .Item("DOCGU"), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633138)), 1, 8)

                    JunNo = .Item("JUNNO")
                    AcPo그룹 = .Item("ACPOGROUP")
                    JuSeq = .Item("JUSEQ")
                    JuGbn = .Item("DCGBN")
                    lbDepart = cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633200), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633222), "")
                    ' When the setting is 6, every kept line gets amount 1, so each line yields
                    ' exactly one label whatever its column holds.
                    If lbDepart = 3 Then
                        lbDAMT = drVAL(ILUTIL.F전표적요_lanlezo(AcPo그룹, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633228)), True)
                    ElseIf lbDepart = 6 Then
                        lbDAMT = 1
                    Else
                        lbDAMT = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633242))
                    End If
                    lbCAMT = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633250))
                End With
                If lbDAMT > 0 Then
                    lnCntIMSI += 1
                    BC1.al출력사항외부제작.Add({ItemUT.ItemReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633260), JunNo, False, False),
                                               ItemUT.ItemReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633272), JunNo, False, False),
                                               YEAR4(mDate),
                                               DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633282), JuSeq, False, False),
                                               JunNo,
                                               lbDAMT,
                                               lbJUJSER,
                                               AcPo그룹,
                                               JuGbn,
                                               lnCntIMSI,
                                               n전표비고1,
                                               n전표비고2,
                                               n전표비고3,
                                               lbCAMT,
                                               mJunNo,
                                               enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633294),
                                               enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633308),
                                               DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633326), JuSeq, False, False),
                                               DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633336), JuSeq, False, False),
                                               DBUtil.GuraeReadFast(Conn, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633348), JuSeq, False, False)})  '20120709 최종예금잔액
                End If
                ' When this setting reads 6, only the first detail line of each voucher is
                ' processed.
                If cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633362), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633384), "") = 6 Then
                    Exit For
                End If
            Next
        Next
        Conn.Close()

        ' With nothing collected the dialog is disposed and a message shown; unlike bt라벨_Click,
        ' this form is not closed after the dialog.
        If BC1.al출력사항외부제작.Count = 0 Then
            BC1.Dispose()
            MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3633390))
            Exit Sub
        End If
        BC1.ShowDialog()
        BC1.Dispose()

    End Sub


End Class
