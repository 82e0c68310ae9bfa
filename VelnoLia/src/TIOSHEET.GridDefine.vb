Imports FarPoint.Win.Spread
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Windows Form Designer에 필요합니다.
#End Region

    Public Sub fp정의()
        ' Each call builds a fresh fp유틸 over fp and replaces any helper already held in f, so
        ' every later f.pos lookup goes through this new instance.
        f = New fp유틸(fp)
        Dim pCorner As SheetCorner
        ' A cfgFWORK of 38 selects a 12-row field table whose first six rows are all "[없슴]". Any
        ' other value selects a table that fills the first three rows ([품목], [원단], [지판]) and puts
        ' [도면] at row 4 instead of row 6.
        If config.cfgFWORK = 38 Then
            ' Each row is {label, config picture value, ""}. Only [도면], [제반], [일반] and 메시지: carry
            ' a config value here.
            f.spFIELD = New String(,) { _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}, _
                {"[도면]", config.xxPICEA, ""}, _
                {"[제반]", config.xxPICPR, ""}, _
                {"[일반]", config.xxPICGUM, ""}, _
                {"메시지:", config.xxPICGUM, ""}, _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}}
        Else
            f.spFIELD = New String(,) { _
                {"[품목]", "", ""}, _
                {"[원단]", "", ""}, _
                {"[지판]", "", ""}, _
                {"[없슴]", "", ""}, _
                {"[도면]", config.xxPICEA, ""}, _
                {"[없슴]", "", ""}, _
                {"[제반]", config.xxPICPR, ""}, _
                {"[일반]", config.xxPICGUM, ""}, _
                {"메시지:", config.xxPICGUM, ""}, _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}, _
                {"[없슴]", "", ""}}
        End If
        ' Twenty-four {name, flag} pairs whose flag is "[없슴]", "[예]", "[부분]" or empty. For
        ' example, 문자메시지, 도면 and 제반 are "[예]" and 생산현황 is "[부분]".
        f.spEXTEND = New String(,) { _
            {"발주금액", "[없슴]"}, _
            {"외주금액", ""}, _
            {"외주건수", ""}, _
            {"비고설명", "[없슴]"}, _
            {"비고일반", "[없슴]"}, _
            {"제품비고1", "[없슴]"}, _
            {"제품비고2", "[없슴]"}, _
            {"문자메시지", "[예]"}, _
            {"발주", "[없슴]"}, _
            {"입고", "[없슴]"}, _
            {"사진", ""}, _
            {"조립", "[없슴]"}, _
            {"A/S이력", "[없슴]"}, _
            {"출고이력", "[없슴]"}, _
            {"라벨출력", ""}, _
            {"금형현황조회", ""}, _
            {"외주작업류", "[없슴]"}, _
            {"제작중", "[없슴]"}, _
            {"작업진행율", "[없슴]"}, _
            {"도면", "[예]"}, _
            {"제반", "[예]"}, _
            {"생산현황", "[부분]"}, _
            {"품목설명", "[없슴]"}, _
            {"급여구간", "[없슴]"}}
        ' f.fp정의 runs only after both f.spFIELD and f.spEXTEND have been assigned above.
        f.fp정의(False, True)

        pCorner = New SheetCorner
        fpS.SheetCornerStyle.CellType = pCorner

        ' Hovering a column border shows the No cursor, a row border shows Help, and ordinary
        ' cells show the IBeam.
        fp.SetCursor(FarPoint.Win.Spread.CursorType.ColumnResize, Cursors.No)
        fp.SetCursor(CursorType.RowResize, Cursors.Help)
        fp.SetCursor(CursorType.Normal, Cursors.IBeam)

        ' The sheet scrolls while the scroll-bar thumb is being dragged, in both directions.
        fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        ' The range runs from column 0 to ColumnCount - 1 as counted at this point, so columns
        ' added later keep their own header alignment.
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Center
        ' The first two columns stay fixed while the rest scroll horizontally.
        fpS.FrozenColumnCount = 2

        fpS.RowHeader.Rows.Default.Resizable = True
        fpS.RowHeader.Columns.Default.Resizable = True
        fpS.ColumnHeader.Rows.Default.Resizable = True
        fpS.Rows.Default.Resizable = True
        fpS.Rows.Default.VerticalAlignment = CellVerticalAlignment.Center
        ' MultiRange lets the user hold several separate cell ranges selected at once.
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        F스프레드콘트롤키무력화(fp)

        ' The row count comes from m라인증가수.
        fpS.RowCount = m라인증가수
        ' Columns(from, to) hides every column from 물류코드 through the last one.
        fpS.Columns(f.pos("물류코드", True, True), fpS.ColumnCount - 1).Visible = False
        ' This runs after the range hide above, so 출고처코드 is visible exactly when cfgFJUNINP17 is 3
        ' or more, even if it lies inside that hidden range.
        fpS.Columns(f.pos("출고처코드", True, True)).Visible = config.cfgFJUNINP17 >= 3
        ' Both colours are read before ActiveSkin is assigned below, so c첫행배경 and c둘째행배경 hold row 0's
        ' and row 1's column-1 colours from before the skin is applied.
        c첫행배경 = fpS.Cells(0, 1).BackColor
        c둘째행배경 = fpS.Cells(1, 1).BackColor
        ' A cfgFCOLOR of 0 gives the gray theme with BlackSkin. Any other value uses YellowSkin
        ' and the configured background colour.
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
            lb거래처비고.BackColor = SystemColors.Control

            ' Value labels get a light Gainsboro background. The title controls below, declared as
            ' Buttons despite their lb prefix, get Gray with white text.
            lb전잔액값.BackColor = Color.Gainsboro
            lb출고액값.BackColor = Color.Gainsboro
            lb부가세값.BackColor = Color.Gainsboro
            lb합계금액값.BackColor = Color.Gainsboro
            lb입금액값.BackColor = Color.Gainsboro
            lb잔액값.BackColor = Color.Gainsboro

            lb전화.BackColor = Color.Gainsboro
            lb주소.BackColor = Color.Gainsboro
            lb거래처비고.BackColor = Color.Gainsboro

            lb전잔액.BackColor = Color.Gray
            lb출고액.BackColor = Color.Gray
            lb부가세.BackColor = Color.Gray
            lb합계금.BackColor = Color.Gray
            lb입금액.BackColor = Color.Gray
            lb잔액.BackColor = Color.Gray

            lb전화제목.BackColor = Color.Gray
            lb주소제목.BackColor = Color.Gray
            bt거래처비고제목.BackColor = Color.Gray

            lb전잔액.ForeColor = Color.White
            lb출고액.ForeColor = Color.White
            lb부가세.ForeColor = Color.White
            lb합계금.ForeColor = Color.White
            lb입금액.ForeColor = Color.White
            lb잔액.ForeColor = Color.White

            lb전화제목.ForeColor = Color.White
            lb주소제목.ForeColor = Color.White
            bt거래처비고제목.ForeColor = Color.White

            ToolStrip1.BackColor = SystemColors.Control
            bt품목.BackColor = SystemColors.Control
            Panel2.BackColor = SystemColors.Control

        Else
            ' Titles take the skin's header colours and value labels take its cell colour, so the
            ' panel matches the grid's look.
            lb전화제목.BackColor = YellowSkin.HeaderBackColor
            lb주소제목.BackColor = YellowSkin.HeaderBackColor
            bt거래처비고제목.BackColor = YellowSkin.HeaderBackColor
            lb전잔액.BackColor = YellowSkin.HeaderBackColor
            lb출고액.BackColor = YellowSkin.HeaderBackColor
            lb부가세.BackColor = YellowSkin.HeaderBackColor
            lb합계금.BackColor = YellowSkin.HeaderBackColor
            lb입금액.BackColor = YellowSkin.HeaderBackColor
            lb잔액.BackColor = YellowSkin.HeaderBackColor

            lb전화제목.ForeColor = YellowSkin.HeaderForeColor
            lb주소제목.ForeColor = YellowSkin.HeaderForeColor
            bt거래처비고제목.ForeColor = YellowSkin.HeaderForeColor
            lb전잔액.ForeColor = YellowSkin.HeaderForeColor
            lb출고액.ForeColor = YellowSkin.HeaderForeColor
            lb부가세.ForeColor = YellowSkin.HeaderForeColor
            lb합계금.ForeColor = YellowSkin.HeaderForeColor
            lb입금액.ForeColor = YellowSkin.HeaderForeColor
            lb잔액.ForeColor = YellowSkin.HeaderForeColor

            lb거래처비고.BackColor = YellowSkin.CellBackColor

            lb전잔액값.BackColor = YellowSkin.CellBackColor
            lb출고액값.BackColor = YellowSkin.CellBackColor
            lb부가세값.BackColor = YellowSkin.CellBackColor
            lb합계금액값.BackColor = YellowSkin.CellBackColor
            lb입금액값.BackColor = YellowSkin.CellBackColor
            lb잔액값.BackColor = YellowSkin.CellBackColor


            fpS.ActiveSkin = YellowSkin
            ' The form background comes from config.cfg가변창바탕색, and this colour is then passed on
            ' to the toolstrip and F버튼색상처리.
            Me.BackColor = config.cfg가변창바탕색

            ToolStrip1.BackColor = config.cfg가변창바탕색
            F버튼색상처리(Me.BackColor, bt신규, bt불러오기, bt찾기, bt상호, bt지판, bt사원, bt주문찾기, bt품목, bt비고1, bt비고2, bt상세설명, bt내일, bt다음달, bt어제, bt오늘, bt전월)
        End If


        ' This block runs after both branches, so in the gray theme lb전화 and lb주소 end up with
        ' SystemColors.Control instead of the Gainsboro set earlier.
        lb상호.BackColor = Me.BackColor
        lb사원.BackColor = Me.BackColor
        lb지판.BackColor = Me.BackColor

        lb전화.BackColor = Me.BackColor
        lb주소.BackColor = Me.BackColor
    End Sub
    Private c첫행배경 As Color
    Private c둘째행배경 As Color
    ''' <summary>
    ''' Returns False without a dialog when the active row's text is "삭제", or when the text is
    ''' non-empty and 이관류 is outside {1, 3, 19, 22, 98, 99}. Otherwise it loads a LOT_seek and opens
    ''' the dialog when the text is empty or has no exact match, returning the dialog's did연속작업. On
    ''' an exact match it reaches End Function and returns False, the Boolean default.
    ''' </summary>
    Private Function LOT_seek입력_가능() As Boolean
        Dim p품명규격 As String
        With fpS
            Dim pRowIndex As Integer = .ActiveRowIndex
            ' The cell value is converted implicitly to Integer so it can be searched for in the
            ' list at the ElseIf.
            Dim p이관류 As Integer = .Cells(pRowIndex, f.pos("이관류", True, True)).Value
            p품명규격 = .Cells(pRowIndex, f.pos("품명규격", True, True)).Text.Trim
            ' The "삭제" text is handled by clearing LOT and overwriting 품명규격 with a message, and
            ' mUpdate is marked as changed.
            If p품명규격 = "삭제" Then
                mUpdate = True
                .Cells(pRowIndex, f.pos("LOT", True, True)).Text = ""
                .Cells(pRowIndex, f.pos("품명규격", True, True)).Text = "[*]수정코드는 입력안됩니다.합계하단 파일줄 처리[*]"
                Return False
            ElseIf ((p품명규격.Length > 0) And (ASCAN({1, 3, 19, 22, 98, 99}, p이관류) = -1)) Then
                Return False
            End If
        End With
        Dim pLOT As New LOT_seek(Me)
        pLOT.fp정의()
        ' F읽기 runs after fp정의 on the same instance, before the exact-match test.
        pLOT.F읽기()
        ' The dialog is a second, new LOT_seek rather than the one read above. It is shown
        ' modally, so the return waits for it to close.
        Dim p검색창 As Boolean = (p품명규격.Length = 0) OrElse (pLOT.is완전일치검색(p품명규격) = False)
        pLOT.Dispose()
        If p검색창 Then
            Using pDlg As New LOT_seek(Me)
                pDlg.ShowDialog()
                Return pDlg.did연속작업
            End Using
        End If
    End Function
End Class
