Imports VelnoLia.util
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

    '고객센터 관련
    ''' <summary>
    ''' Mode 2 is the only mode that shows pn오늘내일 and calls 주간예보로드. In that mode the weekly button
    ''' text is cleared and then replaced by the fixed fallback text.
    ''' </summary>
    Private afuc As Integer '날씨조회 방법(0:주소로 조회  1: 6일간 조회 2: 주소로조회(기상청-미세먼지제공)
    ''' <summary>
    ''' Cleared while F지역초기화 fills cb지역 and set back to True afterwards, so code that reads it can
    ''' tell when the list is being filled.
    ''' </summary>
    Private is지역목록완료 As Boolean
    ''' <summary>
    ''' Schedule table. Its DefaultView gets a new RowFilter and Sort each time a date is shown, so
    ''' the view keeps the last date's filter between calls.
    ''' </summary>
    Private afug As DataTable
    Private afuh As CSchedule '일정정보관리 클래스
    ''' <summary>
    ''' Appended to the weekly weather button text only in mode 1, after the fine-dust text if there
    ''' is any.
    ''' </summary>
    Private aful As String '미세먼지 종합문구

    Private Sub F공지사항표시()
        ' When this check returns True, the notice links are left as they are.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(14364) Then
            Return
        End If
        If o날씨 Is Nothing Then Return
        ' The subject and date arrays are read at indices 0 to 3, so anything other than exactly
        ' four keys leaves the links unchanged.
        If o날씨.pa공지사항_autokey.Length <> 4 Then Return
        '양식-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=
        '배열Base 0
        '문자열주번호-A
        '문자열제목-S
        '문자열날자-D
        '문자열첨부파일 주번호2개 세미콜로으로 연결-C
        '-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-

        LinkLabel1.Image = afua
        ' Every link first gets afua. A link whose date differs from today's date on the virtual
        ' clock then gets imgs공지 image 1. Only notices dated today keep afua.
        LinkLabel2.Image = afua
        LinkLabel3.Image = afua
        LinkLabel4.Image = afua
        '최근작성문의..
        If o날씨.pa공지사항_ddate(0) <> DTOC4(config.x가상시계, False) Then LinkLabel1.Image = imgs공지.Images(1)
        If o날씨.pa공지사항_ddate(1) <> DTOC4(config.x가상시계, False) Then LinkLabel2.Image = imgs공지.Images(1)
        If o날씨.pa공지사항_ddate(2) <> DTOC4(config.x가상시계, False) Then LinkLabel3.Image = imgs공지.Images(1)
        If o날씨.pa공지사항_ddate(3) <> DTOC4(config.x가상시계, False) Then LinkLabel4.Image = imgs공지.Images(1)
        ' Each link's text is a REPL-formatted prefix followed by the subject after DelTag중괄호.
        ' LinkLabel5 is made visible here, but its text is not set.
        LinkLabel1.Text = REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746822), 5) + DelTag중괄호(o날씨.pa공지사항_subject(0))
        LinkLabel2.Text = REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746828), 5) + DelTag중괄호(o날씨.pa공지사항_subject(1))
        LinkLabel3.Text = REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746834), 5) + DelTag중괄호(o날씨.pa공지사항_subject(2))
        LinkLabel4.Text = REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746840), 5) + DelTag중괄호(o날씨.pa공지사항_subject(3))
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        LinkLabel3.Visible = True
        LinkLabel4.Visible = True
        LinkLabel5.Visible = True
        ' Resetting LinkVisited makes each refreshed notice show as unvisited, even if the user
        ' clicked the link for an earlier notice.
        LinkLabel1.LinkVisited = False
        LinkLabel2.LinkVisited = False
        LinkLabel3.LinkVisited = False
        LinkLabel4.LinkVisited = False
    End Sub

    Private Sub F일정화면표시()
        ' When this check returns True, the memorial day, lunar date and schedule list are all
        ' left unchanged.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(14368) Then
            Return
        End If
        Dim i As Integer
        Dim drs As DataRowView
        Dim sL분류 As String
        Dim s휴일 As String
        Dim bL휴일 As Boolean = False
        sL분류 = ""
        ' bL휴일 starts False and is passed to F오늘기념일 together with the selected date. It is then
        ' read below as the holiday flag for the colour choice.
        lb기념일.Text = afuh.F오늘기념일(DTOC4(dt1.Value.Date, False), bL휴일)
        ' When no memorial day is returned, the selected date is compared with the virtual clock.
        ' The same date gets one fixed text; any other date gets the date string plus a fixed
        ' suffix.
        If (lb기념일.Text = "") Then
            If (dt1.Value.Date = config.x가상시계) Then
                lb기념일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746846)
            Else
                lb기념일.Text = DTOC4(dt1.Value, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746862)
            End If
        End If
        ' Saturdays, Sundays and any date flagged by F오늘기념일 use the holiday colour. Every other
        ' date is drawn in black.
        If dt1.Value.DayOfWeek = DayOfWeek.Sunday Or dt1.Value.DayOfWeek = DayOfWeek.Saturday Or bL휴일 Then
            lb기념일.ForeColor = config.color휴일
        Else
            lb기념일.ForeColor = Color.Black
        End If
        ' The two language codes choose between two prefixes. The lunar text itself is always the
        ' part of SunToMoon's result that SUBS takes from position 6 onward.
        Select Case config.x언어
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746872), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746880)
                lb음력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746890) + SUBS(SunToMoon(dt1.Value.Date), 6, 10000000)
            Case Else
                lb음력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746914) + SUBS(SunToMoon(dt1.Value.Date), 6, 10000000)
        End Select
        ' The grid is emptied before any exit below. A missing or empty schedule table therefore
        ' leaves it blank, and 일정표시 is not called in that case.
        fps.RowCount = 0
        If Not afug Is Nothing Then
            ' This count is taken over all rows of the table, regardless of any view filter.
            If afug.Rows.Count = 0 Then Exit Sub
            '스케줄정보 읽어오기..
            afug.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746924) + util.DTOC4(dt1.Value, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746974)
            afug.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746980)
            For i = 0 To afug.DefaultView.Count - 1
                drs = afug.DefaultView.Item(i)
                ' Column 0 shows five characters of one field, starting at position 12. Some
                ' values of it are replaced before display.
                sL분류 = util.SUBS(CStr(drs(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2746994))), 12, 5)
                If (sL분류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747008) And MainUt.F특수업종(38) = False) Then
                    sL분류 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747022)  '오전일정 이미지 바뀜
                End If
                fps.RowCount += 1
                fps.Cells(fps.RowCount - 1, 0).Text = sL분류
                fps.Cells(fps.RowCount - 1, 1).Text = CStr(drs(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747032)))
                s휴일 = CStr(drs(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747044)))
                If s휴일.Trim.Length > 0 Then
                    fps.Cells(fps.RowCount - 1, 0).ForeColor = config.color휴일
                End If
                ' Both checks read row fields against config.xID. The gray check runs second, so a
                ' row that meets both conditions ends up gray. Example: flag field 1 and first ID
                ' equal to xID, but second ID different, gives gray.
                If drs(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747058)) = 1 AndAlso drs(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747072)) = config.xID Then
                    fps.Cells(fps.RowCount - 1, 1).ForeColor = config.color휴일
                End If
                If drs(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747082)) <> config.xID Then
                    fps.Cells(fps.RowCount - 1, 1).ForeColor = Color.Gray
                End If
                drs = Nothing
            Next
            ' If no row matched the date, a single placeholder row is added. Its column 1 text
            ' depends on the language code.
            If fps.RowCount = 0 Then
                fps.RowCount += 1
                fps.Cells(fps.RowCount - 1, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747092)
                Select Case config.x언어
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747104), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747112)
                        fps.Cells(fps.RowCount - 1, 1).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747122)
                    Case Else
                        fps.Cells(fps.RowCount - 1, 1).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747182)
                End Select
            End If
            fps.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The last row becomes the active cell, unless row 0's first cell holds a fixed text,
            ' in which case row 0 is used. 일정표시 runs only after this selection is made.
            Dim aa As Integer = fps.RowCount - 1
            If fps.Cells(0, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747206) Then aa = 0
            fps.SetActiveCell(aa, 0)
            fps.AddSelection(aa, 0, 1, 1)
            일정표시()
        End If

    End Sub

    Private Sub F환율화면표시()
        ' Unlike the other panels, the exchange-rate grid is filled only when this check returns
        ' True.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(14372) Then
            ' errMsg is updated before each stage, so the error report names the last stage
            ' reached before the exception.
            Dim errMsg As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747216)
            Dim i As Integer
            Dim aV() As String
            Try
                Fp환율.VerticalScrollBarPolicy = ScrollBarPolicy.Never
                Fp환율.HorizontalScrollBarPolicy = ScrollBarPolicy.Never
                Fp환율S.DefaultStyle.Locked = True
                Fp환율S.ColumnHeader.Visible = False
                Fp환율S.FrozenColumnCount = 1
                Fp환율S.DefaultStyle.CellType = util_Farpoint.TxtCell
                Fp환율S.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
                errMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747230)
                ' Without rate data, the grid shows one row with placeholder texts in columns 0
                ' and 1, and the method returns.
                If o날씨.pa국가별환율 Is Nothing Then
                    Fp환율S.RowCount = 1
                    Fp환율S.Cells(0, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747248)
                    Fp환율S.Cells(0, 1).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747258)
                    Exit Sub
                End If
                errMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747268)
                ' Two rows sit above the rates: row 0 holds the base time, spanning four columns,
                ' and row 1 repeats the header texts because the real header is hidden. Example:
                ' 10 rates give 12 rows, with rates in rows 2 to 11.
                Fp환율S.RowCount = o날씨.pa국가별환율.Length + 2
                Fp환율S.ActiveRowIndex = Fp환율S.RowCount - 1
                Fp환율S.Cells(0, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747296) + o날씨.p환율기준일시
                Fp환율S.Cells(0, 0).Font = bt날씨.Font
                Fp환율S.Cells(0, 0).ColumnSpan = 4
                Fp환율S.Cells(0, 0).HorizontalAlignment = CellHorizontalAlignment.Left
                Fp환율S.Rows(0).Height = 34
                Fp환율S.Cells(0, 0).Border = New LineBorder(Color.Black, 1, False, False, False, True)

                Fp환율S.ColumnHeader.Cells(0, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747312)
                Fp환율S.ColumnHeader.Cells(0, 1).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747322)
                Fp환율S.ColumnHeader.Cells(0, 2).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747332)
                Fp환율S.ColumnHeader.Cells(0, 3).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747342)
                errMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747352)
                ' Row 1 copies the header text of every column, so it stands in for the hidden
                ' column header.
                For i = 0 To Fp환율S.ColumnCount - 1
                    Fp환율S.Cells(1, i).Text = Fp환율S.ColumnHeader.Cells(0, i).Text
                Next
                Fp환율S.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
                Fp환율S.Columns(1, Fp환율S.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Center
                errMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747380)
                For i = 0 To o날씨.pa국가별환율.Length - 1
                    ' Each rate string is split into at least five pieces. Column 0 joins three
                    ' characters of piece 0, starting at position 2, with piece 1; pieces 2 to 4
                    ' fill columns 1 to 3.
                    aV = drSPLIT(o날씨.pa국가별환율(i), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747398), 5, 1000)
                    Fp환율S.Cells(i + 2, 0).Text = SUBS(aV(0).Trim, 2, 3) + aV(1).Trim
                    Fp환율S.Cells(i + 2, 1).Text = aV(2).Trim
                    Fp환율S.Cells(i + 2, 2).Text = aV(3).Trim
                    Fp환율S.Cells(i + 2, 3).Text = aV(4).Trim
                Next
            Catch ex As Exception
                F에러리포트(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747404) + errMsg + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747442) + ex.Message, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747448), False)
            End Try
        End If
    End Sub

    Private Sub F날씨화면표시2()
        ' The weather and fine-dust display is updated only when this check returns True.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(14376) Then
            '날씨
            If cb지역.Items.Count < 10 Then
                is지역목록완료 = False
                o날씨.F지역초기화(cb지역, index지역)
                is지역목록완료 = True
            End If
            Dim ii As Integer
            bt날씨.Text = o날씨.p현재날씨
            ' The state text is looked up in the icon name array, and the same index picks the
            ' 24-pixel icon. When the state is not found (-1), the button has no image. The
            ' picture box and its tooltip reuse the button's image and text.
            ii = Array.IndexOf(config.img날씨아이콘배열문자, o날씨.p현재날씨_상태)
            If ii = -1 Then
                bt날씨.Image = Nothing
            Else
                bt날씨.Image = config.img날씨아이콘배열24(ii)
            End If
            pb현재날씨.BackgroundImage = bt날씨.Image
            ToolTip1.SetToolTip(pb현재날씨, bt날씨.Text)
            ' The current temperature is taken from the first piece of p현재날씨_기온 after splitting,
            ' passed through drVAL and then TRA with fixed arguments.
            lb현재기온.Text = TRA(drVAL(drSPLIT(o날씨.p현재날씨_기온, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747482), 2, 1000)(0), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747488), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747498), -1, -1)
            Dim 먼지메시지표시해야됨 As Boolean = False
            pn오늘내일.Visible = False
            ' Chooses the weekly button text by afuc. Mode 2 instead clears the text, shows the
            ' today-and-tomorrow panel and loads the weekly forecast.
            Select Case afuc
                Case 0
                    bt날씨주간.Text = o날씨.p주간현황
                Case 1
                    bt날씨주간.Text = o날씨.p주간날씨
                Case 2
                    bt날씨주간.Text = ""
                    pn오늘내일.Visible = True
                    주간예보로드()
                    Exit Select
            End Select
            Select Case afuc
                Case 0
                    ii = -1
                Case 1
                    ii = Array.IndexOf(config.img날씨아이콘배열문자, o날씨.p내일날씨상태)
                Case 2
                    ii = Array.IndexOf(config.img날씨아이콘배열문자, o날씨.p3시간후날씨상태)
            End Select

            ' Blank texts get fixed fallbacks. In mode 2 the weekly text was just cleared, so it
            ' always ends up with the fallback.
            If bt날씨.Text.Trim = "" Then
                bt날씨.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747504)
            End If
            If bt날씨주간.Text.Trim = "" Then
                bt날씨주간.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747528)
            End If
            If afuc = 1 Then
                If o날씨.p미세먼지 <> "" Then
                    bt날씨주간.Text = bt날씨주간.Text + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747542) + o날씨.p미세먼지 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747550) + aful
                Else
                    bt날씨주간.Text = bt날씨주간.Text + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747556) + aful
                End If
            End If
            '다른지방에 미세먼지 공기 좋아짐----------------------------------------------------------------
            Dim aV As ArrayList = New ArrayList

            Dim aV2() As String
            Dim i, k, iL현재엠, iL비교엠 As Integer
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747590))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747606))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747640))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747674))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747708))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747742))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747768))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747794))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747820))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747840))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747860))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747880))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747900))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747920))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747940))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747966))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2747986))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748006))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748020))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748034))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748050))
            aV.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748070))
            Try
                ' Both values are positions of fixed markers in p미세먼지, found with drAT; 0 is
                ' treated as not found. The flag is set only when both markers are present and the
                ' current one comes first. Example: current 5 and compare 12 set it; current 12
                ' and compare 5 do not.
                iL비교엠 = drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748090), o날씨.p미세먼지, False)
                iL현재엠 = drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748098), o날씨.p미세먼지, False)　　'그이외는 번잡스러울수있다
                If (iL현재엠 = 0 Or iL비교엠 = 0) Then
                ElseIf iL비교엠 > 0 Then
                    If iL현재엠 < iL비교엠 Then 먼지메시지표시해야됨 = True
                ElseIf iL현재엠 > 0 Then
                    먼지메시지표시해야됨 = True
                End If
                If 먼지메시지표시해야됨 Then
                    ' p동지역 is the text before the current marker. For example, a marker at
                    ' position 5 gives the first 4 characters.
                    Dim p동지역 As String = drLEFT(o날씨.p미세먼지, iL현재엠 - 1)
                    ' Only list entries whose first split piece equals the selected region's text
                    ' are searched. A piece that contains p동지역 ends the whole search.
                    For i = 0 To aV.Count - 1
                        aV2 = drSPLIT(CStr(aV(i)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2748106), 0, 1000)
                        If (aV2(0) = cb지역.Text) Then
                            For k = 0 To aV2.Length - 1
                                If drAT(aV2(k), p동지역, False) > 0 Then GoTo PP
                            Next
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
' Reached after a match, after a full search, or after any exception in the dust check, which is
' swallowed. 논란정보표시 therefore always runs once the check above has passed.
PP:
            '-----------------------------
            논란정보표시()

        End If
    End Sub
End Class
