Option Explicit On
Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must already refer to a spread before F그리드구성 runs, because F그리드구성 adds a new sheet to it and wraps
    ''' it in f2.
    ''' </summary>
    Private wld As New FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Builds both grids and then themes the screen. Each helper gets its field tables and its fp정의
    ''' call before any pos lookup against it. Headers are written next, then colours, and last the
    ''' column hiding, which reads the final ColumnCount.
    ''' </summary>
    Private Sub F그리드구성()
        'ILMASTER 화면정의
        f = New fp유틸(fp)
        ' Each row is one field with three entries. The first entry is the name that f.pos later
        ' looks up; the rows marked X- get no header text set in this method.
        f.spFIELD = New String(,) _
                          {{"유통사", "", ""}, _
                           {"상호", "", ""}, _
                           {"등록번호", "", ""}, _
                           {"X-거래처명", "", ""}, _
                           {"X-거래처코드", "", ""}, _
                           {"X-사업장", "", ""}, _
                           {"X-코드일련번호", "", ""}}
        ' Extension fields with two entries per row. Names here, such as 대리점코드, 사업자구분 and 관리담당자,
        ' are also valid keys for f.pos below.
        f.spEXTEND = New String(,) _
                          {{"대리점코드", "X-거래처관리NO"}, _
                           {"대표권자", ""}, _
                           {"업태", "X-업태"}, _
                           {"종목", "X-종목"}, _
                           {"사업자구분", "X-사업자구분"}, _
                           {"본사전화번호", ""}, _
                           {"영업팀전화번호", ""}, _
                           {"영업팀전화번호2", "X-영업팀전화번호2"}, _
                           {"영업팀FAX번호", "X-영업팀FAX번호"}, _
                           {"물류팀전화번호", ""}, _
                           {"물류팀전화번호2", ""}, _
                           {"물류팀FAX번호", "X-물류팀FAX번호"}, _
                           {"기타전화", "X-기타전화"}, _
                           {"본사팩스번호", ""}, _
                           {"우편번호", ""}, _
                           {"본사주소1", ""}, _
                           {"본사주소2", ""}, _
                           {"관리담당자", "X-관리담당자"}, _
                           {"기월차감잔액", "X-관리담당자"}, _
                           {"거래일자", "X-관리담당자"}, _
                           {"구조용액수", "X-관리담당자"}, _
                           {"납품점수등록", "X-관리담당자"}, _
                           {"전표마지막출력", "X-관리담당자"}, _
                           {"납품점수마지막적용", ""}, _
                           {"인터넷만료", ""}, _
                           {"메모", "X-관리담당자"}}
        ' Runs only after spFIELD and spEXTEND are both assigned. All f.pos calls that follow
        ' depend on it having run.
        f.fp정의(False, True)


        'sheet2
        Dim mySheet2 As New FarPoint.Win.Spread.SheetView()
        ' The sheet is added to wld before f2 wraps wld, so the helper sees a spread that already
        ' has this sheet.
        wld.Sheets.Add(mySheet2)

        f2 = New fp유틸(wld)
        ' Detail fields. Several rows take their second entry from config values; two rows have
        ' empty names, and f2.pos("") is later used to reach them.
        f2.spFIELD = New String(,) _
                          {{"거래일자", "", ""}, _
                           {"", "", ""}, _
                           {"", "", ""}, _
                           {"거래처", config.xxPICEA, ""}, _
                           {"적요", config.xxPICPR, ""}, _
                           {"품목", config.xxPICGUM, ""}, _
                           {"T-품목", config.xxPICGUM, ""}}
        ' An empty extension table, so f2 defines only the seven spFIELD columns.
        f2.spEXTEND = New String(,) _
                          {}
        f2.fp정의(False, True)

        Dim TMP As String()
        ' Clone makes a new array of the same length, so rewriting TMP(i) below leaves
        ' Initial.KARR unchanged. An empty KARR gives an empty item list.
        TMP = DirectCast(Initial.KARR.Clone, String())
        Dim i As Integer
        For i = 0 To Initial.KARR.Length - 1
            ' Each combo item becomes util.SUBS of the matching KARR entry, taken from position 4
            ' with a length of 10000000.
            TMP(i) = util.SUBS(Initial.KARR(i), 4, 10000000)
        Next
        m거래구분콤보.Items = TMP
        ' Typing one character jumps to the matching item. Editable False means the value must
        ' come from the list, and MaxDrop shows at most 10 items before scrolling.
        m거래구분콤보.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        m거래구분콤보.Editable = False
        m거래구분콤보.MaxDrop = 10

        ' Two header rows. Row 0 carries the master labels found through f, and row 1 carries the
        ' detail labels found through f2.
        fpS.ColumnHeaderRowCount = 2
        Dim sc As New SheetCorner
        fpS.SheetCornerStyle.CellType = sc

        ' Over button cells the pointer becomes the "no" cursor, and over ordinary cells it
        ' becomes a text I-beam.
        fp.SetCursor(FarPoint.Win.Spread.CursorType.Button, Cursors.No)
        fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.IBeam)

        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded

        ' With Both, the sheet scrolls while either scroll bar thumb is dragged, not only when it
        ' is released.
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        ' Clicks select whole rows, and a selection may cover one contiguous block of rows.
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Range

        ' Centres header row 0 from the 대리점코드 column to the column returned for the empty name.
        ' Row 1 is handled the same way from 거래일자 to the 지원근 lookup in f2.
        fpS.ColumnHeader.Cells.Get(0, f.pos("대리점코드", True, True), 0, f.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.ColumnHeader.Cells.Get(1, f2.pos("거래일자", True, True), 1, f2.pos("지원근", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        Dim nct As New FarPoint.Win.Spread.CellType.NumberCellType
        nct.DecimalPlaces = 0

        Dim nz As New FarPoint.Win.Spread.CellType.NumberCellType
        nz.DecimalPlaces = 0


        ' Every cell defaults to the shared text cell type unless a column sets its own.
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell

        fpS.RowHeaderColumnCount = 1
        ' The code column is fixed at 85 wide and cannot be dragged to a new size.
        fpS.Columns(f.pos("대리점코드", True, True)).Resizable = False
        fpS.Columns(f.pos("대리점코드", True, True)).Width = 85


        ' Makes the row-0 header at 사업자구분 one row high and two columns wide, so the label set next
        ' also covers the column to its right.
        fpS.AddColumnHeaderSpanCell(0, f.pos("사업자구분", True, True), 1, 2)
        fpS.ColumnHeader.Cells.Get(0, f.pos("사업자구분", True, True)).Text = "사업자구분"
        fpS.ColumnHeader.Cells.Get(0, f.pos("계좌번호", True, True)).Text = "계좌번호"
        fpS.ColumnHeader.Cells.Get(0, f.pos("전화번호", True, True)).Text = "전화번호"
        fpS.ColumnHeader.Cells.Get(0, f.pos("관리담당자", True, True)).Text = "관리담당자"


        ' The caption comes from config.SaName, so it follows the configured wording for this
        ' label.
        fpS.ColumnHeader.Cells.Get(0, f.pos("구분", True, True)).Text = config.SaName("사원구분")

        ' Only one header is relabelled, chosen by cfgFJUNINP5. Value 2 turns 배송일 into 배달일, value
        ' 3 turns 배송지 into 배달지, and value 5 turns 산출근거 into 배송비. Any other value, such as 0, 1 or
        ' 4, turns 배송올림 into 배송비.
        Select Case config.cfgFJUNINP5
            Case 2
                fpS.ColumnHeader.Cells.Get(0, f.pos("배송일", True, True)).Text = "배달일"

            Case 3
                fpS.ColumnHeader.Cells.Get(0, f.pos("배송지", True, True)).Text = "배달지"

            Case 5
                fpS.ColumnHeader.Cells.Get(0, f.pos("산출근거", True, True)).Text = "배송비"

            Case Else
                fpS.ColumnHeader.Cells.Get(0, f.pos("배송올림", True, True)).Text = "배송비"

        End Select

        ' Row-1 labels are written on fpS at column indexes taken from f2's field table.
        fpS.ColumnHeader.Cells.Get(1, f2.pos("거래일자", True, True)).Text = "거래일자"
        fpS.ColumnHeader.Cells.Get(1, f2.pos("", True, True)).Text = ""
        fpS.ColumnHeader.Cells.Get(1, f2.pos("", True, True)).Text = ""
        fpS.ColumnHeader.Cells.Get(1, f2.pos("거래처", True, True)).Text = "거래처"
        fpS.ColumnHeader.Cells.Get(1, f2.pos("적요", True, True)).Text = "적요"
        fpS.ColumnHeader.Cells.Get(1, f2.pos("품목", True, True)).Text = "품목"
        fpS.ColumnHeader.Cells.Get(1, f2.pos("T-품목", True, True)).Text = "T-품목"


        ' Row-header columns cannot be resized and use the configured Tahoma font from config.
        fpS.RowHeader.Columns.Default.Resizable = False
        fpS.RowHeader.Columns(0).Font = config.font타호마


        ' Rows keep a fixed height, and text sits vertically centred in each cell.
        fpS.Rows.Default.Resizable = False
        fpS.Rows.Default.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fp.Font = New Font("한컴 바탕", 9, FontStyle.Regular, GraphicsUnit.Point, 129)



        F스프레드콘트롤키무력화(fp)
        ' The master grid starts with no data rows; loading code adds rows later.
        fpS.RowCount = 0
        ' Theme choice. A cfgFCOLOR of 0 gives the black skin with fixed system and grey colours,
        ' and any other value gives the yellow skin with the configured background. In both
        ' branches the amount labels take the cell colour and their caption buttons take the
        ' header colours, so the totals panel matches the grid.
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            BackColor = SystemColors.Control


            lb거래처.BackColor = SystemColors.Control
            lb전일액.BackColor = Color.Gainsboro
            lb매출합계액.BackColor = Color.Gainsboro
            lb매출액.BackColor = Color.Gainsboro
            lb매출부가세액.BackColor = Color.Gainsboro
            lb발생액.BackColor = Color.Gainsboro
            lb매입합계액.BackColor = Color.Gainsboro
            lb매입액.BackColor = Color.Gainsboro
            lb경비액.BackColor = Color.Gainsboro
            lb입금액.BackColor = Color.Gainsboro
            lb출금액.BackColor = Color.Gainsboro
            lb금일액.BackColor = Color.Gainsboro
            lb매입부가세액.BackColor = Color.Gainsboro

            bt거래일자.BackColor = Color.Gray
            bt입력구분.BackColor = Color.Gray
            lb전일.BackColor = Color.Gray
            lb매출부가세.BackColor = Color.Gray
            lb매출합계.BackColor = Color.Gray
            lb매출.BackColor = Color.Gray
            lb발생.BackColor = Color.Gray
            lb매입부가세.BackColor = Color.Gray
            lb매입합계.BackColor = Color.Gray
            lb매입.BackColor = Color.Gray
            lb출금.BackColor = Color.Gray
            lb경비.BackColor = Color.Gray
            lb입금.BackColor = Color.Gray
            lb금일.BackColor = Color.Gray


            bt거래일자.ForeColor = Color.White
            bt입력구분.ForeColor = Color.White
            lb전일.ForeColor = Color.White
            lb매출부가세.ForeColor = Color.White
            lb매출합계.ForeColor = Color.White
            lb매출.ForeColor = Color.White
            lb발생.ForeColor = Color.White
            lb매입부가세.ForeColor = Color.White
            lb매입합계.ForeColor = Color.White
            lb매입.ForeColor = Color.White
            lb출금.ForeColor = Color.White
            lb경비.ForeColor = Color.White
            lb입금.ForeColor = Color.White
            lb금일.ForeColor = Color.White

            ' The search button is made transparent so the form colour shows through it in the
            ' black theme.
            bt검색.BackColor = Color.Transparent

        Else
            ' Only in the non-zero theme does the dealer label follow the configurable window
            ' background.
            lb거래처.BackColor = config.cfg가변창바탕색

            ' The amount labels copy YellowSkin's cell background, matching the data cells of the
            ' grid.
            lb전일액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb매출합계액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb매출액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb매출부가세액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb발생액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb매입합계액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb매입액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb경비액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb입금액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb출금액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb금일액.BackColor = util_Farpoint.YellowSkin.CellBackColor
            lb매입부가세액.BackColor = util_Farpoint.YellowSkin.CellBackColor

            ' Caption buttons copy YellowSkin's header back and fore colours, matching the grid's
            ' column headers.
            bt거래일자.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            bt입력구분.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb전일.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb매출부가세.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb매출합계.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb매출.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb발생.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb매입부가세.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb매입합계.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb매입.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb출금.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb경비.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb입금.BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            lb금일.BackColor = util_Farpoint.YellowSkin.HeaderBackColor

            bt거래일자.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            bt입력구분.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb전일.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb매출부가세.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb매출합계.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb매출.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb발생.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb매입부가세.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb매입합계.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb매입.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb출금.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb경비.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb입금.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor
            lb금일.ForeColor = util_Farpoint.YellowSkin.HeaderForeColor

            fpS.ActiveSkin = util_Farpoint.YellowSkin


            ' The form colour is set before it is read into t, so F버튼색상처리 receives the new colour,
            ' not the previous one.
            BackColor = config.cfg가변창바탕색
            Dim t As Color
            t = Me.BackColor
            ' These fifteen buttons are recoloured only in the non-zero theme. In the black theme
            ' they keep their current colours, except bt검색, which was made transparent above.
            util.F버튼색상처리(t, bt신규, bt불러오기, bt찾기, bt상호, bt검색, bt최근거래, bt기타, bt삭제, bt저장, bt종료, bt내일, bt다음달, bt어제, bt오늘, bt전월)
        End If

        ' The loop starts at 1, so column 0 is never hidden. When xTEST is False, every column at
        ' or after the 선급금 position is hidden. For example, with 선급금 at 20 and ColumnCount 30,
        ' columns 20 to 29 disappear. When xTEST is True, all columns stay visible.
        For i = 1 To fpS.ColumnCount - 1
            If config.xTEST = False Then
                If i >= f.pos("선급금", True, True) Then
                    fpS.Columns(i).Visible = False
                End If
            End If
        Next

    End Sub
End Class
