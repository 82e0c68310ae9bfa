Option Strict Off
Option Explicit On

Public Class WOLGE
    Inherits System.Windows.Forms.Form
    Dim CND As System.Data.OleDb.OleDbConnection
    Dim myCommand As System.Data.OleDb.OleDbCommand
    Dim dr2 As System.Data.OleDb.OleDbDataReader
    Dim SysDate1 As String
    Dim DD1 As String
    Dim dd2 As String
    Dim Fcnt As Integer
    Dim ff As Integer
    Dim Barr As System.Collections.ArrayList
    Dim i As Decimal

    Private ds As DataSet
    Private daIpd As System.Data.OleDb.OleDbDataAdapter
    Private dvIpd As DataView

    Dim sum19 As Decimal

    Dim FOMLPRINT As frmPRINT

    Private Sub WOLGE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see keys before the focused control does, which the Escape
        ' handler at the bottom of the class depends on.
        Me.KeyPreview = True

        ' A cfgFCOLOR of 0 keeps the system colour; any other value applies cfg메뉴바탕색 and passes
        ' that colour to F버튼색상처리 with the two buttons.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt인쇄, bt종료)
        End If

        ' The designer's fixed 1996–2006 range is replaced here. Minimum and Maximum are set
        ' before Value so the current year lands inside the new range; the upper bound is one year
        ' past x가상시계.
        tbYear1.Minimum = svSTARTYEAR
        tbYear1.Maximum = x가상시계.Year + 1
        tbYear1.Value = x가상시계.Year
        tbMonth1.Value = x가상시계.Month

        cb관리비.MaxDropDownItems = 20
        ' The loop starts at index 1, so BIARR(0) never appears. Combo position k holds
        ' BIARR(k+1), which is the number the graph query later sends as DIRECTOR.
        For i As Integer = 1 To BIARR.Length - 1
            cb관리비.Items.Add(BIARR(i))
        Next
        ' Items.Item(0) needs BIARR to have at least two elements; with fewer, this line throws.
        cb관리비.Text = cb관리비.Items.Item(0)
        ' myfp stays hidden. Its sheet myfps only serves as the layout copied into the report
        ' window: a two-row header over twelve columns.
        myfp.Visible = False
    End Sub

    Private Sub bt인쇄_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt인쇄.Click

        ' DD1 is the first day of the chosen month, for example the cYY year text followed by
        ' "-03-01" for month 3. dd2 passes that same date through ENDDAY.
        DD1 = cYY(CInt(tbYear1.Value)) + "-" + STRZERO(tbMonth1.Value, 2) + "-01"
        dd2 = ENDDAY(cYY(CInt(tbYear1.Value)) + "-" + STRZERO(tbMonth1.Value, 2) + "-01")

        ' Nothing is queried or built when DemoCheck returns False.
        If DemoCheck(DD1, dd2, Fcnt, ff, True) = False Then Exit Sub

        SysDate1 = drLEFT(YEAR4(DD1), 7)

        '외상/환불환자 잉여금 구하기..
        Dim CN As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnStr)
        ' The month check gets its own short-lived connection. It is closed on both the failure
        ' and the success path, so it is never open while 보고서 or 그래프 use CND.
        CN.Open()
        If WOLGEMAGAM(CN, "외상/환불환자", False) = False Then
            CN.Close()
            Exit Sub
        End If
        CN.Close()

        ' Report mode is only taken when rd보고서 is checked; otherwise, including the designer
        ' default, the graph path runs.
        If rd보고서.Checked Then
            보고서()
        Else
            그래프()
        End If

    End Sub

    ''' <summary>
    ''' Fills a print window with one row per DRBIWOLGE record of the month. Each row combines that
    ''' record's columns into derived figures, plus a per-day sum taken from a second,
    ''' DIRECTOR-filtered result set.
    ''' </summary>
    Private Sub 그래프()

        Dim str1 As String
        Dim str2 As String

        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        str2 = ""
        str1 = ""


        Me.Text = "외상/환불환자 일자별 잉여금"

        FOMLPRINT = New frmPRINT

        ' The window is registered in al독립폼 before any data is read, so it stays registered even
        ' when the fill below fails and the window is never shown.
        al독립폼.Add(New Object() {FOMLPRINT, ""})

        With FOMLPRINT
            ' Each row is {header, format, key}, and the cells below look their columns up by
            ' these header names through pos.
            .spFIELD = New String(,) {{"일", "", ""}, {"잉여금", xxPICGUM, "잉여금"}, _
                                    {"각실회포", xxPICGUM, "각실회포"}, _
                                    {"세탁물", xxPICGUM, "세탁물"}, _
                                    {"전화료", xxPICGUM, "전화료"}, _
                                    {"약국사용료", xxPICGUM, "약국사용료"}, _
                                    {"주차료", xxPICGUM, "주차료"}, _
                                    {"수술방사용료", xxPICGUM, "수술방사용료"}, _
                                    {"외상/환불환자", xxPICGUM, "외상/환불환자"}, _
                                    {"의료보험환수금", xxPICGUM, "의료보험환수금"}, _
                                    {"헬리콥터기부금", xxPICGUM, "헬리콥터기부금"}, _
                                    {"위탁급식", xxPICGUM, "위탁급식"}, _
                                    {"외래식대", xxPICGUM, "외래식대"}, _
                                    {"친절민원처리", xxPICGUM, "친절민원처리"}, _
                                    {"청소용역", xxPICGUM, "청소용역"}, _
                                    {"시설용역", xxPICGUM, "시설용역"}}
            .spEXTEND = New String(,) {}

            .Text = Me.Text
            .Title = Me.Text
            .c환경폭디폴트 = "8,5,5,5,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10"
            .c환경폰트디폴트 = "9,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10"
            .SubTitle = {SysDate1}
            ' fp정의 is called only after fields, extension, titles and width/font defaults are
            ' assigned.
            .fp정의(True, True)
        End With

        CND = New System.Data.OleDb.OleDbConnection(ConnStr)
        CND.Open()
        ds = New DataSet
        ' str1 starts by closing the first LIKE pattern, so the joined text reads PART like
        ' '<first piece>%' AND DIRECTOR = n AND PART like '<second piece>%'. Selecting combo index
        ' 0 gives DIRECTOR = 1.
        str1 = "%' AND DIRECTOR = " & cb관리비.SelectedIndex + 1 & " AND PART like '" & SUBS(SysDate1, 3, 10000000) & "%'"
        str2 = "SELECT * FROM DRBIWOLGE WHERE  RECEIP_DATE = DDATE And BIGO = '1' AND GUBUN ='1' AND PART like '" & SUBS(SysDate1, 3, 2) & str1
        daIpd = New System.Data.OleDb.OleDbDataAdapter(str2, CND)

        ' On a failed fill the connection is closed and the cursor restored before the message,
        ' and the method returns without showing FOMLPRINT.
        Try
            daIpd.Fill(ds, "TABLE1")
        Catch ex As Exception
            CND.Close()
            Me.Cursor = Windows.Forms.Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' The view is built once; only its RowFilter changes per record inside the loop.
        dvIpd = New DataView(ds.Tables("TABLE1"))
        dvIpd.RowStateFilter = DataViewRowState.CurrentRows
        dvIpd.Sort = "DD"

        Dim a(22) As Decimal
        myCommand = CND.CreateCommand

        ' This reader has no DIRECTOR condition, so the row count follows every matching record of
        ' the month. The filtered dataset only feeds the 시설용역 column.
        myCommand.CommandText = "SELECT * FROM DRBIWOLGE WHERE  RECEIP_DATE = DDATE " & _
            " AND PART like '" & SysDate1 & "%' And BIGO = '1' AND GUBUN ='1' ORDER BY DD"

        dr2 = myCommand.ExecuteReader

        FOMLPRINT.fpS.RowCount = 0
        ' AFILL clears a after every record, so each += effectively holds just the current
        ' record's values, and each sheet row reflects a single record.
        Do Until dr2.Read = False
            FOMLPRINT.fpS.RowCount += 1
            i = FOMLPRINT.fpS.RowCount - 1
            a(1) += dr2.Item("잉여금") + dr2.Item("각실회포")
            a(2) += dr2.Item("세탁물")
            a(3) += dr2.Item("전화료") + dr2.Item("약국사용료") - dr2.Item("주차료")
            a(4) += dr2.Item("외상환불환자")
            a(5) += dr2.Item("수술방사용료") + dr2.Item("의료보험환수금")
            a(6) += dr2.Item("헬리콥터기부금")
            a(7) += dr2.Item("위탁급식")
            a(8) += dr2.Item("외래식대")
            a(9) += dr2.Item("친절민원처리")
            a(10) += dr2.Item("청소용역")
            a(11) += dr2.Item("시설용역")
            a(12) += dr2.Item("경비용역")
            a(13) += dr2.Item("방충방역")
            a(14) += dr2.Item("조리보조원") - dr2.Item("시설소모품비")
            a(15) += dr2.Item("본관사무실전기료")
            a(16) += dr2.Item("린넨클리닝비")
            a(17) += dr2.Item("외상입금")
            a(18) += dr2.Item("환불금액")
            a(19) += dr2.Item("본인부담금")
            a(20) += dr2.Item("보조일반")
            a(21) += dr2.Item("일반회계입금")
            a(22) += dr2.Item("GUM") - dr2.Item("GUM1")

            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("일", True)).Text = CTOD(dr2.Item("DD")).Day
            ' Each column adds two slots. For example, 잉여금 100, 각실회포 20 and 경비용역 5 give a(1)=120
            ' and a(12)=5, so the cell shows 125.
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("잉여금", True)).Text = TRG(a(1) + a(12), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("각실회포", True)).Text = TRG(a(2) + a(13), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("세탁물", True)).Text = TRG(a(3) + a(14), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("전화료", True)).Text = TRG(a(4) + a(15), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("약국사용료", True)).Text = TRG(a(7) + a(18), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("주차료", True)).Text = TRG(a(5), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("수술방사용료", True)).Text = TRG(a(16), xxPICGUM)
            ' a(5)-a(16) is 수술방사용료 + 의료보험환수금 − 린넨클리닝비. The next four columns reuse this value.
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("외상/환불환자", True)).Text = TRG(a(5) - a(16), xxPICGUM)
            ' This is the 전화료 column minus the 약국사용료 column. If a(4)+a(15) is 300 and a(7)+a(18)
            ' is 120, the cell shows 180.
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("의료보험환수금", True)).Text = TRG((a(4) + a(15)) - (a(7) + a(18)), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("헬리콥터기부금", True)).Text = TRG((a(3) + a(14)) - (a(5) - a(16)), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("위탁급식", True)).Text = TRG((a(5) - a(16)) + (a(7) + a(18)), xxPICGUM)
            ' This equals the 헬리콥터기부금 value above minus the 약국사용료 column value.
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("외래식대", True)).Text = TRG((a(3) + a(14)) - (a(5) - a(16)) - (a(7) + a(18)), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("친절민원처리", True)).Text = TRG(a(22), xxPICGUM)
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("청소용역", True)).Text = TRG(dr2.Item("GUM"), xxPICGUM)
            AFILL(a, 0)
            sum19 = 0
            ' The filter keeps dataset rows whose DD equals SUBS of the current record's DD. sum19
            ' then totals GUM1 + 본입금 over them and stays 0 when no row matches.
            dvIpd.RowFilter = "DD='" & SUBS(dr2.Item("DD"), 3, 10000000) & "'"
            For a1 As Integer = 0 To dvIpd.Count - 1
                sum19 = sum19 + (dvIpd(a1).Item("GUM1") + dvIpd(a1).Item("본입금"))
            Next
            FOMLPRINT.fpS.Cells(Me.i, FOMLPRINT.pos("시설용역", True)).Text = TRG(sum19, xxPICGUM)
            AFILL(a, 0)
        Loop

        ' The reader is closed before its connection.
        dr2.Close()
        CND.Close()

        FOMLPRINT.P합계출력(FOMLPRINT.fpS, 0)
        ' After P합계출력, the last row's cell in this column is overwritten with the text of the row
        ' above it.
        If FOMLPRINT.fpS.RowCount >= 2 Then
            FOMLPRINT.fpS.Cells(FOMLPRINT.fpS.RowCount - 1, FOMLPRINT.pos("잉여금", True)).Text = FOMLPRINT.fpS.Cells(FOMLPRINT.fpS.RowCount - 2, FOMLPRINT.pos("잉여금", True)).Text
        End If

        Me.Cursor = Windows.Forms.Cursors.Arrow
        ' When the ALARM setting is 0 the window opens as an MDI child of n메인폼; otherwise it opens
        ' as a separate top-level window.
        If cfg숫자("ALARM") = 0 Then FOMLPRINT.MdiParent = n메인폼
        FOMLPRINT.Show()
    End Sub

    ''' <summary>
    ''' Writes two sheet rows per record, then two total rows. Unlike 그래프, it keeps its sums across
    ''' the whole month, and it ignores cb관리비 entirely.
    ''' </summary>
    Private Sub 보고서()
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        FOMLPRINT = New frmPRINT

        al독립폼.Add(New Object() {FOMLPRINT, ""})

        With FOMLPRINT
            .spFIELD = New String(,) {{"일", "", ""}, {"환자수", xxPICGUM, "환자수"}, _
                                    {"외상", xxPICGUM, "외상"}, _
                                    {"건수", xxPICGUM, "건수"}, _
                                    {"매출금액", xxPICGUM, "매출금액"}, _
                                    {"환불금액(외상)", xxPICGUM, "환불금액(외상)"}, _
                                    {"외상입금", xxPICGUM, "외상입금"}, _
                                    {"환불금액(입금)", xxPICGUM, "환불금액(입금)"}, _
                                    {"본인부담금", xxPICGUM, "본인부담금"}, _
                                    {"보조일반", xxPICGUM, "보조일반"}, _
                                    {"일반회계입금", xxPICGUM, "일반회계입금"}, _
                                    {"입금합계", xxPICGUM, "입금합계"}}
            .spEXTEND = New String(,) {}

            .Text = Me.Text
            .Title = "외상/환불환자 일자별 입금현황"
            .c환경폭디폴트 = "8,5,5,5,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10"
            .c환경폰트디폴트 = "9,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10,10"

            .is차트지원 = False
            ' Every column is made a text cell, so the preformatted strings from TRG are displayed
            ' exactly as produced, with only the day column centred.
            .fpS.Columns(0, .fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            .fpS.Columns(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .fpS.Columns(0, .fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType

            ' The properties come from the designer's hidden myfps sheet, whose twelve columns
            ' match the fixed cell indices 0–11 used below.
            fp속성복사(.fpS, myfps, False)

            .SubTitle = {SysDate1}
        End With


        ' These totals are never reset inside the loop. Slots 1–11 feed the first total row and
        ' slots 12–21 the second.
        Dim a(21) As Decimal

        CND = New System.Data.OleDb.OleDbConnection(ConnStr)
        CND.Open()
        myCommand = CND.CreateCommand

        ' Ordering by DD and then RO keeps records of the same day adjacent in the output.
        myCommand.CommandText = "SELECT DD,GUM,GUM1,본입금,위탁급식,외래식대,친절민원처리,청소용역,시설용역,경비용역,방충방역,조리보조원,시설소모품비,본관사무실전기료" & _
            ",환자수,건수,매출금액,외상입금,환불금액,일반회계입금,본인부담금,보조일반,외상  " & _
            ",RO FROM DRBIWOLGE WHERE  RECEIP_DATE = DDATE " & _
            " AND PART like '" & SysDate1 & "%' And BIGO = '1' AND GUBUN ='1' ORDER BY DD,RO"

        dr2 = myCommand.ExecuteReader


        FOMLPRINT.fpS.RowCount = 0

        Do Until dr2.Read = False
            FOMLPRINT.fpS.RowCount += 1
            i = FOMLPRINT.fpS.RowCount - 1

            ' Row 0 gets no top border. Every later record's first row gets one, so each two-row
            ' pair is visually separated.
            If i > 0 Then FOMLPRINT.fpS.Cells(i, 0, i, FOMLPRINT.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)

            ' Record n takes rows 2n and 2n+1. For example, the second record fills rows 2 and 3,
            ' and the day cell spans both rows through the RowSpan set at 540.
            FOMLPRINT.fpS.Cells(i, 0).Text = CTOD(dr2.Item("DD")).Day
            ' Column 1 shows 위탁급식 + 외래식대 on the first line and 외래식대 alone on the second line.
            FOMLPRINT.fpS.Cells(i, 1).Text = TRG(dr2.Item("위탁급식") + dr2.Item("외래식대"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 2).Text = TRG(dr2.Item("환자수"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 3).Text = TRG(dr2.Item("건수") + dr2.Item("외상") - dr2.Item("GUM1"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 4).Text = TRG(dr2.Item("매출금액"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 5).Text = TRG(dr2.Item("외상입금") + dr2.Item("환불금액"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 6).Text = TRG(dr2.Item("외상입금"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 7).Text = TRG(dr2.Item("환불금액"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 8).Text = TRG(dr2.Item("본인부담금"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 9).Text = TRG(dr2.Item("보조일반"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 10).Text = TRG(dr2.Item("일반회계입금"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 11).Text = TRG(dr2.Item("본입금"), xxPICGUM)

            FOMLPRINT.fpS.RowCount += 1
            i = FOMLPRINT.fpS.RowCount - 1

            FOMLPRINT.fpS.Cells(i - 1, 0).RowSpan = 2
            FOMLPRINT.fpS.Cells(i, 1).Text = TRG(dr2.Item("외래식대"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 2).Text = TRG(dr2.Item("경비용역"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 3).Text = TRG(dr2.Item("방충방역") - dr2.Item("친절민원처리"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 4).Text = TRG(dr2.Item("조리보조원"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 5).Text = TRG(dr2.Item("시설소모품비"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 6).Text = TRG(dr2.Item("본관사무실전기료"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 7).Text = TRG(dr2.Item("청소용역"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 8).Text = TRG(dr2.Item("시설용역"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 9).Text = TRG(dr2.Item("GUM"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 10).Text = TRG(dr2.Item("GUM1"), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 11).Text = TRG(dr2.Item("외상"), xxPICGUM)

            '합계...
            a(1) += dr2.Item("위탁급식") + dr2.Item("외래식대")
            a(2) += dr2.Item("환자수")
            a(3) += dr2.Item("건수") + dr2.Item("외상") - dr2.Item("GUM1")
            a(4) += dr2.Item("매출금액")
            a(5) += dr2.Item("외상입금") + dr2.Item("환불금액")
            a(6) += dr2.Item("외상입금")
            a(7) += dr2.Item("환불금액")
            a(8) += dr2.Item("본인부담금")
            a(9) += dr2.Item("보조일반")
            a(10) += dr2.Item("일반회계입금")
            a(11) += dr2.Item("본입금")
            a(12) += dr2.Item("외래식대")
            a(13) += dr2.Item("경비용역")
            a(14) += dr2.Item("방충방역") - dr2.Item("친절민원처리")
            a(15) += dr2.Item("조리보조원")
            a(16) += dr2.Item("시설소모품비")
            a(17) += dr2.Item("본관사무실전기료")
            a(18) += dr2.Item("청소용역")
            a(19) += dr2.Item("시설용역")
            a(20) += dr2.Item("GUM")
            a(21) += dr2.Item("GUM1")

        Loop

        dr2.Close()
        CND.Close()

        With FOMLPRINT.fpS
            ' With N records the totals take rows 2N and 2N+1. With no records they still appear,
            ' at rows 0 and 1, holding zeros.
            .RowCount += 1
            i = FOMLPRINT.fpS.RowCount - 1
            FOMLPRINT.fpS.Cells(i, 0, i, FOMLPRINT.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            FOMLPRINT.fpS.Cells(i, 0).Text = "합계"
            FOMLPRINT.fpS.Cells(i, 1).Text = TRG(a(1), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 2).Text = TRG(a(2), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 3).Text = TRG(a(3), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 4).Text = TRG(a(4), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 5).Text = TRG(a(5), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 6).Text = TRG(a(6), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 7).Text = TRG(a(7), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 8).Text = TRG(a(8), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 9).Text = TRG(a(9), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 10).Text = TRG(a(10), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 11).Text = TRG(a(11), xxPICGUM)

            ' The second total row fills only columns 1–10, because a has no slot for column 11 of
            ' the lower line.
            .RowCount += 1
            i = FOMLPRINT.fpS.RowCount - 1
            FOMLPRINT.fpS.Cells(i - 1, 0).RowSpan = 2
            FOMLPRINT.fpS.Cells(i, 1).Text = TRG(a(12), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 2).Text = TRG(a(13), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 3).Text = TRG(a(14), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 4).Text = TRG(a(15), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 5).Text = TRG(a(16), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 6).Text = TRG(a(17), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 7).Text = TRG(a(18), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 8).Text = TRG(a(19), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 9).Text = TRG(a(20), xxPICGUM)
            FOMLPRINT.fpS.Cells(i, 10).Text = TRG(a(21), xxPICGUM)
        End With

        Me.Cursor = Windows.Forms.Cursors.Arrow
        If cfg숫자("ALARM") = 0 Then FOMLPRINT.MdiParent = n메인폼
        FOMLPRINT.Show()
    End Sub

    Private Sub bt종료_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons. The DIRECTOR combo is usable only in graph mode, the
    ''' only path that reads it.
    ''' </summary>
    Private Sub rd그래프_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rd그래프.CheckedChanged, _
                                                                                                                        rd보고서.CheckedChanged

        gb관리비.Enabled = rd그래프.Checked

    End Sub


    ''' <summary>
    ''' This fires only because KeyPreview is set in WOLGE_Load; Escape then closes the form the
    ''' same way the 종료 button does.
    ''' </summary>
    Private Sub WOLGE_KeyUp1(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim KeyCode As Integer = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape '종료 
                eventArgs.Handled = True
                Me.Close()

        End Select
    End Sub
End Class
