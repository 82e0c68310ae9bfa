Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Public Class 날씨환율
    ''' <summary>
    ''' Becomes True only at the end of the Load handler, so that filling the region combo during
    ''' setup does not push a selection back to the main form through cb지역_SelectedIndexChanged.
    ''' </summary>
    Dim i_init As Boolean = False
    ''' <summary>
    ''' Index of the headline now shown in the status bar; -1 means none is shown, and
    ''' StatusBar1_Click then opens nothing.
    ''' </summary>
    Dim m뉴스자료pos As Integer = -1
    ''' <summary>
    ''' The saved layout string as read at load; F환경저장 compares against it so the settings store is
    ''' written only when something changed.
    ''' </summary>
    Dim x환경정보 As String
    Dim mn_호출위치 As Integer = 2 '0: 주간날씨 1:오늘날씨 2: 오늘 내일 모레 날씨

    ''' <summary>
    ''' Weather, exchange-rate and news data shared with the main logo form; this window only reads
    ''' it and never fetches it itself.
    ''' </summary>
    Dim f_날씨 As CWeather
    ''' <summary>
    ''' Buttons for today's row of the three-day panel, rebuilt on every F추가날씨계산 call; bt_내일 and
    ''' bt_이틀 hold eight buttons each, so those rows show at most eight entries.
    ''' </summary>
    Dim bt_날씨아이콘(7) As System.Windows.Forms.Button
    Dim bt_내일(7) As System.Windows.Forms.Button
    Dim bt_이틀(7) As System.Windows.Forms.Button
    ''' <summary>
    ''' City buttons on the map; their order must match the order of entries in Lst_미세 in F날씨전국지도,
    ''' because both are walked by the same index.
    ''' </summary>
    Dim bt_지역() As System.Windows.Forms.Button

    Private mt_read As System.Threading.Thread

    Dim fp_환율 As fp유틸
    Dim m_요일폰트 As Font

#Region "초기화"
    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        ecQJwsUZIQTTg1A7F7.etcbovkHPmq2sdZ0tM.aywu()
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    ''' <summary>
    ''' Aborts any reader thread first, then saves the layout unless the whole program is shutting
    ''' down (config.x종료), in which case nothing is written.
    ''' </summary>
    Private Sub 날씨환율_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If mt_read IsNot Nothing Then
            Me.mt_read.Abort()
        End If
        If config.x종료 = True Then Return
        F환경저장()
    End Sub
    Public Sub F환경저장()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21436) = True Then Return

        ' Fixed-width layout: Height in characters 1–4, Width 5–8, Top 9–13, Left 14–18, region
        ' index 19–21, then the title colour. F화면정리 reads back at exactly these offsets, so
        ' changing any width here means changing the reader too.
        Dim 환경 As String = ""
        환경 &= util.drSTR(Me.Height, 4)
        환경 &= util.drSTR(Me.Width, 4)
        환경 &= util.drSTR(Me.Top, 5)
        환경 &= util.drSTR(Me.Left, 5)
        환경 &= util.drSTR(Me.cb지역.SelectedIndex, 3)
        환경 &= util.ColorToHexa(Me.lb오늘날씨제목.ForeColor)

        If Me.x환경정보 <> 환경 Then
            util.cfg("frm날씨환율", 환경)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The order matters: the shared weather object must be set before anything is drawn, setup
    ''' runs before i_init is raised, and the timers start last so their first tick finds the
    ''' controls and data ready.
    ''' </summary>
    Private Sub 날씨환율_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.f_날씨 = config.n메인로고폼.o날씨
        F화면정리()
        F자료표시() '이전 자료 보여주기용
        i_init = True
        Me.tm_500ms.Enabled = True
        Me.tm15sec.Enabled = True
    End Sub
    Private Sub F화면정리()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21440) = True Then Return
        ' Reads the string written by F환경저장; the offsets below pass Top (9,5), Left (14,5), Width
        ' (5,4) and Height (1,4) to the form-placement helper, so a short or empty string yields
        ' whatever drVAL gives for missing text.
        Me.x환경정보 = util.cfgRead("frm날씨환율", "", "")

        Call MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(Me.x환경정보, 9, 5), True)), _
                                  CInt(util.drVAL(util.SUBS(Me.x환경정보, 14, 5), True)), _
                                  CInt(util.drVAL(util.SUBS(Me.x환경정보, 5, 4), True)), _
                                  CInt(util.drVAL(util.SUBS(Me.x환경정보, 1, 4), True)), True)


        ' The button order fixes the index used for the fine-dust region list in F날씨전국지도; adding
        ' or moving a city means editing both lists in step.
        bt_지역 = New System.Windows.Forms.Button() {Me.bt서울, Me.bt인천, Me.bt수원, Me.bt파주, Me.bt양평, Me.bt춘천, Me.bt속초, Me.bt강릉, Me.bt대전, Me.bt청주, Me.bt서산, Me.bt전주, Me.bt광주, Me.bt목포, Me.bt대구, Me.bt여수, Me.bt울산, Me.bt부산, Me.bt제주, Me.bt서귀포, Me.bt창원, Me.bt안동}

        Dim i As Integer

        For i = 0 To bt_지역.Length - 1
            bt_지역(i).Cursor = System.Windows.Forms.Cursors.Hand
            AddHandler bt_지역(i).Click, AddressOf BTN_지역클릭

        Next

        ' When the host check fails, the region combo stays empty and no exchange-rate grid helper
        ' is built, so later lookups by region name find nothing.
        If config.is호스트OK = False Then
        Else
            For i = 0 To config.n메인로고폼.cb지역.Items.Count - 1
                Me.cb지역.Items.Add(config.n메인로고폼.cb지역.Items(i))
            Next
            ' Set while i_init is still False, so this copy does not echo back to the main form's
            ' combo.
            Me.cb지역.Text = config.n메인로고폼.cb지역.Text

            With Me
                .fp_환율 = New fp유틸(.Fp환율)
                .fp_환율.spFIELD = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930670), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930680), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930690), "", ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930700), "", ""}}
                .fp_환율.spEXTEND = New String(,) {}
                .fp_환율.fp정의(False, True)
                .Fp환율.ForeColor = Color.Black
                .Fp환율.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
                .Fp환율.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
                ' Column 0 holds the currency name, is left-aligned and frozen; every other column
                ' is right-aligned for numbers.
                With .Fp환율.Sheets(0)

                    .DefaultStyle.BackColor = Color.Transparent
                    .ColumnHeader.DefaultStyle.BackColor = Color.Transparent
                    .RowHeader.Visible = False
                    .FrozenColumnCount = 1
                    .DefaultStyle.CellType = util_Farpoint.TxtCell
                    .Columns(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                    .Columns(1, .ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                End With
            End With
        End If
    End Sub

    ''' <summary>
    ''' The city is taken from the button name after its two-letter "bt" prefix, e.g. "bt서울" gives
    ''' "서울". Selecting it in the combo raises SelectedIndexChanged, which forwards the choice to
    ''' the main form; a city missing from the combo is ignored.
    ''' </summary>
    Private Sub BTN_지역클릭(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim bt As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
        Dim s지역 As String = util.SUBS(bt.Name, 3, 10000000)
        Dim i콤보 As Integer = Me.cb지역.Items.IndexOf(s지역)

        If i콤보 > -1 Then
            Me.cb지역.SelectedIndex = i콤보
        End If

    End Sub
#Region "자료표시"

    Private Sub F자료표시()
        ' Only asks the main form to read current weather; the window is redrawn later by
        ' tm_500ms_Tick, once the main form raises its display-request flag.
        config.n메인로고폼.read현재날씨(True) '실행중이면 그냥 다음단계, 아니면 앱실행
    End Sub
    Private Sub F뉴스표시()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21444) = False Then Return
        ' An empty list, or a position past the end of a list that shrank, resets the position to
        ' -1 and leaves the previous text in place.
        If Me.f_날씨.a뉴스제목.Length = 0 OrElse Me.m뉴스자료pos > Me.f_날씨.a뉴스제목.Length - 1 Then
            Me.m뉴스자료pos = -1
            Return
        End If
        ' Stopping and restarting the timer makes each headline stay for a full interval (10000 ms
        ' as designed), counted from this moment.
        Me.tm15sec.Stop()

        ' Advances cyclically: with three headlines, position 2 becomes 3 and wraps to 0.
        Me.m뉴스자료pos += 1
        If Me.m뉴스자료pos > Me.f_날씨.a뉴스제목.Length - 1 Then Me.m뉴스자료pos = 0
        Me.StatusBarPanel1.Text = Me.f_날씨.a뉴스제목(Me.m뉴스자료pos)
        Me.ToolTip1.SetToolTip(Me.StatusBar1, StatusBarPanel1.Text)

        Me.tm15sec.Start()
    End Sub
    Private Sub F환율표시()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21448) = False Then Return

        With Fp환율.Sheets(0)
            ' Without rate data the sheet shrinks to one row holding placeholder texts, and the
            ' button caption keeps its previous text.
            If Me.f_날씨.pa국가별환율 Is Nothing Then
                .RowCount = 1
                .Cells(0, 0).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930710)
                .Cells(0, 1).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930720)
                Return
            Else
                .RowCount = Me.f_날씨.pa국가별환율.Length
            End If

            Dim a_line() As String
            Me.bt환율.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930730) & Me.f_날씨.p환율기준일시
            Dim i As Integer
            For i = 0 To Me.f_날씨.pa국가별환율.Length - 1
                ' Each rate entry is split into at least five parts: the first part from its
                ' second character plus the second part form the name cell, and parts 2 to 4 fill
                ' columns 1 to 3; columns 4 to 6 are never written here.
                a_line = util.drSPLIT(Me.f_날씨.pa국가별환율(i), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930744), 5, 1000)
                .Cells(i, 0).Text = util.SUBS(a_line(0).Trim, 2, 10000000) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930750) & a_line(1).Trim
                .Cells(i, 1).Text = a_line(2).Trim
                .Cells(i, 2).Text = a_line(3).Trim
                .Cells(i, 3).Text = a_line(4).Trim
            Next

        End With
    End Sub
    Private Sub F날씨용어표시()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21452) = False Then Return

        Me.cb지역.Text = config.n메인로고폼.cb지역.Text
        Me.lb오늘날씨제목.Text = Me.f_날씨.p현재날씨

        ' Maps the current-weather status text to an icon by its position in the shared
        ' status-name array; an unknown status clears the icon.
        Dim i As Integer = Array.IndexOf(config.img날씨아이콘배열문자, Me.f_날씨.p현재날씨_상태)
        If i = -1 Then
            Me.lb오늘날씨제목.Image = Nothing
        Else
            Me.lb오늘날씨제목.Image = config.img날씨아이콘배열24(i)
        End If

        ' Keeps only the first part of the temperature text, converts it to a number and formats
        ' it again for the large label.
        Me.lb현재기온.Text = util.TRA(util.drVAL(util.drSPLIT(Me.f_날씨.p현재날씨_기온, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930756), 2, 1000)(0), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930762), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930772), -1, -1)

        Me.pn오늘내일모레.Visible = False
        ' mn_호출위치 picks the text of the big weather button: 0 shows the weekly overview, 1 the
        ' weekly forecast, 2 the local forecast, with the three-day panel rebuilt and shown on
        ' top.
        Select Case Me.mn_호출위치
            Case 0
                Me.bt주간날씨.Text = Me.f_날씨.p주간현황
            Case 1
                Me.bt주간날씨.Text = Me.f_날씨.p주간날씨
            Case 2
                Me.pn오늘내일모레.Visible = True
                Me.F추가날씨계산()
                Me.bt주간날씨.Text = Me.f_날씨.p동네날씨
        End Select

        ' For case 2, i is not reassigned, so the button keeps the current-weather icon index
        ' found above; case 0 forces no icon and case 1 uses tomorrow's status.
        Select Case Me.mn_호출위치
            Case 0
                i = -1
            Case 1
                i = Array.IndexOf(config.img날씨아이콘배열문자, Me.f_날씨.p내일날씨상태)
            Case 2

        End Select
        If i = -1 Then
            Me.bt주간날씨.Image = Nothing
        Else
            Me.bt주간날씨.Image = config.img날씨아이콘배열24(i)
        End If
        ' Placeholder texts are written when the data is blank, so the labels never show empty.
        If Me.lb오늘날씨제목.Text.Trim = "" Then
            Me.lb오늘날씨제목.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930778)
        End If
        If Me.bt주간날씨.Text.Trim = "" Then
            Me.bt주간날씨.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930802)
        End If

        If Me.f_날씨.p미세먼지 <> "" Then
            Me.bt미세먼지.Text = Me.f_날씨.p미세먼지
        Else
            Me.bt미세먼지.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930816)
        End If
        ' The map runs last because its fine-dust pass reads bt미세먼지.Text, which was set just
        ' above.
        Me.F날씨전국지도()
    End Sub
#Region "날씨전국지도"
    Private Sub F날씨전국지도()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21456) = True Then Return

        ' Despite their names, i_최저기온 starts at -100 and rises to the largest temperature found,
        ' and i_최고기온 starts at 100 and falls to the smallest.
        Dim i_최고기온 As Integer = 100, i_최저기온 As Integer = -100
        Dim a_line() As String
        Dim a_node() As String

        a_line = util.drSPLIT(Me.f_날씨.p전국주요도시날씨, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930844), 0, 1000)
        Dim s_지역 As String
        Dim s_온도 As String
        Dim s_미세 As String
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim i_image_idx As Integer

        Dim Lst_미세 As System.Collections.ArrayList
        ' For each map button, searches the nationwide city lines for one whose first field equals
        ' the button's city; a button with no matching line keeps its previous text, icon and Tag.
        For i = 0 To Me.bt_지역.Length - 1
            s_지역 = util.SUBS(Me.bt_지역(i).Name, 3, 10000000)

            For j = 0 To a_line.Length - 1
                a_node = util.drSPLIT(a_line(j), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930850), 4, 1000)

                If a_node(0) = s_지역 Then
                    i_image_idx = Array.IndexOf(config.img날씨아이콘배열문자, a_node(1))
                    ' A matched city with an unknown weather status shows only its name and an
                    ' empty Tag, so it takes no part in the colouring below.
                    If i_image_idx = -1 Then
                        Me.bt_지역(i).Image = Nothing
                        Me.bt_지역(i).Text = s_지역
                        Me.bt_지역(i).Tag = ""
                    Else

                        Me.bt_지역(i).Image = config.img날씨아이콘배열24(i_image_idx)
                        Me.bt_지역(i).ImageAlign = System.Drawing.ContentAlignment.TopCenter
                        Me.bt_지역(i).TextAlign = System.Drawing.ContentAlignment.BottomCenter

                        ' The visible label uses the first two characters of the city name, the
                        ' reformatted temperature and at most three characters of the fine-dust
                        ' text; the bare temperature goes into Tag for the colouring pass.
                        s_지역 = util.drLEFT(a_node(0), 2)
                        s_온도 = a_node(2)
                        s_온도 = util.TRA(util.drVAL(util.drSPLIT(s_온도, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930856), 2, 1000)(0), True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930862), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930872), -1, -1).Trim
                        n = util.drVAL(s_온도, True)

                        s_미세 = a_node(3)
                        If s_미세.Length > 3 Then
                            s_미세 = util.drLEFT(s_미세, 3)
                        End If
                        Me.bt_지역(i).Text = s_지역 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930878) & s_온도 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930886) & s_미세

                        Me.bt_지역(i).Tag = n.ToString

                        If n > i_최저기온 Then i_최저기온 = n
                        If n < i_최고기온 Then i_최고기온 = n
                    End If
                    Exit For
                End If
            Next
        Next

        ' Compares Tags as text: every city equal to the highest temperature turns LightSalmon and
        ' every city equal to the lowest turns PaleTurquoise, so ties colour several buttons; if
        ' all Tags are equal, only the first branch applies.
        For i = 0 To Me.bt_지역.Length - 1
            If Me.bt_지역(i).Tag = i_최저기온.ToString Then
                Me.bt_지역(i).BackColor = Color.LightSalmon
            ElseIf Me.bt_지역(i).Tag = i_최고기온.ToString Then
                Me.bt_지역(i).BackColor = Color.PaleTurquoise
            Else
                Me.bt_지역(i).BackColor = Color.White
            End If
        Next

        ' Entry i lists the place names that belong to map button i, in the same order as bt_지역.
        Lst_미세 = New System.Collections.ArrayList()
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930894))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930918))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930960))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931002))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931044))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931086))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931112))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931138))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931164))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931184))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931204))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931224))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931244))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931264))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931284))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931310))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931330))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931350))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931364))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931378))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931394))
        Lst_미세.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931414))
        Try
            ' Looks for two marker texts in the fine-dust button text; drAT gives 0 when a marker
            ' is missing, and then no button is greyed.
            Dim i_현재 As Integer = util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931434), Me.bt미세먼지.Text, False)
            Dim i_요청 As Integer = util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931442), Me.bt미세먼지.Text, False)
            Dim b_동시에 As Boolean = False

            ' Since the current-marker position is always positive in the Else branch, greying
            ' happens only when the request marker comes before the current marker.
            If i_요청 = 0 Or i_현재 = 0 Then
            Else

                If i_현재 > 0 Then
                    If i_요청 < i_현재 Then b_동시에 = True
                Else
                    If i_요청 > 0 Then b_동시에 = True
                End If

                If b_동시에 Then

                    ' Takes the text before the request marker, e.g. a marker at position 12 gives
                    ' the first 11 characters; any region whose list names a place found in that
                    ' text turns Silver, over its temperature colour.
                    Dim s As String = util.drLEFT(Me.bt미세먼지.Text, i_요청 - 1)

                    For i = 0 To Lst_미세.Count - 1
                        a_line = util.drSPLIT(Lst_미세.Item(i), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931450), 0, 1000)
                        For j = 0 To a_line.Length - 1

                            If util.drAT(a_line(j), s, False) > 0 Then
                                Me.bt_지역(i).BackColor = Color.Silver
                                Exit For
                            End If
                        Next
                    Next
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region

#End Region
    ''' <summary>
    ''' Hovering the header shows the weekly overview; leaving it returns to the three-day view.
    ''' </summary>
    Private Sub bt헤더_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt헤더.MouseEnter
        Me.mn_호출위치 = 0
        F날씨용어표시()
    End Sub

    Private Sub bt헤더_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt헤더.MouseLeave
        Me.mn_호출위치 = 2
        F날씨용어표시()
    End Sub

    ''' <summary>
    ''' Hovering the weather title shows the weekly forecast with tomorrow's icon.
    ''' </summary>
    Private Sub lb오늘날씨제목_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb오늘날씨제목.MouseEnter
        Me.mn_호출위치 = 1
        F날씨용어표시()

    End Sub

    Private Sub lb오늘날씨제목_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb오늘날씨제목.MouseLeave
        Me.mn_호출위치 = 2
        F날씨용어표시()
    End Sub

    ''' <summary>
    ''' Requests fresh weather first, then shows the weekly overview in a Yes/No box; Yes opens a
    ''' separate browser window through the program's window manager.
    ''' </summary>
    Private Sub lb오늘날씨제목_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb오늘날씨제목.Click
        config.n메인로고폼.read현재날씨(True) '실행중이면 그냥 다음단계, 아니면 앱실행
        If MsgBox(Me.f_날씨.p주간현황 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931456), _
                  MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931504)) = MsgBoxResult.Yes Then
            util.F독립폼관리(New InterNet(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931524)), "", False, False)
        End If

    End Sub

    Private Sub cb지역_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb지역.SelectedIndexChanged
        ' Ignores changes made during setup; after that, the choice is copied to the main form's
        ' combo by index, so both combos must hold the same items in the same order.
        If i_init = False Then Return
        config.n메인로고폼.cb지역.SelectedIndex = Me.cb지역.SelectedIndex

    End Sub


    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        Me.F자료표시()
    End Sub

    ''' <summary>
    ''' The timer is switched off while the tick runs and switched back on at the end, so a slow
    ''' redraw cannot overlap the next tick.
    ''' </summary>
    Private Sub tm_500ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_500ms.Tick
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21460) = True Then Return
        Me.tm_500ms.Enabled = False
        ' The clock text comes from the program's own clock config.x가상시계, not the system clock,
        ' with one of two suffixes chosen by whether the hour is 12 or later.
        Me.StatusBarPanel2.Text = Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931532)) & util.YOIL(config.x가상시계, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931546) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931552)) & util.StrIF(config.x가상시계.Hour >= 12, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931572), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931578))

        ' The main form raises this flag when new data is ready; clearing it before the redraw
        ' means each batch of data is drawn once.
        If config.n메인로고폼.is_disp날씨정보요청_외부 Then
            config.n메인로고폼.is_disp날씨정보요청_외부 = False
            F날씨용어표시()
            F환율표시()
            F뉴스표시()
        End If
        Me.tm_500ms.Enabled = True

    End Sub


#Region "오늘내일모레날씨"
    Private Sub F추가날씨계산()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21464) = False Then Return

        ' Layout: buttons are 40×70 and start at x=34, leaving room for the day labels at x=2;
        ' rows sit at y=2, 72 and 142 with labels 8 pixels lower. Eight entries span x=34 to 354,
        ' within the 355-pixel picture box.
        Dim xSTART As Integer = 34
        Dim i_x表示pos As Integer = xSTART
        Dim i_y表示pos As Integer = 2
        Dim iBUTTON_W As Integer = 40
        Dim iBUTTON_H As Integer = 70


        ' Removes and disposes the buttons and labels from the previous call before new ones are added.
        Do While Me.pbx날씨.Controls.Count > 0
            Me.pbx날씨.Controls(0).Dispose()
        Loop
        If m_요일폰트 IsNot Nothing Then m_요일폰트.Dispose()
        Dim lbTODAY As New Label
        Dim lbTMR As New Label
        Dim lbAFT As New Label

        lbTODAY.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931584) & util.YOIL(Today, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931598)
        lbTMR.Text = Format(Today.AddDays(1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931604)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931618) & util.YOIL(Today.AddDays(1), False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931628)
        lbAFT.Text = Format(Today.AddDays(2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931634)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931648) & util.YOIL(Today.AddDays(2), False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931658)

        lbTODAY.Parent = Me.pbx날씨
        lbTODAY.AutoSize = True
        m_요일폰트 = New Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931664), 9, FontStyle.Bold)
        lbTODAY.Font = m_요일폰트
        lbTODAY.BackColor = Color.Transparent
        Me.pbx날씨.Controls.Add(lbTODAY)

        lbTMR.Parent = Me.pbx날씨
        lbTMR.AutoSize = True
        lbTMR.Font = lbTODAY.Font
        lbTMR.BackColor = Color.Transparent
        Me.pbx날씨.Controls.Add(lbTMR)

        lbAFT.Parent = Me.pbx날씨
        lbAFT.AutoSize = True
        lbAFT.Font = lbTODAY.Font
        lbAFT.BackColor = Color.Transparent
        Me.pbx날씨.Controls.Add(lbAFT)

        lbTODAY.Location = New Point(2, i_y表示pos + 8)

        Dim i_최고기온 As Integer = 100, i_최저기온 As Integer = -100
        i_x表示pos = xSTART
        i_최고기온 = 100 : i_최저기온 = -100
        Dim n_최고pos, n_최저pos As Integer, n_idx As Integer
        n_최고pos = -1 : n_최저pos = -1

        ' Sized to the number of today's entries plus one, so the loop below never runs past the
        ' end of the array.
        ReDim Me.bt_날씨아이콘(Me.f_날씨.al오늘.Count)

        For i As Integer = 0 To Me.f_날씨.al오늘.Count - 1

            Me.bt_날씨아이콘(i) = New System.Windows.Forms.Button
            Me.bt_날씨아이콘(i).Parent = Me.pbx날씨
            Me.bt_날씨아이콘(i).FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt_날씨아이콘(i).FlatAppearance.BorderSize = 0
            Me.bt_날씨아이콘(i).TextAlign = System.Drawing.ContentAlignment.BottomCenter

            ' Each entry holds its label text in field 0, the temperature in field 1, an extra
            ' text in field 2 and the weather status in field 3, which selects the icon.
            n_idx = Array.IndexOf(config.img날씨아이콘배열문자, Me.f_날씨.al오늘(i)(3))

            If n_idx = -1 Then
                Me.bt_날씨아이콘(i).Image = Nothing
            Else
                Me.bt_날씨아이콘(i).Image = config.img날씨아이콘배열24(n_idx)
            End If

            Me.bt_날씨아이콘(i).ImageAlign = System.Drawing.ContentAlignment.TopCenter
            Me.bt_날씨아이콘(i).TextAlign = System.Drawing.ContentAlignment.BottomCenter
            n_idx = util.drVAL(Me.f_날씨.al오늘(i)(1), True)

            Me.bt_날씨아이콘(i).Text = n_idx & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931678) & Me.f_날씨.al오늘(i)(2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931686) & Me.f_날씨.al오늘(i)(0)

            Me.bt_날씨아이콘(i).BackColor = System.Drawing.Color.Transparent

            Me.bt_날씨아이콘(i).Width = iBUTTON_W
            Me.bt_날씨아이콘(i).Height = iBUTTON_H
            Me.bt_날씨아이콘(i).Location = New Point(i_x表示pos, i_y表示pos)

            Me.bt_날씨아이콘(i).Visible = True
            Me.bt_날씨아이콘(i).BringToFront()
            i_x表示pos += iBUTTON_W + 0

            Me.pbx날씨.Controls.Add(Me.bt_날씨아이콘(i))

            ' Strict comparisons keep the first entry on ties; the entry with the largest
            ' temperature is painted red and the one with the smallest blue.
            If n_idx > i_최저기온 Then
                i_최저기온 = n_idx
                n_최저pos = i
            End If
            If n_idx < i_최고기온 Then
                i_최고기온 = n_idx
                n_최고pos = i
            End If
        Next
        If n_최저pos > -1 Then
            Me.bt_날씨아이콘(n_최저pos).ForeColor = Color.Red
        End If
        If n_최고pos > -1 Then
            Me.bt_날씨아이콘(n_최고pos).ForeColor = Color.Blue
        End If
        '--------------------

        i_x表示pos = xSTART
        i_y表示pos += iBUTTON_H + 0
        lbTMR.Location = New Point(2, i_y表示pos + 8)

        i_최고기온 = 100 : i_최저기온 = -100
        n_최고pos = -1 : n_최저pos = -1

        ReDim Me.bt_날씨아이콘(Me.f_날씨.al내일.Count)

        For i As Integer = 0 To Me.f_날씨.al내일.Count - 1
            ' bt_내일 holds eight buttons, so any entries after the eighth are not shown.
            If Me.bt_내일.Length <= i Then Exit For

            Me.bt_내일(i) = New System.Windows.Forms.Button
            Me.bt_내일(i).Parent = Me.pbx날씨
            Me.bt_내일(i).FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt_내일(i).FlatAppearance.BorderSize = 0
            Me.bt_내일(i).TextAlign = System.Drawing.ContentAlignment.BottomCenter

            n_idx = Array.IndexOf(config.img날씨아이콘배열문자, Me.f_날씨.al내일(i)(3))
            If n_idx = -1 Then
                Me.bt_내일(i).Image = Nothing
            Else
                Me.bt_내일(i).Image = config.img날씨아이콘배열24(n_idx)
            End If

            Me.bt_내일(i).ImageAlign = System.Drawing.ContentAlignment.TopCenter
            Me.bt_내일(i).TextAlign = System.Drawing.ContentAlignment.BottomCenter

            n_idx = util.drVAL(Me.f_날씨.al내일(i)(1), True)

            Me.bt_내일(i).Text = n_idx & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931694) & Me.f_날씨.al내일(i)(2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931702) & Me.f_날씨.al내일(i)(0)

            Me.bt_내일(i).BackColor = System.Drawing.Color.Transparent

            Me.bt_내일(i).Width = iBUTTON_W
            Me.bt_내일(i).Height = iBUTTON_H
            Me.bt_내일(i).Location = New Point(i_x表示pos, i_y表示pos)

            Me.bt_내일(i).Visible = True
            Me.bt_내일(i).BringToFront()
            i_x表示pos += iBUTTON_W + 0

            Me.pbx날씨.Controls.Add(Me.bt_내일(i))

            If n_idx > i_최저기온 Then
                i_최저기온 = n_idx
                n_최저pos = i
            End If
            If n_idx < i_최고기온 Then
                i_최고기온 = n_idx
                n_최고pos = i
            End If
        Next
        If n_최저pos > -1 Then
            Me.bt_내일(n_최저pos).ForeColor = Color.Red
        End If
        If n_최고pos > -1 Then
            Me.bt_내일(n_최고pos).ForeColor = Color.Blue
        End If
        '----------------------------
        i_x表示pos = xSTART
        i_y表示pos += iBUTTON_H + 0
        lbAFT.Location = New Point(2, i_y表示pos + 8)

        i_최고기온 = 100 : i_최저기온 = -100
        n_최고pos = -1 : n_최저pos = -1

        ReDim Me.bt_날씨아이콘(Me.f_날씨.al모레.Count)

        For i As Integer = 0 To Me.f_날씨.al모레.Count - 1
            ' bt_이틀 also holds eight buttons; later entries are dropped.
            If Me.bt_이틀.Length <= i Then Exit For

            Me.bt_이틀(i) = New System.Windows.Forms.Button
            Me.bt_이틀(i).Parent = Me.pbx날씨
            Me.bt_이틀(i).FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt_이틀(i).FlatAppearance.BorderSize = 0
            Me.bt_이틀(i).TextAlign = System.Drawing.ContentAlignment.BottomCenter

            n_idx = Array.IndexOf(config.img날씨아이콘배열문자, Me.f_날씨.al모레(i)(3))
            If n_idx = -1 Then
                Me.bt_이틀(i).Image = Nothing
            Else
                Me.bt_이틀(i).Image = config.img날씨아이콘배열24(n_idx)
            End If

            Me.bt_이틀(i).ImageAlign = System.Drawing.ContentAlignment.TopCenter
            Me.bt_이틀(i).TextAlign = System.Drawing.ContentAlignment.BottomCenter

            n_idx = util.drVAL(Me.f_날씨.al모레(i)(1), True)

            Me.bt_이틀(i).Text = n_idx & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931710) & Me.f_날씨.al모레(i)(2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3931718) & Me.f_날씨.al모레(i)(0)

            Me.bt_이틀(i).BackColor = System.Drawing.Color.Transparent

            Me.bt_이틀(i).Width = iBUTTON_W
            Me.bt_이틀(i).Height = iBUTTON_H
            Me.bt_이틀(i).Location = New Point(i_x表示pos, i_y表示pos)

            Me.bt_이틀(i).Visible = True
            Me.bt_이틀(i).BringToFront()
            i_x表示pos += iBUTTON_W + 0

            Me.pbx날씨.Controls.Add(Me.bt_이틀(i))

            If n_idx > i_최저기온 Then
                i_최저기온 = n_idx
                n_최저pos = i
            End If
            If n_idx < i_최고기온 Then
                i_최고기온 = n_idx
                n_최고pos = i
            End If
        Next
        If n_최저pos > -1 Then
            Me.bt_이틀(n_최저pos).ForeColor = Color.Red
        End If
        If n_최고pos > -1 Then
            Me.bt_이틀(n_최고pos).ForeColor = Color.Blue
        End If

    End Sub
#End Region
    Private Sub StatusBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBar1.Click
        ' Opens a link only when a headline is shown and its link is not blank, and only an
        ' absolute http or https address is passed to the shell to open.
        If m뉴스자료pos > -1 AndAlso Me.f_날씨.a뉴스링크(m뉴스자료pos).Trim.Length > 0 Then
            Dim u링크 As Uri = Nothing
            If Uri.TryCreate(Me.f_날씨.a뉴스링크(m뉴스자료pos).Trim, UriKind.Absolute, u링크) AndAlso _
               (u링크.Scheme = Uri.UriSchemeHttp OrElse u링크.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(u링크.AbsoluteUri)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering the status bar restarts the headline timer, giving the reader a full interval
    ''' before the next headline.
    ''' </summary>
    Private Sub StatusBar1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBar1.MouseEnter
        Me.tm15sec.Stop()
        Me.tm15sec.Start()
    End Sub

    Private Sub tm15sec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm15sec.Tick
        F뉴스표시()
    End Sub
End Class
