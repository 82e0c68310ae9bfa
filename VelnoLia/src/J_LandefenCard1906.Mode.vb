Option Strict Off
Option Explicit On
Imports LormeLia.KeyDef2008
Imports dznet
Imports dzwin
Imports dz폼닫기
Imports dz윈도우스크롤
Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    Private fp유틸 As fp유틸

    ''' <summary>
    ''' When True, the handler below rebuilds the grid's fields, headers, spans, borders, cell types
    ''' and locking before loading data. When False it only resets the screen and reloads into the
    ''' existing layout.
    ''' </summary>
    Private Flg전체재조회 As Boolean

    'cell Type
    Dim INTCT0 As Integer
    ''' <summary>
    ''' Set to fixed column indexes during a full refresh, for example INTCT0 = 11 and INTCT9 = 10.
    ''' They are plain numbers, not looked up through fp유틸.pos, so they only line up with the grid
    ''' while the spFIELD order stays as written.
    ''' </summary>
    Dim INTCT1 As Integer
    Dim INTCT2 As Integer
    Dim INTCT3 As Integer
    Dim INTCT4 As Integer
    Dim INTCT5 As Integer
    Dim INTCT6 As Integer
    Dim INTCT9 As Integer
    Dim INTCT10 As Integer
    Dim CheckBoxCType As FarPoint.Win.Spread.CellType.CheckBoxCellType
    Dim ComboBoxCType As FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim TXTCELL As FarPoint.Win.Spread.CellType.TextCellType

    ''' <summary>
    ''' When True, 거래처중복 runs on every switch of rb여신, after the duplicate legend and its colour
    ''' button have been hidden.
    ''' </summary>
    Dim flg거래처중복변수 As Boolean

    ''' <summary>
    ''' Runs on both check and uncheck. The rows, totals, guidance texts and legend are reset either
    ''' way. The search options, permissions, panels, grid layout and data loading happen only while
    ''' rb여신 is checked.
    ''' </summary>
    Private Sub rb여신_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb여신.CheckedChanged
        ' Rows are dropped first so that approvals from an earlier search never sit next to the
        ' cleared totals.
        fpS.RowCount = 0

        lb총금액.Text = ""
        lb총_건수.Text = ""
        lb총매입금액.Text = ""
        lb총매입_건수.Text = ""
        lb총취소금액.Text = ""
        lb총취소_건수.Text = ""
        lb총가수금.Text = ""
        lb총가수금_건수.Text = ""
        lb총건수.Text = ""

        chk수수료반영여부.Visible = True
        btn받을카드매칭.Visible = True
        btn거래처자동매칭.Visible = False

        lb거래처중복.Text = "카드번호,판매자번호,번호,승인번호가 동일한 데이터" & vbCrLf & "(거래처를 중복 선택하지 마세요)"
        lb가수금.Text = "가수금 - 만약 선택한 거래처의 금액이 일치하지 않는다면."
        Label5.Text = "☞더블클릭시 현금영수증" & vbCrLf & "사업자 정보 수정 가능"
        ' Hidden before the optional 거래처중복 call, so the legend stays hidden unless that call shows
        ' it again.
        lbColor거래처중복.Visible = False
        lb거래처중복.Visible = False

        If flg거래처중복변수 = True Then
            거래처중복()
        End If

        If rb여신.Checked = True Then
            ' Cleared before adding, so repeated toggling never piles up duplicate search items.
            ' SelectedIndex 0 then selects "가맹점" as the default.
            cb검색.Items.Clear()
            cb검색.Items.Add("가맹점")
            cb검색.Items.Add("파트너")
            cb검색.SelectedIndex = 0

            lb카드내역안내.Visible = True
            lb카드내역안내.Text = "조회하고 싶은 날짜와 은행을 선택후 내역조회 버튼을 클릭해주세요.(단축키: F1)"

            ' Each button is enabled only when ChkPass returns True for its permission key and
            ' level. Without permission the button stays visible but disabled.
            bt계좌거래내역.Enabled = ChkPass("고객은행등록", 86, "")
            bt저장된계좌조회.Enabled = ChkPass("홈택스_저장된계좌조회", 86, "")
            btDB검색.Enabled = ChkPass("홈택스_DB", 86, "")
            btn아이디등록.Enabled = ChkPass("카드승인내역_은행아이디등록", 89, "")

            Button1.Text = "내역조회 " & vbCrLf & "f1"
            pn여신.Visible = True

            ' The two panels are swapped, so only the 여신 search controls are shown.
            pn카드사.Visible = False

            ' The layout is built here, before the bank-settings and card-approval loads that
            ' follow, so those loads fill a grid that is already configured.
            If Flg전체재조회 = True Then
                ' A new fp유틸 is bound to fp on every full refresh, replacing the previous one
                ' together with its field tables.
                fp유틸 = New fp유틸(fp)

                With fp유틸
                    ' Each row pairs a field name with a format in the second position. Only 금액,
                    ' 부가세 and 수수료 get config.xxPICGUM. The first entry has an empty name, and
                    ' pos("") later finds that column.
                    .spFIELD = New String(,) { _
                                    {"", "", ""}, _
                                    {"승인구분", "", ""}, _
                                    {"카드번호", "", ""}, _
                                    {"할부기간", "", ""}, _
                                    {"판매자번호", "", ""}, _
                                    {"금액", config.xxPICGUM, ""}, _
                                    {"부가세", config.xxPICGUM, ""}, _
                                    {"수수료", config.xxPICGUM, ""}, _
                                    {"번호", "", ""}, _
                                    {"승인번호", "", ""}, _
                                    {"거래처명", "", ""}, _
                                    {"입력일자", "", ""}, _
                                    {"이씨아이씨", "", ""}, _
                                    {"NO.", "", ""}, _
                                    {"전표일자", "", ""}, _
                                    {"거래처코드", "", ""}, _
                                    {"거래처", "", ""}, _
                                    {"잔고", "", ""}, _
                                    {"은행", "", ""}, _
                                    {"", "", ""}, _
                                    {"", "", ""}}

                    .spEXTEND = New String(,) {{"전표", ""}, _
                                               {"수정", "은행영업부"}, _
                                               {"적요", "선수금"}, _
                                               {"부서", "RIGHT"}, _
                                               {"사원", "홍길동"}, _
                                               {"차변과목", "!차변과목"}, _
                                               {"대변과목", ""}, _
                                               {"수금관리", ""}, _
                                               {"차변관리", ""}, _
                                               {"차변부서", ""}, _
                                               {"대변관리", ""}, _
                                               {"대변부서", ""}, _
                                               {"수금방법", ""}}
                    ' Called only after both spFIELD and spEXTEND are assigned, because it builds
                    ' the grid from those tables.
                    .fp정의(False, True)
                End With
                INTCT0 = 11
                INTCT1 = 12
                INTCT2 = 13
                INTCT3 = 14
                INTCT4 = 15
                INTCT5 = 16
                INTCT6 = 17
                INTCT10 = 20

                INTCT9 = 10

                ' Two header spans on header row 0. The first starts at column 0 and is 11 wide
                ' (columns 0–10), labelled "No". The second starts at INTCT0 = 11 and is 10 wide
                ' (columns 11–20), labelled "카드정보".
                fpS.AddColumnHeaderSpanCell(0, 0, 1, INTCT0)
                fpS.AddColumnHeaderSpanCell(0, INTCT0, 1, 10)
                fpS.ColumnHeader.Cells(0, 0).CellType = TXTCELL
                fpS.ColumnHeader.Cells(0, 0).Text = "No"
                fpS.ColumnHeader.Cells(0, INTCT0).Text = "카드정보"

                fpS.ColumnHeader.Cells(0, 0).BackColor = System.Drawing.ColorTranslator.FromHtml("#FFE079")
                fpS.ColumnHeader.Cells(0, INTCT0).BackColor = System.Drawing.ColorTranslator.FromHtml("#fabb66")

                fpS.RowCount = 0

                Dim colIndex As Integer
                For colIndex = 0 To INTCT9
                    fpS.Columns(colIndex).BackColor = System.Drawing.ColorTranslator.FromHtml("#ffeed5")
                Next colIndex


                ' The border sets only its right edge (left, top and bottom are False). It is
                ' placed on column INTCT9 = 10, the last column of the "No" group, so it draws a
                ' line where the two header groups meet.
                Dim B As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.ColorTranslator.FromHtml("#917C6F"), 1, False, False, True, False)
                fp.ActiveSheet.Columns(INTCT9).Border = B


                fp.ActiveSheet.Columns(11).Border = Nothing


                ' The column found by the empty field name becomes a centred checkbox column.
                fpS.Columns(fp유틸.pos("", True, True)).CellType = CheckBoxCType
                fpS.Columns(fp유틸.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' Every cell is locked by default; the lines below unlock only the columns meant
                ' for editing.
                fpS.DefaultStyle.Locked = True


                ' The combo column offers two empty entries.
                Dim tmpStr() As String = {"", ""}
                ComboBoxCType.Items = tmpStr
                fpS.Columns(fp유틸.pos("추가", True, True)).CellType = ComboBoxCType

                fpS.Columns(fp유틸.pos("코드", True, True)).Locked = False
                fpS.Columns(fp유틸.pos("평소", True, True)).Locked = False


                ' Columns 12–15 (INTCT1 to INTCT4) are unlocked by fixed index rather than by
                ' field name.
                fpS.Columns(INTCT2).Locked = False
                fpS.Columns(INTCT1).Locked = False
                fpS.Columns(INTCT4).Locked = False
                fpS.Columns(INTCT3).Locked = False


                fpS.Columns(fp유틸.pos("거래처준적요", True, True)).Locked = False
                fpS.Columns(fp유틸.pos("거래처준적요2", True, True)).Locked = False


                fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both


                fpS.Rows.Default.Resizable = False

                ' Body cells default to a text cell type. Header columns from 1 onward also get
                ' it, while header cell (0, 0) keeps the TXTCELL set earlier.
                fpS.DefaultStyle.CellType = util_Farpoint.TxtCell

                fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                fpS.ColumnHeader.Columns(1, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell

                ' Only one selection at a time, so handlers that read the selection never see a
                ' multi-cell range.
                fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single


                Dim i As Integer
                ' The loop starts at 1, so column 0 is never auto-sortable while every other
                ' column is.
                For i = 1 To fpS.ColumnCount - 1
                    fpS.Columns(i).AllowAutoSort = True
                Next

                ' The range runs from the 은행 column through the last column. It is shown only when
                ' xID is "DOCTOR" or "USER" and hidden for everyone else.
                If xID = "DOCTOR" Or xID = "USER" Then
                    fpS.Columns(fp유틸.pos("은행", True, True), fpS.Columns.Count - 1).Visible = True
                Else
                    fpS.Columns(fp유틸.pos("은행", True, True), fpS.Columns.Count - 1).Visible = False
                End If

                ' Set after the range above, so 거래처명 stays visible whatever the xID check did.
                fpS.Columns(fp유틸.pos("거래처명", True, True)).Visible = True
            End If

            고객은행등록()
            카드승인등록()


        End If
    End Sub

End Class
