Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used as a flag in Load: when empty, the Excel button and the sales-slip group are shown;
    ''' when set, both are hidden and the link button gets other text.
    ''' </summary>
    Private aacp As String
    Private aacx As Boolean
    ''' <summary>
    ''' Set to Now in Load, so it holds the moment the screen was opened.
    ''' </summary>
    Private aadj As Date
    Private aadm As String
    Private aadn As String
    Private aado As String
    Private aadp As String
    Private aadq As String
    Private aadr As String
    Private aads As String
    Private aadt As String
    Private aadu As String
    Private aadv As String
    Private aadw As String
    Private aadx As String
    Private c읽은화면배치 As String
    Private c읽은은행선택 As String
    Private c읽은분할위치 As String
    Private c읽은사원코드 As String
    Private c입력유지설정 As String
    Private c읽은값 As String
    Private a입력유지() As String
    ''' <summary>
    ''' Helper for the main order grid fp; its field and extend arrays are also copied to the
    ''' deposit grid, so column indexes from aaef.pos are used on every grid.
    ''' </summary>
    Private aaef As fp유틸
    Private f가수금 As fp유틸
    Private f복사 As fp유틸
    Private c사원코드 As String
    Private c사원명 As String
    Private aaey As String
    Private aafg As String
    Private aafh As FarPoint.Win.Spread.CellType.CheckBoxCellType
    Private aafj As Boolean

#Region "FORM LOAD"
    ''' <summary>
    ''' Defines the three grids first, because every later column lookup goes through aaef.pos. Then
    ''' it applies rights and restores the saved settings. The fixed-employee block runs last, so it
    ''' overrides any employee that cfg사용자지정 loaded.
    ''' </summary>
    Private Sub J_CustTeltaDex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each failed check shows a message, closes the form and leaves this sub.
        If config.cfgFWORK_renbenor = 0 Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Close()
            Exit Sub
        End If
        If Not config.ChkPass("", 85, "") Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Close()
            Exit Sub
        End If

        aaef = New fp유틸(fp)
        ' Each row is a column name, a second value (config.xxPICGUM on the product and memo
        ' columns) and a third flag ("요" only on 거래처명), all read by fp유틸.fp정의.
        Dim FL(,) As String = { _
             {cfg유니크, "", ""}, _
             {"주문일시", "", ""}, _
             {"출고일시", "", ""}, _
             {"거래처명", "", "요"}, _
             {"대표제품명", config.xxPICGUM, ""}, _
             {"제품명", config.xxPICGUM, ""}, _
             {"제품번호", config.xxPICGUM, ""}, _
             {"배송번호", "", ""}, _
             {"오더번호", "", ""}, _
             {"주문고객번호", "", ""}, _
             {"주문자", "", ""}, _
             {"주문TEL", "", ""}, _
             {"주문HP", "", ""}, _
             {"배송지", "", ""}, _
             {"배송TEL", "", ""}, _
             {"배송HP", "", ""}, _
             {"배송SMS", "", ""}, _
             {"메모", config.xxPICGUM, ""}, _
             {"배송", "", ""}}
        aaef.spFIELD = FL

        ' Extra columns after the fields: four barcode/barcode-time pairs, then blank pairs.
        Dim EX(,) As String = { _
            {"바코드1", "바코드일시1"}, _
            {"바코드2", "바코드일시2"}, _
            {"바코드3", "바코드일시3"}, _
            {"바코드4", "바코드일시4"}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}, _
            {"", ""}}
        aaef.spEXTEND = EX
        aaef.fp정의(False, True)


        f복사 = New fp유틸(fpCopy)
        ' Same field list as the main grid, but given its own helper so it can take a different
        ' extend set.
        Dim FL복사(,) As String = { _
             {cfg유니크, "", ""}, _
             {"주문일시", "", ""}, _
             {"출고일시", "", ""}, _
             {"거래처명", "", "요"}, _
             {"대표제품명", config.xxPICGUM, ""}, _
             {"제품명", config.xxPICGUM, ""}, _
             {"제품번호", config.xxPICGUM, ""}, _
             {"배송번호", "", ""}, _
             {"오더번호", "", ""}, _
             {"주문고객번호", "", ""}, _
             {"주문자", "", ""}, _
             {"주문TEL", "", ""}, _
             {"주문HP", "", ""}, _
             {"배송지", "", ""}, _
             {"배송TEL", "", ""}, _
             {"배송HP", "", ""}, _
             {"배송SMS", "", ""}, _
             {"메모", config.xxPICGUM, ""}, _
             {"배송", "", ""}}
        f복사.spFIELD = FL복사
        ' A zero-length two-dimensional array, so the copy grid gets no barcode extension columns.
        Dim EX복사(-1, -1) As String
        f복사.spEXTEND = EX복사
        f복사.fp정의(False, True)


        f가수금 = New fp유틸(fp가수금)
        ' The deposit grid reuses the main grid's arrays by reference, so both grids have the same
        ' column layout and the same column count.
        f가수금.spFIELD = aaef.spFIELD
        f가수금.spEXTEND = aaef.spEXTEND
        f가수금.fp정의(False, True)

        fpS.Columns(aaef.pos(cfg유니크, True, True)).Visible = False
        fp가수금S.Columns(aaef.pos(cfg유니크, True, True)).Visible = False
        fpS.Columns(aaef.pos("", True, True)).CellType = aafh
        fpS.Columns(aaef.pos("", True, True)).HorizontalAlignment = CellHorizontalAlignment.Center
        fpS.Columns(aaef.pos("", True, True)).Locked = False

        fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fp가수금.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fp가수금S.ColumnHeader.Visible = False
        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.Locked = True
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Center
        fpS.ColumnHeader.Columns(1, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fpS.SelectionPolicy = SelectionPolicy.Single
        fpS.SelectionUnit = SelectionUnit.Row

        fp가수금S.Rows.Default.Resizable = False
        fp가수금S.DefaultStyle.Locked = True
        fp가수금S.DefaultStyle.CellType = util_Farpoint.TxtCell
        ' fpS.ColumnCount can bound this range because both grids were built from the same
        ' definitions.
        fp가수금S.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Left
        fp가수금S.ColumnHeader.Columns(0, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
        fp가수금S.OperationMode = OperationMode.RowMode
        fp가수금S.SelectionPolicy = SelectionPolicy.Single
        fp가수금S.SelectionUnit = SelectionUnit.Row

        ' Starts at 1, so column 0 cannot be auto-sorted; its header gets the checkbox cell type
        ' at the end of Load.
        For i As Integer = 1 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
            fp가수금S.Columns(i).AllowAutoSort = True
        Next


        ' For any login ID other than this one, every column from 출고 through the last column is
        ' hidden on both grids.
        If xID <> "21234567" Then
            fpS.Columns(aaef.pos("출고", True, True), fpS.Columns.Count - 1).Visible = False
            fp가수금S.Columns(aaef.pos("출고", True, True), fpS.Columns.Count - 1).Visible = False
        End If

        bt액셀출력.Visible = (aacp = "")
        gb매출전표작성.Visible = (aacp = "")
        If aacp <> "" Then bt전표연결.Text = "통장거래처에 적용하기"

        ' Selects the first entry of the deposit/withdrawal combo so that a later lookup has a
        ' value to use.
        cb입출금.SelectedIndex = 0
        aadj = Now

        ' The saved value is kept only if, compared as strings, it lies between the lower bound
        ' and today's date as formatted by DTOC4. An empty or out-of-range value becomes the
        ' fallback date.
        aaey = cfgRead("04050102_MAX_DATE", "", "").Trim
        aaey = StrIF(aaey >= "2017-06-08" And aaey <= DTOC4(Today, False), aaey, "2016-06-08")

        ' ASCAN returning -1 or less means cfgFITEMCODE is not one of the listed codes, and the
        ' spec box is then disabled.
        If ASCAN(New Integer() {4, 11, 17, 19, 21}, cfgFITEMCODE) <= -1 Then tb규격.Enabled = False

        ' Both grids start empty until a lookup is run.
        fpS.RowCount = 0
        fp가수금S.RowCount = 0

        lb조회일시.Text = ""
        lb안내.Text = ""

        lb거래처코드.Text = ""
        lb계정코드.Text = ""
        lb품목코드.Text = ""
        lb사원코드1.Text = ""

        lb통장내역안내.Visible = True

        aacx = True
        cfg거래처일괄포스팅List(False)

        ' Account registration needs the I4_엑셀처리 right.
        btn통장등록.Enabled = ChkPass("I4_엑셀처리", 88, "")

        ' The sender column is shown or hidden on all three grids together, depending on the
        ' Z4_송금정보보기 right.
        If ChkPass("Z4_송금정보보기", 92, "") = True Then
            fpS.Columns(aaef.pos("송금자", True, True)).Visible = True
            fp가수금S.Columns(aaef.pos("송금자", True, True)).Visible = True
            fpCopyS.Columns(aaef.pos("송금자", True, True)).Visible = True

        Else
            fpS.Columns(aaef.pos("송금자", True, True)).Visible = False
            fp가수금S.Columns(aaef.pos("송금자", True, True)).Visible = False
            fpCopyS.Columns(aaef.pos("송금자", True, True)).Visible = False

        End If


        ' Runs before cfg사용자지정, so the saved user settings are applied over whatever this setup
        ' produces.
        CFG_select()
        화면초기설정()

        dontDeleteResultTxt()
        dontSaveDB()
        cfg사용자지정()


        ' A fixed employee code is applied, and locks the employee picker, only if the
        ' alwaysFixSACode option is not 1. Otherwise the notFixSACode option decides whether the
        ' user may pick an employee.
        If x사원고정 > 0 And cfg숫자("alwaysFixSACode", "고정", "") <> 1 Then
            lb사원코드1.Text = x사원고정
            tb사원1.Text = SaRead("고정", x사원고정, False)
            c사원명 = tb사원1.Text
            c사원코드 = x사원고정
            tb사원1.Enabled = False
            btn사원찾기1.Enabled = False
            Panel6.BackColor = Color.WhiteSmoke

        Else
            If cfg숫자("notFixSACode", "비고정", "") <> 1 Then
                tb사원1.Enabled = True
                btn사원찾기1.Enabled = True
                Panel6.BackColor = Color.White
            Else
                tb사원1.Enabled = False
                btn사원찾기1.Enabled = False
                Panel6.BackColor = Color.WhiteSmoke


            End If

        End If


        ' Unlocked again after all the setup above, so the checkbox column stays editable.
        fpS.Columns(aaef.pos("", True, True)).Locked = False
        fpS.ColumnHeader.Columns(0, 0).CellType = aafh
        fp.ContextMenu = ctxMenu
        aacx = True
    End Sub

    ''' <summary>
    ''' Reads six saved strings whose keys are in aads–aadx. Any blank result falls back to the
    ''' matching default in aadm–aadr. Each string is then unpacked by fixed character positions.
    ''' </summary>
    Private Sub cfg사용자지정()


        c읽은화면배치 = cfgRead(aads, aadm, "")
        c읽은은행선택 = cfgRead(aadt, aadn, "")
        c읽은분할위치 = cfgRead(aadu, aado, "")
        c읽은사원코드 = cfgRead(aadv, aadp, "")
        aafg = cfgRead(aadw, aadq, "")
        c입력유지설정 = cfgRead(aadx, aadr, "")
        If c읽은화면배치.Trim = "" Then c읽은화면배치 = aadm
        If c읽은은행선택.Trim = "" Then c읽은은행선택 = aadn
        If c읽은분할위치.Trim = "" Then c읽은분할위치 = aado
        If c읽은사원코드.Trim = "" Then c읽은사원코드 = aadp
        If aafg.Trim = "" Then aafg = aadq
        If c입력유지설정.Trim = "" Then c입력유지설정 = aadr

        '화면크기조절 관련

        F폼조정_독립(Me, drVAL(SUBS(c읽은화면배치, 9, 5), True), _
                                    drVAL(SUBS(c읽은화면배치, 14, 5), True), _
                                    drVAL(SUBS(c읽은화면배치, 5, 4), True), _
                                    drVAL(SUBS(c읽은화면배치, 1, 4), True), False)

        '그리드 너비조절
        c읽은값 = SUBS(c읽은화면배치, 19, 10000000)
        ' If the saved string has nothing after character 18, the column widths come from the
        ' default layout instead.
        If c읽은값.Trim.Length = 0 Then c읽은값 = SUBS(aadm, 19, 10000000)
        For i As Integer = 0 To fpS.Columns.Count - 1
            ' Each column takes three characters. Column 2, for example, reads characters 7–9, so
            ' "085" gives 85. A value of zero or below gives 30.
            Dim aa너비 As Integer = drVAL(SUBS(c읽은값, i * 3 + 1, 3), True)
            fpS.Columns(i).Width = IIf(aa너비 <= 0, 30, aa너비)
            fp가수금S.Columns(i).Width = IIf(aa너비 <= 0, 30, aa너비)
        Next
        Dim aa번호 As String = SUBS(c읽은값, fpS.Columns.Count * 3 + 1, 10000000)


        '은행명 설정
        c읽은값 = c읽은은행선택
        Try
            ' The first three characters are the bank index. If the index is out of range, the
            ' exception is caught and the first bank is selected.
            cb은행명.SelectedIndex = drVAL(SUBS(c읽은값, 1, 3), True)
        Catch ex As Exception
            cb은행명.SelectedIndex = 0
        End Try

        '가려진후 남아있는 거래처/거래원장 너비조절
        c읽은값 = c읽은분할위치
        Try
            ' The divider position is stored the same way. If setting it fails, the default string
            ' aado is used instead.
            SplitContainer1.SplitterDistance = drVAL(SUBS(c읽은값, 1, 3), True)
        Catch ex As Exception
            SplitContainer1.SplitterDistance = aado
        End Try

        '기관에 따라 사원체크
        If x사원고정 = 0 And cfg숫자("alwaysFixSACode2", "고정2", "") <> 1 Then
            c읽은값 = c읽은사원코드
            Dim sacode As Integer = drVAL(c읽은값, True)
            ' A positive saved employee code is looked up with SaRead and shown. Zero, or a failed
            ' lookup, clears the employee.
            Try
                If drVAL(c읽은값, True) > 0 Then
                    c사원명 = SaRead("가상", drVAL(c읽은값, True), False)
                    c사원코드 = drVAL(c읽은값, True)
                    tb사원1.Text = c사원명
                    lb사원코드1.Text = c사원코드
                Else
                    c사원명 = ""
                    c사원코드 = 0
                End If

            Catch ex As Exception
                c사원명 = ""
                c사원코드 = 0
            End Try
        End If


        'dontDeleteCheck 기관종류
        a입력유지 = drSPLIT(c입력유지설정, "[!@#구분자#@!]", 5, 1000)

        '조회시작치 조절
        Try
            ' A value without "~" is kept as it was read, and aafj stays False. A value with "~"
            ' sets aafj and turns the keyword after "~" into a start date.
            If Not aafg.Contains("~") Then
                aafj = False


            Else
                aafj = True
                Dim alwaysFixDPList() As String = drSPLIT(aafg, "~", 2, 1000)
                aafg = alwaysFixDPList(1)
                If aafg = "TODAY" Then
                    ' TODAY uses the real date; the other keywords count back from x가상시계.
                    aafg = J_config.J_DTOC(Today, True, 0)
                ElseIf aafg = "1WEEK" Then
                    aafg = J_config.J_DTOC(x가상시계.AddDays(-7), True, 0)
                ElseIf aafg = "1MONTH" Then
                    aafg = J_config.J_DTOC(x가상시계.AddMonths(-1), True, 0)
                ElseIf aafg = "3MONTH" Then
                    aafg = J_config.J_DTOC(x가상시계.AddMonths(-3), True, 0)
                ElseIf aafg = "6MONTH" Then
                    aafg = J_config.J_DTOC(x가상시계.AddMonths(-6), True, 0)
                Else
                    ' Any unrecognised keyword means one year before x가상시계.
                    aafg = J_config.J_DTOC(x가상시계.AddYears(-1), True, 0)

                End If
            End If

        Catch ex As Exception
            ' If parsing fails, for example when nothing follows "~", the start value goes back to
            ' the default aadq.
            aafg = aadq

        End Try


    End Sub
#End Region


End Class
