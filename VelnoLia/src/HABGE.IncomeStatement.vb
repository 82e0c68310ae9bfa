Imports System.Data.OleDb
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class HABGE
    Inherits System.Windows.Forms.Form


#Region "계정별손익계산서 - PR_손익계산서인쇄_년월"
    ''' <summary>
    ''' Builds the two-year comparison in a report window (frm인쇄) in four steps. First it sets up the
    ''' window and runs any closing or inventory dialogs. It then reads the ledger rows into AR1 for
    ''' the current year (s당기시작월) and AR2 for the prior year (s전기시작월), rolls those rows up into the aGW
    ''' groups, and writes section, group and account rows into the grid. Any failed check or
    ''' cancelled dialog exits before a single row is written.
    ''' </summary>
    Private Sub PR_손익계산서인쇄_년월()
        ' When e6EgGHlmH returns False the method ends before any window is created or registered.
        If e6EgGHlmH(9532) = False Then Exit Sub
        frm인쇄 = New frmPRINT
        frm인쇄.Text = Me.Text : frm인쇄.Title = Me.Text
        frm인쇄.c환경폭디폴트 = eaFkVdCf4(1788272)
        frm인쇄.c환경폰트디폴트 = eaFkVdCf4(1788318)
        ' Five field rows are defined: the first has no number format, and the other four use
        ' config.xxPICGUM, matching the one text column and four amount columns filled below.
        frm인쇄.spFIELD = New String(,) {{eaFkVdCf4(1788368), "", ""}, {eaFkVdCf4(1788376), config.xxPICGUM, eaFkVdCf4(1788384)}, {eaFkVdCf4(1788394), config.xxPICGUM, eaFkVdCf4(1788404)}, {eaFkVdCf4(1788414), config.xxPICGUM, eaFkVdCf4(1788422)}, {eaFkVdCf4(1788432), config.xxPICGUM, eaFkVdCf4(1788442)}} ' 너비,
        frm인쇄.spEXTEND = New String(,) {}
        ' Every column is right-aligned first, and then the single column found by frm인쇄.pos is
        ' centered; swapping the two lines would lose the centering.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        frm인쇄.fpS.Columns(frm인쇄.pos(eaFkVdCf4(1788452), True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ' All cells become plain text cells, so every amount must be formatted into a string with
        ' util.TRG before it is written.
        frm인쇄.fpS.Columns(0, frm인쇄.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
        fpUTIL.fp속성복사(frm인쇄.fpS, myfps2, False)

        ' These are closing-date strings made of the year value, a suffix and the month's last day
        ' padded to two digits (a last day of 5 would become "05"); below they are used only
        ' through util.YEAR4 for titles and headers.
        Dim jd당년 As String = Me.s당기시작월 & eaFkVdCf4(1788460) & util.STRZERO(util.LASTDAY(util.CTOD(util.YEAR4(Me.s당기시작월 & eaFkVdCf4(1788466)))), 2)
        Dim jd전년 As String = Me.s전기시작월 & eaFkVdCf4(1788476) & util.STRZERO(util.LASTDAY(util.CTOD(util.YEAR4(Me.s전기시작월 & eaFkVdCf4(1788482)))), 2)
        ' The subtitles list the prior year first and then the current year, while the two column
        ' headers below are set for each year separately.
        frm인쇄.SubTitle = New String() {eaFkVdCf4(1788492) & util.YEAR4(jd전년) & eaFkVdCf4(1788506), eaFkVdCf4(1788516) & util.YEAR4(jd당년) & eaFkVdCf4(1788530)}
        frm인쇄.fpS.ColumnHeader.Cells(0, frm인쇄.pos(eaFkVdCf4(1788540), True)).Text = eaFkVdCf4(1788548) & util.YEAR4(jd당년) & eaFkVdCf4(1788558)
        frm인쇄.fpS.ColumnHeader.Cells(0, frm인쇄.pos(eaFkVdCf4(1788570), True)).Text = eaFkVdCf4(1788578) & util.YEAR4(jd전년) & eaFkVdCf4(1788588)
        frm인쇄.is소제목공통폰트적용 = True

        ' With svFACC_JEGO = 1 a forced closing dialog runs first; s전기시작월 is added to its list only
        ' when it differs from s당기시작월, so one year is never listed twice.
        If config.svFACC_JEGO = 1 Then
            Dim frm As New frmMisu
            util.arrStrADD(frm.aMisuStat, Me.s당기시작월)
            If Me.s당기시작월 <> Me.s전기시작월 Then util.arrStrADD(frm.aMisuStat, Me.s전기시작월)
            frm.is강제총결산 = True
            frm.ShowDialog()
            ' Any result other than OK disposes the dialog and cancels the whole report; on OK the
            ' dialog is disposed as well.
            If frm.DialogResult <> System.Windows.Forms.DialogResult.OK Then frm.Dispose() : frm인쇄.Dispose() : Exit Sub
            frm.Dispose()
        End If
        ' Both years must pass MISUCHECK; if either returns False, nothing is read.
        If MainUt.MISUCHECK(eaFkVdCf4(1788600), Me.s당기시작월, Nothing) = False Then frm인쇄.Dispose() : Exit Sub
        If MainUt.MISUCHECK(eaFkVdCf4(1788614), Me.s전기시작월, Nothing) = False Then frm인쇄.Dispose() : Exit Sub
        ' AR1 and AR2 are indexed by account position in config.GURARR, using columns 1 and 2 for
        ' the two amount sides and column 3 for the net; column 0 is never used, and every cell
        ' starts at zero.
        Dim B_ARR_당월 As Integer = config.GURARR.GetUpperBound(0)
        Dim AR1(B_ARR_당월, 3) As Decimal
        Dim AR2(B_ARR_당월, 3) As Decimal
        ' Rows 0 to 5 are used, and column 2 holds the amount; these arrays are replaced only by
        ' the first-in-first-out dialog when svFACC_JEGO is 3.
        Dim aGI1(5, 2) As Decimal ' 선입선출 당년 배열
        Dim aGI2(5, 2) As Decimal ' 선입선출 전년 배열
        Dim T0I As Integer
        If config.svFACC_JEGO = 1 Then '재고설정조건이 "재고고정액"이면 총결산전에 재고를 임시조정
            ' aGI1 index 1 maps to AR1 row 40 and index 5 to row 44; the reader loop skips rows 40
            ' to 44 in this mode, so these preset nets are the values that stay.
            For T0I = 1 To 5
                AR1(T0I + 40 - 1, 3) = aGI1(T0I, 2)
            Next
            If Me.s당기시작월 = Me.s전기시작월 Then '당년/전년도 같으면
                For T0I = 1 To 5
                    AR2(T0I + 40 - 1, 3) = aGI1(T0I, 2)
                Next
            Else '당년/전년도 같지않으면
                For T0I = 1 To 5
                    AR2(T0I + 40 - 1, 3) = aGI2(T0I, 2)
                Next
            End If
        End If

        '----------------------
        Dim aGW(,) As Object
        ' Rows 1 to 19 are used. Column 2 is the caption, column 3 the list of two-character
        ' account prefixes, column 5 the four-character key that places the group row, column 1
        ' the current-year total and column 6 the prior-year total.
        ReDim aGW(19, 6)
        aGW(1, 2) = eaFkVdCf4(1788628) : aGW(1, 3) = New String() {eaFkVdCf4(1788656), eaFkVdCf4(1788664)} : aGW(1, 5) = eaFkVdCf4(1788672)
        aGW(2, 2) = eaFkVdCf4(1788684) : aGW(2, 3) = New String() {eaFkVdCf4(1788712)} : aGW(2, 5) = eaFkVdCf4(1788720)
        aGW(3, 2) = eaFkVdCf4(1788732) : aGW(3, 3) = New String() {eaFkVdCf4(1788760)} : aGW(3, 5) = eaFkVdCf4(1788768)
        aGW(4, 2) = eaFkVdCf4(1788780) : aGW(4, 3) = New String() {eaFkVdCf4(1788806), eaFkVdCf4(1788814), eaFkVdCf4(1788822), eaFkVdCf4(1788830)} : aGW(4, 5) = eaFkVdCf4(1788838)
        aGW(5, 2) = eaFkVdCf4(1788850) : aGW(5, 3) = New String() {eaFkVdCf4(1788878)} : aGW(5, 5) = eaFkVdCf4(1788886)
        aGW(6, 2) = eaFkVdCf4(1788898) : aGW(6, 3) = New String() {eaFkVdCf4(1788926)} : aGW(6, 5) = eaFkVdCf4(1788934)
        aGW(7, 2) = eaFkVdCf4(1788946) : aGW(7, 3) = New String() {eaFkVdCf4(1788974)} : aGW(7, 5) = eaFkVdCf4(1788982)
        aGW(8, 2) = eaFkVdCf4(1788994) : aGW(8, 3) = New String() {eaFkVdCf4(1789016)} : aGW(8, 5) = eaFkVdCf4(1789024)
        aGW(9, 2) = eaFkVdCf4(1789036) : aGW(9, 3) = New String() {eaFkVdCf4(1789064), eaFkVdCf4(1789072), eaFkVdCf4(1789080), eaFkVdCf4(1789088), eaFkVdCf4(1789096), eaFkVdCf4(1789104)} : aGW(9, 5) = eaFkVdCf4(1789112)
        aGW(10, 2) = eaFkVdCf4(1789118) : aGW(10, 3) = New String() {eaFkVdCf4(1789146)} : aGW(10, 5) = eaFkVdCf4(1789154)
        aGW(11, 2) = eaFkVdCf4(1789166) : aGW(11, 3) = New String() {eaFkVdCf4(1789192)} : aGW(11, 5) = eaFkVdCf4(1789200)
        aGW(12, 2) = eaFkVdCf4(1789212) : aGW(12, 3) = New String() {eaFkVdCf4(1789240), eaFkVdCf4(1789248)} : aGW(12, 5) = eaFkVdCf4(1789256)
        aGW(13, 2) = eaFkVdCf4(1789262) : aGW(13, 3) = New String() {eaFkVdCf4(1789292)} : aGW(13, 5) = eaFkVdCf4(1789300)
        aGW(14, 2) = eaFkVdCf4(1789312) : aGW(14, 3) = New String() {eaFkVdCf4(1789338)} : aGW(14, 5) = eaFkVdCf4(1789346)
        aGW(15, 2) = eaFkVdCf4(1789358) : aGW(15, 3) = New String() {eaFkVdCf4(1789386)} : aGW(15, 5) = eaFkVdCf4(1789394)
        aGW(16, 2) = eaFkVdCf4(1789406) : aGW(16, 3) = New String() {eaFkVdCf4(1789432)} : aGW(16, 5) = eaFkVdCf4(1789440)
        aGW(17, 2) = eaFkVdCf4(1789452) : aGW(17, 3) = New String() {eaFkVdCf4(1789482)} : aGW(17, 5) = eaFkVdCf4(1789490)
        aGW(18, 2) = eaFkVdCf4(1789502) : aGW(18, 3) = New String() {eaFkVdCf4(1789530), eaFkVdCf4(1789538), eaFkVdCf4(1789546), eaFkVdCf4(1789554), eaFkVdCf4(1789562)} : aGW(18, 5) = eaFkVdCf4(1789570)
        aGW(19, 2) = eaFkVdCf4(1789576) : aGW(19, 3) = New String() {eaFkVdCf4(1789598), eaFkVdCf4(1789606), eaFkVdCf4(1789614), eaFkVdCf4(1789622), eaFkVdCf4(1789630), eaFkVdCf4(1789638), eaFkVdCf4(1789646)} : aGW(19, 5) = eaFkVdCf4(1789654)
        ' The month of the date built from each year becomes the count of monthly field pairs
        ' summed per row; if that month is 12, fields 01 to 12 are added.
        Dim A_1월수 As Integer = util.MONTH(util.CTOD(util.YEAR4(Me.s당기시작월 & eaFkVdCf4(1789660))))
        Dim F_1월수 As Integer = util.MONTH(util.CTOD(util.YEAR4(Me.s전기시작월 & eaFkVdCf4(1789670))))
        '-----------------------
        Dim cnn As OleDbConnection = New OleDbConnection(config.ConnStr)
        ' The connection stays open for the first-in-first-out dialogs and both queries; the
        ' command and the reader live in the form fields cmd회계 and rd회계.
        cnn.Open()
        cmd회계 = cnn.CreateCommand
        Try
        If config.svFACC_JEGO = 3 Then '선입선출법 관련
            ' The dialog receives the open connection, a start string, the period end from
            ' util.ENDDAY and the current-year array; only OK replaces aGI1 with its GIARR.
            Dim frm As New frm선입선출(cnn, Me.s당기시작월 & eaFkVdCf4(1789680), util.ENDDAY(Me.s당기시작월 & eaFkVdCf4(1789690)), aGI1, False)
            If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                aGI1 = frm.GIARR
                frm.Dispose()
            Else
                ' Cancelling closes the connection and restores the cursor before leaving, so no
                ' query runs.
                frm.Dispose()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' A second dialog runs only for a distinct prior year; when the years match, aGI2 is
            ' left as declared, and AR2 is later copied from AR1 anyway.
            If Me.s당기시작월 <> Me.s전기시작월 Then
                frm = New frm선입선출(cnn, Me.s전기시작월 & eaFkVdCf4(1789700), util.ENDDAY(Me.s전기시작월 & eaFkVdCf4(1789710)), aGI2, False)
                If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    aGI2 = frm.GIARR
                    frm.Dispose()
                Else
                    frm.Dispose()
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
        End If
        '-----------------------
        cmd회계.CommandText = eaFkVdCf4(1789720) & util.drLEFT(Me.s당기시작월, 2) & eaFkVdCf4(1789758)
        rd회계 = cmd회계.ExecuteReader
        Dim TGMSTR As String, TGMSTR2 As String, ix As Integer
        Dim TTT As String, IJ As Integer
        Dim aG1 As Decimal, aG2 As Decimal, aG3 As Decimal, aG4 As Decimal, aG5 As Decimal, aD As Decimal
        Do While rd회계.Read
            ' The record's index selects both the AR1 row and the config.GURARR entry, so it must
            ' be within the array bounds.
            T0I = rd회계.Item(eaFkVdCf4(1789792))
            If config.svFACC_JEGO = 1 And (T0I >= 40 And T0I <= 44) Then GoTo NextRecord '재고고정인경우 40~44는 건너뜀.

            ' Depending on the entry's first character and the GURSTR_Int_Str test, the opening
            ' amount is assigned to column 1 or column 2; the other column stays zero until the
            ' monthly sums are added.
            If util.SUBS(config.GURARR(T0I), 1, 1) = eaFkVdCf4(1789804) And MainUt.GURSTR_Int_Str(T0I, 1, eaFkVdCf4(1789810)) <> eaFkVdCf4(1789816) Then ' 1열반영
                AR1(T0I, 1) = CDec(rd회계.Item(eaFkVdCf4(1789822)))
            Else
                AR1(T0I, 2) = CDec(rd회계.Item(eaFkVdCf4(1789836)))
            End If
            ' Each month adds one field pair; for example, an opening 100 in column 1 plus monthly
            ' amounts of 400 and 200 gives 500 in column 1 and 200 in column 2.
            For ix = 1 To A_1월수 ' 각월수의 금액 합
                TGMSTR = eaFkVdCf4(1789850) & util.STRZERO(ix, 2) : TGMSTR2 = eaFkVdCf4(1789856) & util.STRZERO(ix, 2)
                AR1(T0I, 1) += rd회계.Item(TGMSTR)
                AR1(T0I, 2) += rd회계.Item(TGMSTR2)
            Next

            ' The same test decides the sign of the net: with 500 and 200 the first branch gives
            ' 300, and the other branch gives -300.
            If util.SUBS(config.GURARR(T0I), 1, 1) = eaFkVdCf4(1789862) And MainUt.GURSTR_Int_Str(T0I, 1, eaFkVdCf4(1789868)) <> eaFkVdCf4(1789874) Then
                AR1(T0I, 3) = AR1(T0I, 1) - AR1(T0I, 2)
            Else
                AR1(T0I, 3) = AR1(T0I, 2) - AR1(T0I, 1)
            End If

NextRecord:
            ' In mode 3, rows 40 to 45 replace the row 40 net with the sum of aGI1 entries 0 to 5
            ' (row 40 adds entry 0, row 45 adds entry 5). The reset at row 40 means row 40 must be
            ' read before rows 41 to 45, or their amounts are wiped.
            If config.svFACC_JEGO = 3 And (T0I >= 40 And T0I <= 45) Then
                If T0I = 40 Then AR1(40, 3) = 0 : AR2(40, 3) = 0
                AR1(40, 3) += aGI1(T0I - 40, 2)
            End If
        Loop
        rd회계.Close()
        '-----------------------------
        For T0I = 10 To B_ARR_당월
            TTT = util.drLEFT(config.GURARR(T0I), 1)
            If Array.IndexOf(New String() {eaFkVdCf4(1789880), eaFkVdCf4(1789886), eaFkVdCf4(1789892)}, TTT) > -1 Then
                AR1(T0I, 1) = 0
                AR1(T0I, 2) = AR1(T0I, 3)
                ' When the extra test holds and the net is not zero, the previous entry's column 2
                ' moves to its column 1. This entry then shows its net in column 1 and the
                ' difference in column 2; for example, a previous 1000 and a net of 200 give
                ' 1000/0 and 200/800. Because the loop counts upward, the previous entry has
                ' already been adjusted.
                If MainUt.GURSTR_Int_Str(T0I, 1, eaFkVdCf4(1789898)) = eaFkVdCf4(1789904) And AR1(T0I, 3) <> 0 Then
                    AR1(T0I - 1, 1) = AR1(T0I - 1, 2) : AR1(T0I - 1, 2) = 0
                    AR1(T0I, 1) = AR1(T0I, 2)
                    AR1(T0I, 2) = AR1(T0I - 1, 1) - AR1(T0I, 1)
                End If
            End If
        Next
        ' This pass needs the adjusted column 2 from the loop above. One first character adds to
        ' aG1 and the other two add to aG2.
        For T0I = 10 To B_ARR_당월
            TTT = util.drLEFT(config.GURARR(T0I), 1)
            If Array.IndexOf(New String() {eaFkVdCf4(1789910), eaFkVdCf4(1789916), eaFkVdCf4(1789922)}, TTT) > -1 Then
                If TTT = eaFkVdCf4(1789928) Then '매출액업종'
                    aG1 += AR1(T0I, 2)
                Else
                    aG2 += AR1(T0I, 2)
                End If
            End If
        Next T0I
        ' aG3 is the current-year result shown in the last two rows; for example, 5000 - 3200
        ' gives 1800.
        aG3 = aG1 - aG2
        ' For matching years the prior side is copied from the current side (columns 1 to 3), aD
        ' equals aG3 and no second query runs.
        If Me.s당기시작월 = Me.s전기시작월 Then
            For T0I = 1 To B_ARR_당월
                For ix = 1 To 3
                    AR2(T0I, ix) = AR1(T0I, ix)
                Next ix
            Next T0I
            aD = aG3
        Else
            '-----------------------
            cmd회계.CommandText = eaFkVdCf4(1789934) & util.drLEFT(Me.s전기시작월, 2) & eaFkVdCf4(1789972)
            rd회계 = cmd회계.ExecuteReader
            Do While rd회계.Read
                T0I = rd회계.Item(eaFkVdCf4(1790006))
                If config.svFACC_JEGO = 1 And (T0I >= 40 And T0I <= 44) Then GoTo NextRecord2 '재고고정인경우 40~44는 건너뜀.

                If util.SUBS(config.GURARR(T0I), 1, 1) = eaFkVdCf4(1790018) And MainUt.GURSTR_Int_Str(T0I, 1, eaFkVdCf4(1790024)) <> eaFkVdCf4(1790030) Then ' 1열반영
                    ' Unlike the current-year pass, the field value is assigned here without CDec
                    ' and relies on implicit conversion to Decimal.
                    AR2(T0I, 1) = rd회계.Item(eaFkVdCf4(1790036))
                Else
                    AR2(T0I, 2) = rd회계.Item(eaFkVdCf4(1790050))
                End If
                For ix = 1 To F_1월수 ' 각월수의 금액 합
                    TGMSTR = eaFkVdCf4(1790064) & util.STRZERO(ix, 2) : TGMSTR2 = eaFkVdCf4(1790070) & util.STRZERO(ix, 2)
                    AR2(T0I, 1) += rd회계.Item(TGMSTR)
                    AR2(T0I, 2) += rd회계.Item(TGMSTR2)
                Next

                If util.SUBS(config.GURARR(T0I), 1, 1) = eaFkVdCf4(1790076) And MainUt.GURSTR_Int_Str(T0I, 1, eaFkVdCf4(1790082)) <> eaFkVdCf4(1790088) Then
                    AR2(T0I, 3) = AR2(T0I, 1) - AR2(T0I, 2)
                Else
                    AR2(T0I, 3) = AR2(T0I, 2) - AR2(T0I, 1)
                End If
NextRecord2:
                ' Only aGI2 feeds the prior-year row 40, and the reset here again depends on row
                ' 40 being read first.
                If config.svFACC_JEGO = 3 And (T0I >= 40 And T0I <= 45) Then
                    If T0I = 40 Then AR2(40, 3) = 0
                    AR2(40, 3) += aGI2(T0I - 40, 2)
                End If
            Loop
            rd회계.Close()
            '-----------------------------
            For T0I = 10 To B_ARR_당월
                TTT = util.drLEFT(config.GURARR(T0I), 1)
                If Array.IndexOf(New String() {eaFkVdCf4(1790094), eaFkVdCf4(1790100), eaFkVdCf4(1790106)}, TTT) > -1 Then
                    AR2(T0I, 1) = 0 : AR2(T0I, 2) = AR2(T0I, 3)
                    If MainUt.GURSTR_Int_Str(T0I, 1, eaFkVdCf4(1790112)) = eaFkVdCf4(1790118) And AR2(T0I, 3) <> 0 Then
                        AR2(T0I - 1, 1) = AR2(T0I - 1, 2) : AR2(T0I - 1, 2) = 0
                        AR2(T0I, 1) = AR2(T0I, 2)
                        AR2(T0I, 2) = AR2(T0I - 1, 1) - AR2(T0I, 1)
                    End If
                End If
            Next
            For T0I = 10 To B_ARR_당월
                TTT = util.drLEFT(config.GURARR(T0I), 1)
                If Array.IndexOf(New String() {eaFkVdCf4(1790124), eaFkVdCf4(1790130), eaFkVdCf4(1790136)}, TTT) > -1 Then
                    If TTT = eaFkVdCf4(1790142) Then '매출액업종'
                        aG4 += AR2(T0I, 2)
                    Else
                        aG5 += AR2(T0I, 2)
                    End If
                End If
            Next T0I
            ' aD is the prior-year counterpart of aG3, built from the same three categories of AR2
            ' column 2.
            aD = aG4 - aG5
        End If
        '-----=------------
        For T0I = 10 To B_ARR_당월
            IJ = config.GURARR인덱스정렬(T0I) : TTT = util.drLEFT(config.GURARR(IJ), 2)
            For ix = 1 To aGW.GetUpperBound(0)
                If Array.IndexOf(aGW(ix, 3), TTT) > -1 Then aGW(ix, 1) += AR1(IJ, 2) : aGW(ix, 6) += AR2(IJ, 2)
            Next
        Next
        '-----------------------------
        frm인쇄.fpS.RowCount = 0
        ' Each new row is appended by raising RowCount, and n현재행 keeps the index of the row just
        ' added for the cell writes that follow.
        frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790148), True)).Text = eaFkVdCf4(1790156)
        frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
        ' The first section covers entries whose four-character key starts with one character,
        ' listed in sorted order.
        For T0I = 10 To B_ARR_당월
            IJ = config.GURARR인덱스정렬(T0I) : TTT = util.drLEFT(config.GURARR(IJ), 4)
            If util.drLEFT(TTT, 1) = eaFkVdCf4(1790184) Then
                ' A group row whose column 5 key equals the account's key is written just before
                ' that account, so the group total appears above its accounts.
                For ix = 1 To aGW.GetUpperBound(0)
                    If TTT = aGW(ix, 5) Then
                        frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
                        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790190), True)).Text = CStr(aGW(ix, 2))
                        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790198), True)).Text = util.TRG(aGW(ix, 1), config.xxPICGUM, eaFkVdCf4(1790206))
                        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790212), True)).Text = util.TRG(aGW(ix, 6), config.xxPICGUM, eaFkVdCf4(1790220))
                    End If
                Next
                ' An account is listed only if at least one of its six amounts is nonzero, while
                ' the matching group rows are written even when all of these amounts are zero.
                If AR1(IJ, 1) <> 0 Or AR1(IJ, 2) <> 0 Or AR1(IJ, 3) <> 0 Or AR2(IJ, 1) <> 0 Or AR2(IJ, 2) <> 0 Or AR2(IJ, 3) <> 0 Then
                    frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790226), True)).Text = MainUt.GURSTR_Full(IJ)
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790234), True)).Text = util.TRG(AR1(IJ, 1), config.xxPICGUM, eaFkVdCf4(1790242))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790248), True)).Text = util.TRG(AR1(IJ, 2), config.xxPICGUM, eaFkVdCf4(1790258))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790264), True)).Text = util.TRG(AR2(IJ, 1), config.xxPICGUM, eaFkVdCf4(1790272))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790278), True)).Text = util.TRG(AR2(IJ, 2), config.xxPICGUM, eaFkVdCf4(1790288))
                End If
            End If
        Next
        ' The first section always ends with the group 9 total, whatever accounts appeared.
        frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790294), True)).Text = CStr(aGW(9, 2))
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790302), True)).Text = util.TRG(aGW(9, 1), config.xxPICGUM, eaFkVdCf4(1790310))
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790316), True)).Text = util.TRG(aGW(9, 6), config.xxPICGUM, eaFkVdCf4(1790324))
        frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
        '
        frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790330), True)).Text = eaFkVdCf4(1790338)
        frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
        For T0I = 10 To B_ARR_당월
            IJ = config.GURARR인덱스정렬(T0I) : TTT = util.drLEFT(config.GURARR(IJ), 4)
            ' The second section takes keys starting with either of two characters, and the
            ' account name comes from GURSTR_Int2 with surrounding spaces trimmed.
            If util.drLEFT(TTT, 1) = eaFkVdCf4(1790366) OrElse util.drLEFT(TTT, 1) = eaFkVdCf4(1790372) Then
                For ix = 1 To aGW.GetUpperBound(0)
                    If TTT = aGW(ix, 5) Then
                        frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
                        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790378), True)).Text = CStr(aGW(ix, 2))
                        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790386), True)).Text = util.TRG(aGW(ix, 1), config.xxPICGUM, eaFkVdCf4(1790394))
                        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790400), True)).Text = util.TRG(aGW(ix, 6), config.xxPICGUM, eaFkVdCf4(1790408))
                    End If
                Next
                If AR1(IJ, 1) <> 0 Or AR1(IJ, 2) <> 0 Or AR1(IJ, 3) <> 0 Or AR2(IJ, 1) <> 0 Or AR2(IJ, 2) <> 0 Or AR2(IJ, 3) <> 0 Then
                    frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790414), True)).Text = MainUt.GURSTR_Int2(IJ, 6, 16).Trim
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790422), True)).Text = util.TRG(AR1(IJ, 1), config.xxPICGUM, eaFkVdCf4(1790430))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790436), True)).Text = util.TRG(AR1(IJ, 2), config.xxPICGUM, eaFkVdCf4(1790446))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790452), True)).Text = util.TRG(AR2(IJ, 1), config.xxPICGUM, eaFkVdCf4(1790460))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790466), True)).Text = util.TRG(AR2(IJ, 2), config.xxPICGUM, eaFkVdCf4(1790476))
                End If

                ' After the account with this key, the group 12 total and a new section heading
                ' are written, so the next section begins at that point in the sorted order.
                If TTT = eaFkVdCf4(1790482) Then
                    frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790494), True)).Text = CStr(aGW(12, 2))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790502), True)).Text = util.TRG(aGW(12, 1), config.xxPICGUM, eaFkVdCf4(1790510))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790516), True)).Text = util.TRG(aGW(12, 6), config.xxPICGUM, eaFkVdCf4(1790524))
                    frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
                    '
                    frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790530), True)).Text = eaFkVdCf4(1790538)
                    frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
                End If
                ' After the account with this key, the group 18 total is written with no heading
                ' after it.
                If TTT = eaFkVdCf4(1790566) Then
                    frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790578), True)).Text = CStr(aGW(18, 2))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790586), True)).Text = util.TRG(aGW(18, 1), config.xxPICGUM, eaFkVdCf4(1790594))
                    frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790600), True)).Text = util.TRG(aGW(18, 6), config.xxPICGUM, eaFkVdCf4(1790608))
                End If
            End If
        Next
        ' This row shows aG3 and aD with a top border, separating the figures derived from the
        ' three categories from the account rows.
        frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790614), True)).Text = eaFkVdCf4(1790622)
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790636), True)).Text = util.TRG(aG3, config.xxPICGUM, eaFkVdCf4(1790646))
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790652), True)).Text = util.TRG(aD, config.xxPICGUM, eaFkVdCf4(1790662))
        frm인쇄.fpS.RowCount += 1 : n현재행 = frm인쇄.fpS.RowCount - 1
        frm인쇄.fpS.Cells(n현재행, 0, n현재행, frm인쇄.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790668), True)).Text = CStr(aGW(19, 2))
        ' The final row adds each year's category result to the group 19 total; for example, 2000
        ' plus aG3 of 1800 shows 3800.
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790676), True)).Text = util.TRG(aGW(19, 1) + aG3, config.xxPICGUM, eaFkVdCf4(1790684))
        frm인쇄.fpS.Cells(n현재행, frm인쇄.pos(eaFkVdCf4(1790690), True)).Text = util.TRG(aGW(19, 6) + aD, config.xxPICGUM, eaFkVdCf4(1790698))

        Finally
            cmd회계.Dispose() : cnn.Dispose()
        End Try

        Me.Cursor = Cursors.Arrow
        ' When the cfg숫자 setting is 0 the report opens as an MDI child of config.n메인폼; otherwise
        ' it opens as a separate window, and in both cases it opens without blocking this form.
        If util.cfg숫자(eaFkVdCf4(1790704), eaFkVdCf4(1790720), "") = 0 Then frm인쇄.MdiParent = config.n메인폼
        ' The new window is added to config.al독립폼 with an empty second element just before it is
        ' shown.
        config.al독립폼.Add(New Object() {frm인쇄, ""})
        frm인쇄.Show()
    End Sub
#End Region


End Class
