''' <summary>
''' Dialog that lists one customer's order rows from every yearly database and hands the ticked rows
''' back to the caller. Load restores the saved layout and then calls 구분설정. 구분설정 fills dt/dv and
''' passes them to 목록View (one grid row per order) or 건별View (one grid row per group). The OK
''' handler copies the ticked rows into al리턴 and closes with DialogResult.OK.
''' </summary>
Public Class GurHis2

#Region "			1. Windows Form 디자이너에서 생성한 코드"

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '여기에 InitializeComponent를 호출한 다음 초기화 코드를 추가하십시오.

    End Sub

#End Region

#Region "			2. Form Level 변수 정의"

    ''' <summary>
    ''' Filled only by the OK handler. Every entry is an eight-element String array, but the order
    ''' of the fields depends on whether 건별합산 was ticked, so the caller must read it with the same
    ''' mode in mind.
    ''' </summary>
    Public al리턴 As New ArrayList
    ''' <summary>
    ''' True sorts each yearly query newest first (주문일자 DESC, 코드 DESC). That also makes the first
    ''' row of dv the latest date, which the 최종일자만 filters rely on.
    ''' </summary>
    Public p역순 As Boolean = True

    ''' <summary>
    ''' These five values are only read here: s최종일자 by the 최종일자만 condition, p거래처/p대체거래처 as the
    ''' customer key, scONLY사원 by 선택사원만, and p관련사원 to pick the account column.
    ''' </summary>
    Private s최종일자 As String
    Private p거래처 As Integer
    Private p대체거래처 As Integer
    Private scONLY사원 As Integer
    Private p관련사원 As Integer
    ''' <summary>
    ''' Holds the 코드 cell of the last clicked row.
    ''' </summary>
    Private gFPT As Integer
    Dim isREAD As Boolean
    ''' <summary>
    ''' Set by EnterCell and read once by EditModeOn, which resets it to 0.
    ''' </summary>
    Private curCOL As Integer
    ''' <summary>
    ''' Fixed-width layout string as read at load. Closing rebuilds it and writes it back only when
    ''' it differs.
    ''' </summary>
    Private created As String = ""            '화면크기 및 설정 저장값
    ''' <summary>
    ''' Stays False while Load restores the checkboxes, so their CheckedChanged events do not start
    ''' a reload before the first query.
    ''' </summary>
    Private isLOADED As Boolean = False
    Dim dt As DataTable '--->데이타셋을 이용하는 경우
    Dim dv As DataView  '--> 데이타셋을 이용하는 경우
    ''' <summary>
    ''' Group table for 건별View, indexed (field, group). Slot 0 holds the customer code, 1 the mapped
    ''' type code, 2 the first dv index, 6 the account text, 8/9 the amount sums, 10 the row count,
    ''' 11 the 사원요약 text and 12 the grouping key.
    ''' </summary>
    Dim arrFPN(,) As Object

    ''' <summary>
    ''' Column map. Every cell access goes through ckey.pos(name, ...) rather than a fixed column
    ''' index, so columns can be reordered in spFIELD.
    ''' </summary>
    Dim ckey As fp유틸
    ' WORK values of util.fpSpread폰트 for the "FONT_PAY" layout: store the current layout, pick a font, apply the stored one.
    Private Const EXCUTE As String = "읽기"
    Private Const SELECT_FONT As String = "변경"
    Private Const CURRENT As String = "적용"
    Dim al목록 As New ArrayList
    Dim al합계 As New ArrayList
#End Region

#Region "			4.  폼 이벤트"
    ''' <summary>
    ''' Serializes the window bounds, each column width, the ten option flags and the row height.
    ''' The order and widths match what Load and setFP적용 parse back.
    ''' </summary>
    Private Sub GurHis2_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the normal state first means the saved size and position are the restored
        ' bounds, not the maximized ones.
        Me.WindowState = FormWindowState.Normal

        Dim ii As Integer
        Dim vinf As String = ""
        ' Field widths are 4, 4, 5, 5. Load reads them back at offsets 1, 5, 9 and 14, so changing
        ' a width here must be mirrored there.
        vinf = vinf + drSTR(Me.Height, 4)
        vinf = vinf + drSTR(Me.Width, 4)
        vinf = vinf + drSTR(Me.Top, 5)
        vinf = vinf + drSTR(Me.Left, 5)

        ' Each column takes three characters, starting at offset 19 of the string.
        For ii = 0 To lstItem.Columns.Count - 1
            vinf = vinf + drSTR(lstItem.Columns(ii).Width, 3)
        Next
        vinf = vinf + StrIF(ck견적내역.Checked, "T", "F") '견적서포함
        vinf = vinf + StrIF(ck발수주내역.Checked, "T", "F") '발수주포함
        vinf = vinf + StrIF(ck중복제외.Checked, "T", "F") '중복제외
        vinf = vinf + StrIF(ck입출금내역.Checked, "T", "F") '입출금포함
        vinf = vinf + StrIF(ck품명규격순.Checked, "T", "F")
        vinf = vinf + StrIF(ck같은계정만.Checked, "T", "F") '같은계정만
        vinf = vinf + StrIF(ck최종일자만.Checked, "T", "F") '최종일자만
        vinf = vinf + StrIF(ck대체거래처기준.Checked, "T", "F") '대체거래처기준
        vinf = vinf + StrIF(ck건별합산처리.Checked, "T", "F") '건별합산처리
        vinf = vinf + StrIF(ck선택사원만.Checked, "T", "F") '선택사원만

        ' The row height goes last, after the ten T/F flags.
        vinf = vinf + drSTR(lstItem.Rows.Default.Height, 3)

        ' Skips the cfg write when nothing changed since load.
        If created <> vinf Then
            Call cfg("GurR2 Created", vinf)
        End If
        ' Load passes CURRENT, the context menu passes SELECT_FONT, and closing passes EXCUTE for
        ' the same "FONT_PAY" key.
        Call fpSpread폰트(FpItem, lstItem, "FONT_PAY", EXCUTE)

    End Sub


    ''' <summary>
    ''' Applies the skin and colours, defines the columns through fp유틸, restores the layout and
    ''' options from "GurR2 Created", sets up the grid behaviour, and only then runs the first
    ''' query.
    ''' </summary>
    Private Sub GurHis2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objCellType As FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim stgSize As String

        If cfgFCOLOR = 0 Then
            lstItem.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            lstItem.ActiveSkin = YellowSkin
            Me.BackColor = cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, bt취소, bt확인)
        End If

        ckey = New fp유틸(FpItem)

        With ckey
            ' Each triple is a column name plus a picture format; the amount and quantity columns
            ' get formats. Later lookups by name must match these entries.
            .spFIELD = New String(,) {{"코드", "", ""}, {"사원", "", ""}, {"일시", "", ""}, {"구분", "", ""},
                                     {"계정과목", "", ""}, {"내역", "", ""}, {"주소", "", ""},
                                     {"수량", xxPICEA, ""}, {"단가", xxPICPR, ""},
                                     {"표준금액", xxPICGUM, ""}, {"배송금액", xxPICGUM, ""},
                                     {"key", "", ""}, {SaName(), "", ""}, {"주문번호", "", ""}}
        End With
        With ckey
            .spEXTEND = New String(,) {{"PANKE_SP", "Order By PANKE_SP"}}
        End With
        ' Must run before any ckey.pos call and before setFP적용, which iterates the resulting
        ' column count.
        ckey.fp정의(False, True)

        stgSize = "390;680; 80; 5; 5;      297;324;373;276;  93;237;228;209;   0;250;  73;  73;  73;  73;  73;  73; 250;   5;  10;   5;  10;  20;  20;   5;  20;  68"

        ' Falls back to the built-in default string when nothing is stored or the stored value is
        ' blank.
        created = CFGREAD("GurR2 Created", stgSize, "")
        If created.Trim = "" Then
            created = stgSize
        End If
        ' Offsets 9 and 14 give top and left, 5 gives width and 1 gives height, matching the order
        ' that Closing writes.
        F폼조정_독립(Me, CInt(drVAL(SUBS(created, 9, 5), True)), CInt(drVAL(SUBS(created, 14, 5), True)), CInt(drVAL(SUBS(created, 5, 4), True)), CInt(drVAL(SUBS(created, 1, 4), True)), False)

        ' Everything from offset 19 onward is the per-column part.
        setFP적용(SUBS(created, 19, 10000000))

        ' Column 1 becomes a two-state tick column that shows "☞" when ticked and nothing
        ' otherwise.
        objCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        objCellType.ThreeState = False
        objCellType.TextTrue = "☞"
        objCellType.TextFalse = ""

        FpItem.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpItem.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        lstItem.RowCount = 0
        lstItem.OperationMode = FarPoint.Win.Spread.OperationMode.Normal

        lstItem.DefaultStyle.Locked = True
        ' Every column is read-only except the one ckey resolves as "선택", so only the tick can be
        ' edited.
        lstItem.Columns(0, lstItem.ColumnCount - 1).Locked = True
        lstItem.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        lstItem.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        lstItem.Columns(2, lstItem.ColumnCount - 1).AllowAutoSort = True
        lstItem.Columns(1).CellType = objCellType
        lstItem.Columns(1).Width = 50

        lstItem.Columns(ckey.pos("선택", True, True)).Locked = False
        ' Width 1 keeps column 0 (코드) in the grid for lookups while making it practically
        ' invisible. Resizing is blocked up to the 코드 column.
        lstItem.Columns(0).Width = 1
        lstItem.Columns(0, ckey.pos("코드", True, True)).Resizable = False

        ' The first two columns stay visible while scrolling horizontally.
        lstItem.FrozenColumnCount = 2

        구분설정(0)
        ' From here on, ticking any option reloads the list.
        isLOADED = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Parses the column-width and options part of the layout string.
    ''' </summary>
    Private Sub setFP적용(ByVal s As String)
        Dim ii As Integer
        Dim intROW As Integer
        Dim curW As Integer

        For ii = 0 To lstItem.Columns.Count - 1
            ' Three characters per column. For example, with 7 columns, column 2 reads characters
            ' 7–9. A stored 0 or blank width becomes 50.
            curW = CInt(drVAL(SUBS(s, (ii * 3) + 1, 3), True))
            lstItem.Columns(ii).Width = IIf(curW = 0, 50, curW)
        Next

        Dim curp As Integer
        ' The flags start right after the widths: with 7 columns, curp is 21, so the ten flags sit
        ' at 22–31 and the row height at 32–34.
        curp = 3 * lstItem.Columns.Count

        ck견적내역.Checked = BooIF(SUBS(s, 1 + curp, 1) = "T", True, False)
        ck발수주내역.Checked = BooIF(SUBS(s, 2 + curp, 1) = "T", True, False)
        ck중복제외.Checked = BooIF(SUBS(s, 3 + curp, 1) = "T", True, False)
        ck입출금내역.Checked = BooIF(SUBS(s, 4 + curp, 1) = "T", True, False)
        ck품명규격순.Checked = BooIF(SUBS(s, 5 + curp, 1) = "T", True, False)
        ck같은계정만.Checked = BooIF(SUBS(s, 6 + curp, 1) = "T", True, False)
        ck최종일자만.Checked = BooIF(SUBS(s, 7 + curp, 1) = "T", True, False)
        ck대체거래처기준.Checked = BooIF(SUBS(s, 8 + curp, 1) = "T", True, False)
        ck건별합산처리.Checked = BooIF(SUBS(s, 9 + curp, 1) = "T", True, False)
        ck선택사원만.Checked = BooIF(SUBS(s, 10 + curp, 1) = "T", True, False)

        intROW = CInt(drVAL(SUBS(s, curp + 11, 3), True))

        ' Heights outside 11–99 are ignored, and the designer default stays.
        If intROW > 10 And intROW < 100 Then
            lstItem.Rows.Default.Height = intROW
            lstItem.ColumnHeader.Rows.Default.Height = intROW
        End If
        FpItem.ContextMenu = ContextMenu1

        Call fpSpread폰트(FpItem, lstItem, "FONT_PAY", CURRENT)

        ' Forced off after restoring, so the 입출금 filter text is always stripped from s1 regardless
        ' of the saved flag.
        ck입출금내역.Visible = False
        ck입출금내역.Checked = False
    End Sub

    ''' <summary>
    ''' Builds the filter fragments, queries the yearly databases into dt and renders the result. A
    ''' p역순타이틀 above 0 adds a 시트.구분 filter. Called with no argument, as the checkbox handler does,
    ''' there is no 구분 filter.
    ''' </summary>
    Private Sub 구분설정(Optional ByVal p역순타이틀 As Integer = 0)
        Me.Cursor = Cursors.WaitCursor

        Dim sqlDA As System.Data.OleDb.OleDbDataAdapter
        Dim MyConn As System.Data.OleDb.OleDbConnection

        Dim pk거래처 As Integer, iYEAR As Integer
        Dim s부가제외 As Boolean
        Dim s할인제외 As Boolean

        Dim s마감일자 As String
        ' Row cap: the stored "GurR2 TopCount" plus 1, times 1000. A stored 0 gives 1000 and a
        ' stored 2 gives 3000.
        Dim iTOPCND As Integer = CInt((cfg숫자("GurR2 TopCount", "0", "") + 1) * 1000)
        s마감일자 = ""

        Dim iY As Integer
        Dim sSQL As String
        Dim s1 As String = " "
        Dim s금액열 As String = ""
        Dim s주문내역 As String = ""

        ' The first passing ChkPass code among 50–59 sets the earliest 주문일자. Code 50 means no date
        ' limit. If none passes, the grid is cleared and nothing is queried.
        If ChkPass("658", 50, "") Then
            s마감일자 = ""

        ElseIf ChkPass("658", 51, "") Then
            s마감일자 = DrLEFT(DTOC(x서버시계.AddYears(-1), False, 0), 2) + "0101"

        ElseIf ChkPass("658", 52, "") Then
            s마감일자 = DrLEFT(DTOC(x서버시계.AddMonths(-1), False, 0), 2) + "0101"

        ElseIf ChkPass("658", 53, "") Then
            s마감일자 = DrLEFT(DTOC(x서버시계.AddMonths(-1), False, 0), 5) + "0101"

        ElseIf ChkPass("658", 54, "") Then
            s마감일자 = DTOC(x서버시계.AddDays(-31), False, 0)

        ElseIf ChkPass("658", 55, "") Then
            s마감일자 = DrLEFT(DTOC(x서버시계, False, 0), 5) + "0101"

        ElseIf ChkPass("658", 56, "") Then
            s마감일자 = DTOC(x서버시계.AddDays(-7), False, 0)

        ElseIf ChkPass("658", 57, "") Then
            s마감일자 = DTOC(x서버시계.AddDays(-3), False, 0)

        ElseIf ChkPass("658", 58, "") Then
            s마감일자 = DTOC(x서버시계.AddDays(-1), False, 0)

        ElseIf ChkPass("658", 59, "") Then
            s마감일자 = DTOC(x서버시계, False, 0)

        Else
            Call SIGN("마감일자의 범위가 잘못되었습니다!", 3)
            lstItem.RowCount = 0
            Exit Sub
        End If

        ' An empty s마감일자 adds no date condition.
        If s마감일자 <> "" Then
            s주문내역 = " and 주문일자>='" + s마감일자 + "'"
        End If

        s할인제외 = ChkPass("658", 71, "")
        s부가제외 = ChkPass("658", 72, "")
        ' 71 and 72 choose the amount columns that come before 시트.* in the SELECT list. Both set
        ' adds none, exactly one picks the matching expressions, and neither aborts the load with a
        ' message. s1 holds only the conditions added to the WHERE clause below.
        If (s할인제외 And s부가제외) Then
            s1 = " "
        ElseIf s할인제외 Then
            s금액열 = "( 표준금액) as  할인제외금액, " +
             "( 표준금액-할인금액) as  부가제외금액, "
        ElseIf s부가제외 Then
            s금액열 = "(부가제외금액+부가금액) as  할인제외금액, " +
                    " 부가제외금액, "
        Else
            Call SIGN("부가세/할인 제외 설정이 잘못되었습니다.|부가, 할인금액의 제외 등이 적절치 않습니다.", 2)
            lstItem.RowCount = 0
            Exit Sub
        End If

        ' STRT removes the given join text from s1 when the related option is off.
        If ck발수주내역.Checked = False Then
            s1 = STRT(s1, "On 주문.발주번호 = 발주.발주번호", "")
            s1 = STRT(s1, "On 주문.주문번호 = 출고.주문번호", "")
        End If

        If ck견적내역.Checked = False Then
            s1 = STRT(s1, "left outer join 견적 on 거래처.거래처코드 = 견적.거래처코드", "")
        End If

        If ck입출금내역.Checked = False Then
            s1 = STRT(s1, "Left Outer Join 메모 On 거래처.거래처코드 = 메모.거래처코드", "")
            s1 = STRT(s1, "(CONVERT(DATETIME, 메모.메모일자, 112) as MEMOdt) as MEMOdt, ", "")
        End If

        ' Appends the account condition: p관련사원 3 or 4 use 계정번호3/4, and any other value is appended
        ' as the column suffix, e.g. 2 gives 거래처.계정번호2.
        If ck같은계정만.Checked Then
            Select Case p관련사원
                Case 3
                    s1 = s1 + " and 주문.계정번호=거래처.계정번호3"
                Case 4
                    s1 = s1 + " and 주문.계정번호=거래처.계정번호4"
                Case Else
                    s1 = s1 + " and 주문.계정번호=거래처.계정번호" + CStr(p관련사원) + " "
            End Select
        End If

        If ck최종일자만.Checked Then
            s1 = s1 + " and 최종일자='" + s최종일자 + "'"
        End If

        ' One connection serves every yearly query and the title lookup, and it is closed after
        ' both.
        MyConn = New System.Data.OleDb.OleDbConnection(ConnStr)
        MyConn.Open()

        dt = New DataTable
        dv = New DataView(dt)
        dv.RowStateFilter = DataViewRowState.CurrentRows

        ' With 메모거래처기준 ticked, the query is keyed on p대체거래처 instead of p거래처. Either key matches
        ' both 시트.거래처코드 and 시트.대체거래처코드.
        pk거래처 = p거래처
        If ck대체거래처기준.Checked Then
            pk거래처 = p대체거래처
        End If

        ' Starts one year ahead when next year's EJDNEW_ database already appears in x전체테이블.
        iY = x서버시계.Year
        If StrASCAN(x전체테이블, "EJDNEW_" + cYY(iY + 1)) > -1 Then
            iY = iY + 1
        End If
        ' Walks the yearly databases backwards to svSTARTYEAR, appending every result into the
        ' same dt.
        For iYEAR = iY To svSTARTYEAR Step -1
            sSQL = "시트.*, 거래처.코드요약 as 사원요약, 거래처.이름하이픈 as 사원이름, 거래처.이름하이픈 as 거래처, 거래처.약칭 FROM EJDNEW_" + cYY(iYEAR) +
                    ".dbo.시트 시트 Left Outer Join 거래처 On 시트.거래처코드 = 거래처.거래처코드"
            ' Asks only for the rows still missing under the cap. For example, with a cap of 1000
            ' and 400 rows from the newest year, the next year's query uses Top 600.
            sSQL = "SELECT Top " + CStr(iTOPCND - dt.Rows.Count) + " " + s금액열 + sSQL
            ' s1 goes inside the WHERE group after "1=1", so an empty s1 still yields valid
            ' syntax.
            If p역순타이틀 > 0 Then
                sSQL = sSQL + " WHERE (1=1 " + s1 + ") AND (시트.거래처코드=" + CStr(pk거래처) + " OR 시트.대체거래처코드=" + CStr(pk거래처) + ") AND 시트.구분=" + CStr(p역순타이틀)
            Else
                sSQL = sSQL + " WHERE (1=1 " + s1 + ") AND (시트.거래처코드=" + CStr(pk거래처) + " OR 시트.대체거래처코드=" + CStr(pk거래처) + ")"
            End If
            sSQL = sSQL + s주문내역
            ' The employee filter applies only when the box is ticked and scONLY사원 is positive.
            If ck선택사원만.Checked And scONLY사원 > 0 Then
                sSQL = sSQL + " AND 시트.담당코드=" + CStr(scONLY사원)
            End If
            If (p역순) Then
                sSQL = sSQL + " Order By 시트.주문일자 DESC, 시트.코드 DESC"
            Else
                sSQL = sSQL + " Order By 시트.주문일자, 시트.코드"
            End If

            Try
                sqlDA = New System.Data.OleDb.OleDbDataAdapter(sSQL, MyConn)
                sqlDA.Fill(dt)

            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                MyConn.Close()
                Exit Sub
            End Try
            ' Stops once the cap is reached, so older years are not queried.
            If dt.Rows.Count >= iTOPCND Then
                Exit For
            End If
        Next

        ' Needs the connection still open because CUSTJAN_DATE receives MyConn, so this must come
        ' before Close.
        Me.Text =
        "※ 현재설정마감연도 : " & GuraeRead("DC_DateSTART1", pk거래처, True, False) & " : " & pk거래처 & " / " &
        GuraeRead("DC_DateSTART2", pk거래처, False, False) & " / " &
        TRA(CUSTJAN_DATE(MyConn, DTOC(x서버시계, False, 0), -1, pk거래처, 0, 0, False), xxPICGUM)
        MyConn.Close()

        ' An empty result clears the grid and returns here, before isREAD is set.
        If dv.Count = 0 Then
            lstItem.RowCount = 0
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        lstItem.RowCount = 0

        ' In summed mode, the 사원요약–사원이름 columns are styled black on white and locked. Otherwise
        ' they are blue on pale green and unlocked.
        If ck건별합산처리.Checked Then
            lstItem.ColumnHeader.Cells(0, ckey.pos("사원요약", True, True), 0, ckey.pos("사원이름", True, True)).ForeColor = Color.Black
            lstItem.Columns(ckey.pos("사원요약", True, True), ckey.pos("사원이름", True, True)).BackColor = Color.White
            lstItem.Columns(ckey.pos("사원요약", True, True), ckey.pos("사원이름", True, True)).Locked = True

            건별View()

        Else
            lstItem.ColumnHeader.Cells(0, ckey.pos("사원요약", True, True), 0, ckey.pos("사원이름", True, True)).ForeColor = Color.Blue
            lstItem.Columns(ckey.pos("사원요약", True, True), ckey.pos("사원이름", True, True)).BackColor = Color.PaleGreen
            lstItem.Columns(ckey.pos("사원요약", True, True), ckey.pos("사원이름", True, True)).Locked = False

            목록View()
        End If

        ' Selects and activates the first cell so keyboard use starts on row 0.
        If lstItem.RowCount > 0 Then
            lstItem.AddSelection(0, 0, 1, 1)
            lstItem.SetActiveCell(0, 0)
        End If

        isREAD = True
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs once, 10 ms after start, because it disables itself. KeyPreview is only switched on
    ''' here, so the form-level Esc and Enter handlers see keys from this point on.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        bt더미.Visible = False
        FpItem.Focus()

        Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' A modal form closed without setting DialogResult returns Cancel to the caller.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Esc closes the form. Keys.Right has an empty case, and VB cases do not fall through, so only
    ''' ProcessKey moves the active cell to column 0 of the current row.
    ''' </summary>
    Private Sub lstItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp
        Dim curROW As Integer
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()

            Case Keys.Right
            Case Keys.ProcessKey
                curROW = lstItem.ActiveRowIndex
                lstItem.SetActiveCell(curROW, 0)
                lstItem.AddSelection(curROW, 0, 1, 1)

        End Select
    End Sub

    ''' <summary>
    ''' The remembered column lets EditModeOn know which column started editing.
    ''' </summary>
    Private Sub fpItem_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpItem.EnterCell
        curCOL = e.Column
        FpItem.EditMode = True
    End Sub

    ''' <summary>
    ''' Right-click only moves the selection to the clicked row. A left click on column 1's header
    ''' sets every row to the opposite of row 0's tick: if row 0 is ticked, all rows are cleared.
    ''' </summary>
    Private Sub lstItem_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        If lstItem.RowCount = 0 Then Exit Sub
        Dim ii As Integer
        Dim bCHK As Boolean
        Dim G As Integer
        G = e.Row
        gFPT = lstItem.Cells(G, ckey.pos("코드", True, True)).Value

        If e.Button = Windows.Forms.MouseButtons.Right Then
            lstItem.SetActiveCell(G, 0)
            lstItem.AddSelection(G, 0, 1, 1)

        Else
            If lstItem.RowCount > 0 And e.ColumnHeader And e.Column = 1 Then

                bCHK = Not lstItem.Cells(0, 1).Value

                For ii = 0 To lstItem.RowCount - 1
                    lstItem.Cells(ii, 1).Value = bCHK
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entering edit in the 선택 or 현재 column also ticks column 1 of the active row and selects the
    ''' editor's whole text.
    ''' </summary>
    Private Sub lstItem_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpItem.EditModeOn
        If curCOL = ckey.pos("선택", True, True) Or curCOL = ckey.pos("현재", True, True) Then
            lstItem.Cells(lstItem.ActiveRowIndex, 1).Value = True
            Dim ctl1 As FarPoint.Win.Spread.CellType.GeneralEditor = FpItem.EditingControl
            ctl1.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.SelectAll
        End If
        curCOL = 0
    End Sub

    ''' <summary>
    ''' Runs for the OK button and for Enter through form_KeyDown. An empty grid closes with Cancel.
    ''' Otherwise every ticked row is added to al리턴 and the form closes with OK, even when no row
    ''' was ticked.
    ''' </summary>
    Private Sub lstItem_DbClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim G As Integer, j As Integer
        Dim ii As Integer = 0

        If lstItem.RowCount = 0 Then
            DialogResult = DialogResult.Cancel
            Close()
        Else
            For G = 0 To lstItem.RowCount - 1
                If lstItem.Cells(G, ckey.pos("선택", True, True)).Value = True Then
                    If ck건별합산처리.Checked Then
                        Dim r거래처 As String
                        Dim r거래처코드 As Integer
                        Dim sSQL As String

                        ' In summed mode, the 거래처 cell holds the group's 사원요약 text, which filters
                        ' 코드요약 below. Its first two characters also name the EJDNEW_ database.
                        r거래처 = lstItem.Cells(G, ckey.pos("거래처", True, True)).Text
                        r거래처코드 = CInt(drVAL(lstItem.Cells(G, ckey.pos("key", True, True)).Text, True))

                        Dim MyConn2 As New System.Data.OleDb.OleDbConnection(ConnStr)
                        Dim sqlDA2 As System.Data.OleDb.OleDbDataAdapter
                        Dim dt2 As DataTable

                        ' A "]" in the database part is doubled inside the brackets, and a quote
                        ' in the text is doubled inside the literal.
                        sSQL = "SELECT 거래처.이름하이픈 as 거래처, 거래처.약칭, 시트.거래처코드 as [key], 시트.주문일자, 시트.표준금액, 시트.배송금액, 시트.코드 FROM [EJDNEW_" +
                                Replace(DrLEFT(r거래처, 2), "]", "]]") + "].dbo.거래처 거래처 Inner Join 시트 On 거래처.거래처코드 = 시트.거래처코드 WHERE 거래처.코드요약='" +
                                Replace(r거래처, "'", "''") + "' AND 시트.거래처코드=" + CStr(r거래처코드) + " Order By 시트.주문일자"

                        ' The connection is never opened explicitly. Fill opens a closed
                        ' connection itself and closes it again.
                        sqlDA2 = New System.Data.OleDb.OleDbDataAdapter(sSQL, MyConn2)
                        dt2 = New DataTable
                        sqlDA2.Fill(dt2)

                        For j = 0 To dt2.Rows.Count - 1
                            Dim dr2 As DataRow = dt2.Rows(j)
                            ' Summed-mode entry order: 코드, 주문일자, 표준금액, 배송금액, 거래처, 약칭, an empty
                            ' string, key. One entry is added per underlying order, not per group.
                            al리턴.Add(New String() {CStr(dr2.Item("코드")), CStr(dr2.Item("주문일자")), CStr(dr2.Item("표준금액")), CStr(dr2.Item("배송금액")), CStr(dr2.Item("거래처")), CStr(dr2.Item("약칭")), "", CStr(dr2.Item("key"))})
                            dr2 = Nothing
                        Next
                    Else
                        ' List-mode entry order: 일시, 구분, 표준금액, 배송금액, 주문번호, 계정과목, the SaName()
                        ' column, key. The numeric fields pass through drVAL.
                        al리턴.Add(New String() {lstItem.Cells(G, ckey.pos("일시", True, True)).Value, drVAL(lstItem.Cells(G, ckey.pos("구분", True, True)).Value, True), drVAL(lstItem.Cells(G, ckey.pos("표준금액", True, True)).Value, True), drVAL(lstItem.Cells(G, ckey.pos("배송금액", True, True)).Value, True), drVAL(lstItem.Cells(G, ckey.pos("주문번호", True, True)).Value, True), lstItem.Cells(G, ckey.pos("계정과목", True, True)).Value, lstItem.Cells(G, ckey.pos(SaName(), True, True)).Value, lstItem.Cells(G, ckey.pos("key", True, True)).Value})
                    End If
                End If
            Next

            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every option box reloads through 구분설정 with its default argument, so the 구분 filter is
    ''' dropped.
    ''' </summary>
    Private Sub CKitem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck선택사원만.CheckedChanged, ck발수주내역.CheckedChanged, ck견적내역.CheckedChanged, ck중복제외.CheckedChanged, ck입출금내역.CheckedChanged, ck품명규격순.CheckedChanged, ck같은계정만.CheckedChanged, ck대체거래처기준.CheckedChanged, ck건별합산처리.CheckedChanged, ck최종일자만.CheckedChanged
        If isLOADED = False Then Exit Sub
        구분설정()
    End Sub

    ''' <summary>
    ''' Enter behaves like the OK button, but only after Timer1 has turned on KeyPreview.
    ''' </summary>
    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                lstItem_DbClick(sender, e)
        End Select
    End Sub

#End Region

#Region "			5. 사용자정의 함수"

#Region "건별View"
    ''' <summary>
    ''' Collapses the rows in dv into one grid row per 거래처 &amp; 약칭 key, with summed amounts, a row
    ''' count and a combined account text.
    ''' </summary>
    Private Sub 건별View()
        Dim curDT As String
        Dim ii As Integer
        Dim curchk As Boolean
        Dim iDV As Integer
        Dim curmax As Integer

        curchk = True
        ' The filter keeps only rows dated like dv's first row, which is the newest date when p역순
        ' is True.
        If ck최종일자만.Checked Then
            curDT = dv.Item(0).Item("주문일자")
            dv.RowFilter = "주문일자='" + curDT + "'"
        End If

        ' Resets the table to empty. GetUpperBound(1) is then -1, so the first search loop does
        ' not run.
        ReDim arrFPN(-1, -1)

        Dim G As Integer, c행 As Integer, mG As Integer
        Dim r주문 As DataRowView
        For G = 0 To dv.Count - 1
            r주문 = dv.Item(G)
            c행 = -1
            ' Linear search of slot 12 for this row's key. The first matching group wins.
            For ii = 0 To arrFPN.GetUpperBound(1)
                If arrFPN(12, ii) = r주문.Item("거래처") & r주문.Item("약칭") Then
                    c행 = ii
                    Exit For
                End If
            Next
            ' ReDim Preserve can only grow the last dimension, which is why groups run along the
            ' second index.
            If c행 = -1 Then
                ReDim Preserve arrFPN(12, curmax)
                c행 = curmax
                arrFPN(0, c행) = r주문.Item("거래처코드")
                arrFPN(11, c행) = r주문.Item("사원요약")
                arrFPN(12, c행) = r주문.Item("거래처") & r주문.Item("약칭")
                ' Mapped code: 99 becomes 15, 98 becomes 20 when 단가 is positive and 16 otherwise,
                ' and any other value is kept as is.
                Select Case CInt(r주문.Item("주문구분"))
                    Case 99 : arrFPN(1, c행) = 15
                    Case 98
                        If r주문.Item("단가") > 0 Then
                            arrFPN(1, c행) = 20
                        Else
                            arrFPN(1, c행) = 16
                        End If
                    Case Else : arrFPN(1, c행) = r주문.Item("주문구분")
                End Select
                arrFPN(2, c행) = G '첫번째
                arrFPN(6, c행) = r주문.Item("계정과목")
                arrFPN(8, c행) = 0
                arrFPN(9, c행) = 0
                arrFPN(10, c행) = 0
                curmax = curmax + 1
            End If
            ' A row whose 주문구분 equals its group's code in slot 1 adds to the sums in slots 8 and 9.
            ' Any other row is appended to slot 6 as text. For example, a group started by a 99 row
            ' gets code 15, so that row's own 99 goes to the text.
            If r주문.Item("주문구분") = arrFPN(1, c행) Then
                arrFPN(8, c행) = arrFPN(8, c행) + r주문.Item("표준금액")
                arrFPN(9, c행) = arrFPN(9, c행) + r주문.Item("배송금액")
            Else
                arrFPN(6, c행) = TRIM(arrFPN(6, c행)) + ", " + KSTR2(r주문.Item("주문구분"), 0) + " " + TRA(r주문.Item("표준금액"), xxPICGUM).Trim + r주문.Item("계정과목")
            End If
            ' Counts every row of the group, whether it was summed or appended as text.
            arrFPN(10, c행) = arrFPN(10, c행) + 1
            r주문 = Nothing
        Next
        lstItem.RowCount = 0

        ' One grid row per group, in the order the groups were first seen in dv.
        For ii = 0 To arrFPN.GetUpperBound(1)
            lstItem.RowCount = lstItem.RowCount + 1
            G = lstItem.RowCount - 1
            mG = arrFPN(0, ii)

            lstItem.Cells(G, ckey.pos("거래처", True, True)).Text = arrFPN(11, ii)
            lstItem.Cells(G, ckey.pos("key", True, True)).Value = mG
            lstItem.Cells(G, ckey.pos("구분", True, True)).Text = KSTR2(arrFPN(1, ii), 0)

            iDV = arrFPN(2, ii)
            Dim r As DataRowView = dv.Item(iDV)
            ' With 4 rows in a group, 일시 shows the first row's 계정과목 followed by " ~ 3건".
            If arrFPN(10, ii) > 1 Then
                lstItem.Cells(G, ckey.pos("일시", True, True)).Text = TRIM(NullToStr(r.Item("계정과목"))) + " ~ " + PSTR(arrFPN(10, ii) - 1) + "건"
            Else
                lstItem.Cells(G, ckey.pos("일시", True, True)).Text = NullToStr(r.Item("계정과목"))
            End If

            lstItem.Cells(G, ckey.pos("주소", True, True)).Text = NullToStr(r.Item("내역"))
            lstItem.Cells(G, ckey.pos("계정과목", True, True)).Text = arrFPN(6, ii)

            lstItem.Cells(G, ckey.pos(SaName(), True, True)).Text = NullToStr(r.Item("담당"))
            ' Uses the summed slots 8 and 9.
            lstItem.Cells(G, ckey.pos("표준금액", True, True)).Text = TRG(PANVAT(arrFPN(8, ii), arrFPN(9, ii)), xxTRGP1, xxTRGP11)
            lstItem.Cells(G, ckey.pos("배송금액", True, True)).Text = TRG(arrFPN(9, ii), xxTRGP2, xxTRGP21)

            lstItem.Cells(G, ckey.pos("key", True, True)).Text = r.Item("거래처코드")
            lstItem.Cells(G, ckey.pos("코드", True, True)).Text = NullToNum(r.Item("코드"))
            r = Nothing
        Next


    End Sub
#End Region
#Region "목록View()"
    ''' <summary>
    ''' Writes one grid row per dv row in dv order. It relies on 구분설정 having already cleared the
    ''' grid.
    ''' </summary>
    Private Sub 목록View()
        Dim s약칭 As String
        Dim i대체거래처 As Integer
        Dim curDT As String
        Dim i거래처 As Integer, G As Integer
        Dim curchk As Boolean
        Dim isFIRST As Boolean = True
        Dim iiii As Integer, Q거 As Integer, iROW As Integer, i주문 As Integer

        For G = 0 To dv.Count - 1
            curchk = True

            ' Rows dated differently from the first row are skipped.
            If ck최종일자만.Checked Then
                If isFIRST Then
                    curDT = dv.Item(G).Item("주문일자")
                    isFIRST = False
                ElseIf dv.Item(G).Item("주문일자") <> curDT Then
                    curchk = False
                End If
            End If
            If curchk Then
                ' Skips an order whose 주문번호 already appears in the grid's 주문번호 column, so the
                ' first occurrence in dv order is the one kept.
                If ck중복제외.Checked Then
                    iiii = dv.Item(G).Item("주문번호")
                    If FnumSCAN(FpItem, iiii, ckey.pos("주문번호", True, True)) > -1 Then curchk = False
                End If
            End If

            If curchk Then
                lstItem.RowCount = lstItem.RowCount + 1
                iROW = lstItem.RowCount - 1
                Dim r주문 As DataRowView = dv.Item(G)
                Q거 = r주문.Item("주문구분")
                iiii = r주문.Item("수량")
                i대체거래처 = r주문.Item("대체거래처코드")
                i거래처 = r주문.Item("거래처코드")
                s약칭 = r주문.Item("약칭")
                i주문 = r주문.Item("주문번호")
                lstItem.Cells(iROW, ckey.pos("일시", True, True)).Text = r주문.Item("주문일자")
                lstItem.Cells(iROW, ckey.pos("계정과목", True, True)).Text = r주문.Item("계정과목")
                lstItem.Cells(iROW, ckey.pos("구분", True, True)).Text = KSTR2(Q거, 0)
                ' Rows with a positive 수량 show item, detail, quantity and price.
                If iiii > 0 Then
                    lstItem.Cells(iROW, ckey.pos("내역", True, True)).Text = NullToStr(r주문.Item("품명규격"))
                    lstItem.Cells(iROW, ckey.pos("주소", True, True)).Text = NullToStr(r주문.Item("내역"))
                    lstItem.Cells(iROW, ckey.pos("수량", True, True)).Text = TRA(r주문.Item("수량"), xxPICEA)
                    lstItem.Cells(iROW, ckey.pos("단가", True, True)).Text = TRA(r주문.Item("단가"), xxPICPR)
                ElseIf i대체거래처 > 0 And i거래처 > 0 Then
                    If i대체거래처 <> p거래처 Then
                        lstItem.Cells(iROW, ckey.pos("내역", True, True)).Text = CStr(GuraeRead("약칭", i대체거래처, False, False))
                    Else
                        lstItem.Cells(iROW, ckey.pos("내역", True, True)).Text = CStr(GuraeRead("약칭", i거래처, False, False))
                    End If
                End If
                lstItem.Cells(iROW, ckey.pos("표준금액", True, True)).Text = TRG(PANVAT(r주문.Item("표준금액"), r주문.Item("부가금액")), xxTRGP1, xxTRGP11)
                lstItem.Cells(iROW, ckey.pos("배송금액", True, True)).Text = TRG(r주문.Item("배송금액"), xxTRGP2, xxTRGP21)
                lstItem.Cells(iROW, ckey.pos("key", True, True)).Text = r주문.Item("거래처코드")
                lstItem.Cells(iROW, ckey.pos(SaName(), True, True)).Text = NullToStr(r주문.Item("담당"))
                lstItem.Cells(iROW, ckey.pos("코드", True, True)).Text = r주문.Item("코드")
                lstItem.Cells(iROW, ckey.pos("주문번호", True, True)).Text = CStr(i주문)
                r주문 = Nothing
            End If
        Next

        ' Optional re-sort, ascending by 내역, then 주소, then 일시, then 코드.
        If ck품명규격순.Checked Then
            Dim arrSort(3) As FarPoint.Win.Spread.SortInfo
            arrSort(0) = New FarPoint.Win.Spread.SortInfo(ckey.pos("내역", True, True), True, System.Collections.Comparer.Default)
            arrSort(1) = New FarPoint.Win.Spread.SortInfo(ckey.pos("주소", True, True), True, System.Collections.Comparer.Default)
            arrSort(2) = New FarPoint.Win.Spread.SortInfo(ckey.pos("일시", True, True), True, System.Collections.Comparer.Default)
            arrSort(3) = New FarPoint.Win.Spread.SortInfo(ckey.pos("코드", True, True), True, System.Collections.Comparer.Default)
            lstItem.SortRows(0, lstItem.RowCount, arrSort)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Copies the resized row's height to the column header and to every other row, so all rows
    ''' keep one height.
    ''' </summary>
    Private Sub FpItem_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles FpItem.RowHeightChanged
        Dim ii As Integer
        Dim curROW As Integer = CInt(e.RowList(0).FirstRow)
        Dim curH As Integer
        With lstItem
            curH = CInt(.Rows(curROW).Height)
            lstItem.ColumnHeader.Rows(0).Height = curH
            For ii = 0 To lstItem.RowCount - 1
                If ii <> curROW Then
                    .Rows(ii).Height = curH
                End If
            Next
        End With
    End Sub
#End Region

#Region "폰트변경"
    ''' <summary>
    ''' Opens the font choice for the same "FONT_PAY" setting that Load applies and Closing stores.
    ''' </summary>
    Private Sub ctm폰트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm폰트.Click
        Call fpSpread폰트(FpItem, lstItem, "FONT_PAY", SELECT_FONT)
    End Sub
#End Region


End Class
