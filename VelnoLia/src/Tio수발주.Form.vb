Option Strict Off
Option Explicit On 

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing
Imports FarPoint.Win

''' <summary>
''' Modal picker: the caller sets mCust, mJi, mKind and mCustName, shows the dialog, then reads back
''' m주문번호, m주문일자, m비고1, m비고2, mJunNo and m쿼리Autokey.
''' </summary>
Public Class Tio수발주
	Inherits System.Windows.Forms.Form
	
	'-----주문정보 변수------------------------------------
	Public mCust As Integer
	''' <summary>
	''' mKind chooses the 종류 filter and units in Tio수발주_Activated; when it is 13, every query drops
	''' the mCust/mJi filter. mJunNo is parsed from the active row's 입고번호 cell on 선택.
	''' </summary>
	Public mKind, mJunNo As Integer
	''' <summary>
	''' Comma-joined 선택 cell texts of the ticked detail rows, wrapped in parentheses, for example
	''' "(101,102) ". It is empty when nothing is ticked.
	''' </summary>
	Public m쿼리Autokey As String
	''' <summary>
	''' Tracks the active master row's 주문번호 cell, because F세부내역 overwrites it each time a row is
	''' shown, not only when 선택 is pressed.
	''' </summary>
	Public m주문번호 As String
	Public m납품예정일 As String
	Public m주문일자 As String
	Public mDate As String
	Public m비고1 As String
	Public m비고2 As String
	Public mCustName As String
    ''' <summary>
    ''' Company filter applied together with mCust in every query except the mKind 13 ones.
    ''' </summary>
    Public mJi As Integer
	'----------------------------------------------------------


	'----기타 조건변수-------------------------------------
	Public sql계정조건 As String      '[진열027]같은 특정 매입처용
    '----------------------------------------------------------



	'----------품목검색을 위한 품목정보 입력변수-------------------
    Dim mLoading As Boolean
    '------------------------------------------------------------------
	
	'------------콤보박스 그리드별 변환-----------
	Dim mS금액 As String
    ''' <summary>
    ''' 종류 value used in the master query: 21 for the mKind list in Activated, otherwise 13.
    ''' </summary>
    Dim mS수량 As Integer
	''' <summary>
	''' Prefixes put in front of the detail column headers, for example "(k)현재고" or "(EA)현재고".
	''' </summary>
	Dim mS수량단위, mS금액단위 As String
	'-------------------주문DB----------------------------------
	Dim rs주문, rs주문S As System.Data.DataTable
	''' <summary>
	''' Layout string last read from config. The form writes a new one on close only when it
	''' differs, which avoids needless writes.
	''' </summary>
	Dim m화면설정 As String
    Dim PF설정 As String
    Dim mCFG As String
    ''' <summary>
    ''' Part of m화면설정 starting at character 19: panel height, column widths, sort index and the
    ''' recalc flag, parsed by F화면정리.
    ''' </summary>
    Dim mS화면 As String
	''' <summary>
	''' Column helpers for the two grids. Their pos calls map a header name to the column index that
	''' every cell access here depends on.
	''' </summary>
	Dim fpU As fp유틸
    Dim fp세부U As fp유틸

    ''' <summary>
    ''' Saves the layout as fixed-width fields in the order F화면정리 and Activated read them back:
    ''' height(4) width(4) top(5) left(5) panel(3), then 3 characters per master column and per
    ''' detail column, then the sort index(2) and the Y/N recalc flag.
    ''' </summary>
    Private Sub Tio수발주_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim s As String

        ' Restoring the window first makes the saved Height/Width/Top/Left those of the normal
        ' window, not the maximized or minimized bounds.
        Me.WindowState = FormWindowState.Normal
        s = ""
        s = s & drSTR(Me.Height, 4)
        s = s & drSTR(Me.Width, 4)
        s = s & drSTR(Me.Top, 5)
        s = s & drSTR(Me.Left, 5)
        s = s & drSTR(Me.Panel1.Height, 3)
        Dim i As Integer
        For i = 0 To FpS.Columns.Count - 1
            s = s & drSTR(FpS.Columns(i).Width, 3)
        Next
        For i = 0 To Fp세부S.Columns.Count - 1
            s = s & drSTR(Fp세부S.Columns(i).Width, 3)
        Next
        s = s & STRZERO(cb정렬.SelectedIndex, 2)
        s = s & StrIF(ck단가재계산.Checked = True, "Y", "N")

        If m화면설정 <> s Then cfg(PF설정, s)

    End Sub

    ''' <summary>
    ''' Builds both grids, restores the saved layout, loads the order headers and lines in two
    ''' queries, filters them into the master grid and opens the first order's detail. When no order
    ''' qualifies, the dialog closes at once with OK and empty outputs.
    ''' </summary>
    Private Sub Tio수발주_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If mLoading Then Exit Sub
        KeyPreview = True
        ' Shared modal-window counter; Tio수발주_Closing decrements it.
        x모달창카운트 = x모달창카운트 + 1
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Text = mCustName & " 발주화면도움창"

        ' mS금액 is the same in both branches. Only the 종류 value and the header unit prefixes differ
        ' by mKind.
        If ASCAN(New Integer() {1, 3, 17, 22, 13}, mKind) > -1 Then
            mS금액 = FCKpurPicEA
            mS수량 = 21
            mS수량단위 = "(k)"
            mS금액단위 = "k"
        Else
            mS금액 = FCKpurPicEA
            mS수량 = 13
            mS수량단위 = "(EA)"
            mS금액단위 = ""
        End If
        ' Setting the DataSource can raise SelectedIndexChanged. The handler ignores it because
        ' mLoading is still False here.
        cb정렬.DataSource = New String() {"매입처순", "역주문순"}

        fpU = New fp유틸(Fp)
        fpU.spFIELD = New String(,) {{"주문번호", "", ""}, _
                                       {"주문일자", "", ""}, _
                                       {"입고일", "", ""}, _
                                       {"입고번호", "", ""}, _
                                       {"순번", "", ""}, _
                                       {"매입처ItemUID", "", ""}, _
                                       {"매출처", "", ""}, _
                                       {"매입처품명", "", ""}, _
                                       {"수량", "", ""}, _
                                       {"단위", "", ""}, _
                                       {SaName("45"), "", ""}}
        fpU.spEXTEND = New String(,) {}
        fpU.Fp정의()

        '세부내역
        fp세부U = New fp유틸(Fp세부)
        ' Entries that share the header 수량 are told apart by their third element, so later code
        ' addresses them as "수량(*)", "수량(입고)", "수량(주문)" and, through spEXTEND, "수량(현재고)".
        fp세부U.spFIELD = New String(,) {{"선택", "", ""}, _
                        {"품명", "", ""}, _
                        {"규격", "", ""}, _
                        {"매입처품명", "", ""}, _
                        {"매입처ItemUID", "", ""}, _
                        {"매입처규격", "", ""}, _
                        {"매입처UnitUID", "", ""}, _
                        {"입고단위", "", ""}, _
                        {"입수", xxPICEA, ""}, _
                        {"수량", xxPICEA, "(*)"}, _
                        {"수량", xxPICEA, "(입고)"}, _
                        {"수량", xxPICEA, "(주문)"}, _
                        {"금액", xxPICPR, ""}, _
                        {"원산지", "", ""}, _
                        {"상품바코드", "", ""}, _
                        {SaName("46"), "", ""}}
        fp세부U.spEXTEND = New String(,) {{"수량", "(현재고)"}}
        fp세부U.Fp정의()

        Dim objCheck As New CheckBoxCellType

        objCheck.ThreeState = False
        objCheck.TextTrue = "[구분]"
        objCheck.TextFalse = ""
        ' The 선택 column is a two-state checkbox. It is unlocked here although the whole sheet is
        ' locked further down, so only the ticks can be edited.
        Fp세부S.Columns(fp세부U.pos("선택")).CellType = objCheck
        Fp세부S.Columns(fp세부U.pos("선택")).Locked = False

        Fp세부S.Columns(fp세부U.pos("입수")).Width = 50

        ' A stored string shorter than the default mCFG is replaced by the default, so the
        ' fixed-position SUBS reads below never run past the end.
        m화면설정 = cfgRead(PF설정, mCFG, "")
        If m화면설정.Length < mCFG.Length Then m화면설정 = mCFG

        ' Arguments are top (chars 9-13), left (14-18), width (5-8) and height (1-4). For a string
        ' starting "03170991", height is 317 and width is 991.
        F폼조정_독립(Me, drVAL(SUBS(m화면설정, 9, 5)), drVAL(SUBS(m화면설정, 14, 5)), drVAL(SUBS(m화면설정, 5, 4)), drVAL(SUBS(m화면설정, 1, 4)))

        mS화면 = SUBS(m화면설정, 19, 10000000)

        F화면정리()

        With Fp
            .VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End With

        FpS.Rows.Default.Resizable = False
        ' cfgFCOLOR 0 keeps the system colours; any other value switches both sheets to
        ' YellowSkin, the configured background and recoloured buttons.
        If cfgFCOLOR = 0 Then
            FpS.ActiveSkin = BlackSkin
            Fp세부S.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            FpS.ActiveSkin = YellowSkin
            Fp세부S.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, New Button() {bt선택, bt취소})
        End If


        FpS.RowHeader.Visible = True
        FpS.RowCount = 0
        FpS.Protect = True
        FpS.OperationMode = OperationMode.SingleSelect
        ' The extra SaName("45") column stays visible only when F특수업종(24) is True.
        If F특수업종(24) = False Then
            FpS.Columns(fpU.pos(SaName("45"))).Visible = False
        End If

        '-----------세부내역 Layout ------------------------
        With Fp세부
            .VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            .ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End With
        Fp세부S.Rows.Default.Resizable = False

        Fp세부S.Columns(0).BackColor = System.Drawing.Color.LightCyan
        If cfgFCOLOR = 0 Then
            Fp세부S.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Fp세부S.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If
        Fp세부S.RowHeader.Visible = True
        Fp세부S.RowCount = 0
        Fp세부S.Protect = True
        Fp세부S.OperationMode = OperationMode.Normal
        ' All detail cells default to locked. The 선택 column was unlocked before this point, so it
        ' stays editable.
        Fp세부S.DefaultStyle.Locked = True
        Fp세부S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Fp세부S.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        If F특수업종(24) = False Then
            Fp세부S.Columns(fp세부U.pos(SaName("46"))).Visible = False
        End If

        ' Header texts are rebuilt from the unit prefixes chosen above, so the same columns read
        ' "(k)…" or "(EA)…" depending on mKind.
        Fp세부S.ColumnHeader.Cells(0, fp세부U.pos("수량(현재고)")).Text = mS수량단위 & "현재고"
        Fp세부S.ColumnHeader.Cells(0, fp세부U.pos("수량(*)")).Text = mS수량단위 & "단위(P)"
        Fp세부S.ColumnHeader.Cells(0, fp세부U.pos("수량(주문)")).Text = mS금액단위 & "주문"
        Fp세부S.ColumnHeader.Cells(0, fp세부U.pos("수량(입고)")).Text = mS수량단위 & "단위(P)"
        Fp세부S.ColumnHeader.Cells(0, fp세부U.pos("수량")).Text = mS금액단위 & "입고"
        Fp세부S.ColumnHeader.Cells(0, fp세부U.pos("금액")).Text = "입고" & mS금액단위 & "금액"

        Dim t2 As New OleDb.OleDbConnection(ConnStr)
        Dim t3 As System.Data.OleDb.OleDbDataAdapter
        Dim nCounter As Integer, ssql As String
        t2.Open()


        ' Lower bound for 주문번호 taken from the config counter. A stored value of 5 gives (5+1)*1000
        ' = 6000, so only orders numbered above 6000 are listed.
        nCounter = CInt((cfg숫자("holder", "autokey") + 1) * 1000)

        ' The mKind 13 query lists every order of 종류 mS수량. The other branch also limits to this
        ' customer and mJi. Both group to one row per order and sort by 주문번호.
        If mKind = 13 Then
            ssql = "SELECT 주문번호,주문일,입고번호,입고일, 확정, YES확정, NO확정,차량번호A,비고1,비고2,입고지," & _
                "TIME(입고예정),매출처,확정1,확정2,입고예정,단위,매출처ID,입고일, 주문번호 AS Autokey" & _
                " FROM 매입입고 WHERE 주문번호 > " & nCounter & " AND 종류 = " & mS수량 & "  GROUP BY 주문번호,주문일,입고번호,입고일, 확정, " & _
                "YES확정, NO확정,차량번호A,비고1,비고2,입고지,TIME(입고예정),매출처,확정1,확정2,입고예정,단위,매출처ID  ORDER BY 주문번호 "
        Else
            ssql = "SELECT 주문번호,주문일,입고번호,입고일, 확정, YES확정, NO확정,차량번호A,비고1,비고2,입고지," & _
                "TIME(입고예정),매출처,확정1,확정2,입고예정,단위,매출처ID,입고일, 주문번호 AS Autokey" & _
                " FROM 매입입고 WHERE 주문번호 > " & nCounter & " AND 종류 = " & mS수량 & " AND 매출처id = " & mCust & " AND 업체 = " & mJi & "  GROUP BY 주문번호,주문일,입고번호,입고일, 확정, " & _
                "YES확정, NO확정,차량번호A,비고1,비고2,입고지,TIME(입고예정),매출처,확정1,확정2,입고예정,단위,매출처ID  ORDER BY 주문번호 "
        End If


        t3 = New System.Data.OleDb.OleDbDataAdapter(ssql, t2)
        rs주문 = New System.Data.DataTable
        t3.Fill(rs주문)
        ' Second query: one row per Autokey and supplier item, with END_CHK from the 확정 flags.
        ' F데이터변환처리 looks up master rows in it by Autokey.
        If mKind = 13 Then
            ssql = "SELECT Autokey AS 주문번호, 매입처item AS 매입처ItemUID, " & _
          "MAX(IIf(입고일<>''," & _
          "IIf(확정='Y',1, IIf( IsNull(YES확정)=True,1, 0)) + " & _
          "IIf(확정1='Y',1, IIf( IsNull(YES확정1)=True,1, 0)) + " & _
          "IIf(확정2='Y',1, IIf( IsNull(YES확정2)=True,1, 0)) " & _
         ",0)) END_CHK" & _
        " FROM 매입입고 WHERE AutoKey > " & mS금액 & " AND 종류 = 13  " & _
        "  group by Autokey, 매입처품명 " & _
             ", 매입처ItemUID" & _
            ", 매입처규격 " & _
            ", 매입처UnitUID " & _
              ", 매입처checked"
        Else
            ssql = "SELECT Autokey AS 주문번호, 매입처item AS 매입처ItemUID, " & _
          "MAX(IIf(입고일<>''," & _
          "IIf(확정='Y',1, IIf( IsNull(YES확정)=True,1, 0)) + " & _
          "IIf(확정1='Y',1, IIf( IsNull(YES확정1)=True,1, 0)) + " & _
          "IIf(확정2='Y',1, IIf( IsNull(YES확정2)=True,1, 0)) " & _
         ",0)) END_CHK" & _
        " FROM 매입입고 WHERE AutoKey > " & mS금액 & " AND 매출처id = " & mCust & " AND 업체 = " & mJi & " " & _
        "  group by Autokey, 매입처품명 " & _
             ", 매입처ItemUID" & _
            ", 매입처규격 " & _
            ", 매입처UnitUID " & _
              ", 매입처checked"
        End If
        t3 = New System.Data.OleDb.OleDbDataAdapter(ssql, t2)
        rs주문S = New System.Data.DataTable
        t3.Fill(rs주문S)
        ' The sort on 주문번호 (the aliased Autokey) is required for DefaultView.Find in F데이터변환처리.
        rs주문S.DefaultView.Sort = "주문번호"
        t2.Close()

        F데이터변환처리()

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' Sorting is enabled only now that rows exist. The direct call applies the order that
        ' F화면정리 restored.
        mLoading = True

        cb정렬_SelectedIndexChanged(eventSender, eventArgs)

        If FpS.RowCount = 0 Then
            m주문번호 = ""
            m주문일자 = ""
            m비고1 = ""
            m비고2 = ""
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' Selects and activates the first row so that keyboard navigation and 선택 start from a
            ' defined row.
            FpS.AddSelection(0, 0, 1, 1)
            FpS.SetActiveCell(0, 0)
            F세부내역(0)
        End If


    End Sub

    ''' <summary>
    ''' Applies the saved layout tail mS화면: panel height in characters 1-3, then 3 characters per
    ''' master column, per detail column, the 2-digit sort index and the recalc flag. With n master
    ''' columns, the detail widths start at character 3n+1 of the remainder.
    ''' </summary>
    Private Sub F화면정리()
        '초기화에 사용함
        Dim stmp As String
        Dim ns, nc, nValue As Integer

        stmp = mS화면

        Panel1.Height = drVAL(SUBS(mS화면, 1, 3))
        stmp = SUBS(stmp, 4, 10000000)

        '-------------견적정보 Layout ------------------------
        For nc = 0 To FpS.Columns.Count - 1
            nValue = drVAL(SUBS(stmp, nc * 3 + 1, 3))
            ' A missing or zero width becomes 2 for master columns and 20 for detail columns, so a
            ' short string leaves every column visible.
            FpS.Columns(nc).Width = IIf(nValue = 0, 2, nValue)
        Next nc
        '-------------세부정보 Layout ------------------------
        stmp = SUBS(stmp, FpS.Columns.Count * 3 + 1, 10000000)
        For nc = 0 To Fp세부S.Columns.Count - 1
            nValue = drVAL(SUBS(stmp, nc * 3 + 1, 3))
            Fp세부S.Columns(nc).Width = IIf(nValue = 0, 20, nValue)
        Next nc

        stmp = SUBS(stmp, Fp세부S.Columns.Count * 3 + 1, 10000000)
        '정렬
        ns = drVAL(SUBS(stmp, 1, 2))
        ' Only indexes 0 and 1 exist in the combo. A bad or missing value falls back to 0.
        If ns < 0 Or ns > cb정렬.Items.Count - 1 Then
            cb정렬.SelectedIndex = 0
        Else
            cb정렬.SelectedIndex = ns
        End If
        '상세정보표시(기본값) 단가재계산(N)
        ck단가재계산.Checked = booIF(SUBS(stmp, 3, 1) = "Y")

    End Sub

    ''' <summary>
    ''' Rebuilds the master grid from the already loaded tables without querying again. Rows are
    ''' packed to the top, and the row count is trimmed to the rows actually written.
    ''' </summary>
    Private Sub F데이터변환처리()
        Dim s주문 As String
        Dim i As Integer
        Dim d As String, dd As String
        Dim nFind As Integer, nUsedCount As Integer


        FpS.RowCount = 0
        FpS.RowCount = rs주문.Rows.Count
        nUsedCount = -1

        For i = 0 To rs주문.Rows.Count - 1
            With rs주문.Rows(i)
                d = NullToStr(.Item("입고번호"))
                dd = NullToStr(.Item("주문번호"))
                s주문 = SUBS(dd, 1, 8)
                nFind = 0
                If ck완료주문표시.Checked = False Then
                    ' A row is kept when its 입고번호 value is found among the Autokeys of rs주문S. Any
                    ' hit becomes 999 so that the test below reads nFind > 0.
                    nFind = rs주문S.DefaultView.Find(d)
                    If nFind > -1 Then nFind = 999
                Else
                    ' With the checkbox ticked, every loaded row is shown regardless of the
                    ' lookup.
                    nFind = 1
                End If

                If nFind > 0 Then
                    nUsedCount = nUsedCount + 1
                    ' The 주문번호 cell receives the 입고번호 value, and the 입고번호 cell receives YEAR4 of
                    ' the first 8 characters of 주문번호. Later code reads these cells by those names.
                    FpS.Cells(nUsedCount, fpU.pos("주문번호")).Text = d
                    FpS.Cells(nUsedCount, fpU.pos("주문일자")).Text = NullToStr(.Item("주문일"))
                    FpS.Cells(nUsedCount, fpU.pos("입고일")).Text = CStr(.Item("입고일"))
                    FpS.Cells(nUsedCount, fpU.pos("입고번호")).Text = YEAR4(s주문)
                    FpS.Cells(nUsedCount, fpU.pos("순번")).Text = NullToStr(.Item("TIME(입고예정)"))

                    FpS.Cells(nUsedCount, fpU.pos("매입처ItemUID")).Text = CStr(.Item("매입처ItemUID"))
                    FpS.Cells(nUsedCount, fpU.pos("매출처")).Text = KSTR2(CInt(.Item("매출처ID")), 0)
                    FpS.Cells(nUsedCount, fpU.pos("매입처품명")).Text = NullToStr(.Item("매입처품명"))
                    FpS.Cells(nUsedCount, fpU.pos("수량")).Text = NullToStr(.Item("수량"))
                    FpS.Cells(nUsedCount, fpU.pos("단위")).Text = NullToStr(.Item("단위"))

                    FpS.Cells(nUsedCount, fpU.pos(SaName("45"))).Text = NullToStr(.Item(SaName(46)))

                End If
            End With
        Next

        ' For example, 10 loaded rows with 3 kept leave nUsedCount at 2, and the grid at 3 rows.
        FpS.RowCount = nUsedCount + 1

        ' Refreshes the detail for the first row. F세부내역 returns at once when the list is empty and
        ' the grid is enabled.
        F세부내역(0)

    End Sub

    ''' <summary>
    ''' Copies the active master row into the public outputs and collects the ticked detail rows.
    ''' The dialog always closes with OK, so callers must test m쿼리Autokey or m주문번호 for emptiness.
    ''' </summary>
    Private Sub bt선택_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt선택.Click
        m쿼리Autokey = ""
        If FpS.RowCount = 0 Then
            m주문번호 = ""
            m주문일자 = ""
            m비고1 = ""
            m비고2 = ""
            mJunNo = 0
        Else
            Dim i As Integer
            With FpS
                Dim nR As Integer
                nR = .ActiveRowIndex

                m주문번호 = .Cells(nR, fpU.pos("주문번호")).Text
                m주문일자 = .Cells(nR, fpU.pos("주문일자")).Text
                m비고1 = .Cells(nR, fpU.pos("입고번호")).Text
                m비고2 = .Cells(nR, fpU.pos("순번")).Text
                mJunNo = drVAL(.Cells(nR, fpU.pos("입고번호")).Text)

            End With
            With Fp세부S
                For i = 0 To .RowCount - 1

                    ' Column 0 holds the checkbox values, the same column that the header click in
                    ' Fp세부_CellClick toggles.
                    If Fp세부S.Cells(i, 0).Value = True Then        'Autokey==체크박스첵크
                        m쿼리Autokey = m쿼리Autokey & Fp세부S.Cells(i, fp세부U.pos("선택")).Text & ","
                    End If
                Next

            End With

            If m쿼리Autokey = "" Then
                m주문번호 = ""
                m주문일자 = ""
                m비고1 = ""
                m비고2 = ""
                mJunNo = 0
                ' Nothing ticked clears the outputs and shows a warning, but the OK result below
                ' still closes the dialog.
                SIGN("선택된 자료가 없습니다!!!", 2)
            Else
                ' Drops the trailing comma and wraps the list: "101,102," becomes "(101,102) ".
                m쿼리Autokey = "(" & drLEFT(m쿼리Autokey, m쿼리Autokey.Length - 1) & ") "
            End If
        End If
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Clears the order outputs before returning Cancel. mJunNo and m쿼리Autokey keep their values.
    ''' </summary>
    Private Sub bt취소_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt취소.Click
        m주문번호 = ""
        m주문일자 = ""
        m비고1 = ""
        m비고2 = ""

        DialogResult = System.Windows.Forms.DialogResult.Cancel


    End Sub

    Private Sub Fp_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellDoubleClick
        bt선택_Click(eventSender, eventArgs)
    End Sub

    Private Sub Fp_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp
        Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Down, Keys.Up
                ' Moving the row with the arrow keys reloads the detail for the new active row.
                F세부내역(FpS.ActiveRowIndex)  '((Keys.Up / Down 이용시만 고객검색))
            Case Keys.Enter
                bt선택_Click(eventSender, eventArgs)
            Case Keys.Escape
                eventArgs.Handled = True
                bt취소_Click(eventSender, eventArgs)
        End Select
    End Sub

    Private Sub Fp세부_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Fp세부.KeyUp
        Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode
        Select Case KeyCode
            Case Keys.Escape
                eventArgs.Handled = True
                bt취소_Click(eventSender, eventArgs)
        End Select
    End Sub

    Private Sub ck완료주문표시_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ck완료주문표시.CheckedChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        F데이터변환처리()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub Fp_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        F세부내역(FpS.ActiveRowIndex)
    End Sub

    ''' <summary>
    ''' Queries the lines of the given master row's order into the detail grid, ticks every line and
    ''' fills the stock column. The nRow parameter is reused as the loop index once the order number
    ''' has been read.
    ''' </summary>
    Sub F세부내역(ByVal nRow As Integer)
        Dim s입고번호 As String
        Dim ss As String
        Dim nVal111 As System.Decimal


        ' Returns with an empty list or no active row (-1). When the grid is disabled, the guard
        ' is skipped.
        If Fp.Enabled = True AndAlso (nRow = -1 Or FpS.RowCount = 0) Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        FpS.AddSelection(nRow, 0, 1, 1)

        s입고번호 = FpS.Cells(nRow, fpU.pos("주문번호")).Text
        m주문번호 = s입고번호


        Dim t2 As New OleDb.OleDbConnection(ConnStr)
        Dim t3 As System.Data.OleDb.OleDbDataAdapter, rs세부내역 As System.Data.DataTable, rs세부내역S As System.Data.DataTable
        Dim rs매장재고 As System.Data.DataTable = Nothing

        ' mKind 13 loads the order's lines for every customer. Otherwise they are limited to mCust
        ' and mJi. Lines come newest Id first.
        If mKind = 13 Then    '업체구분자_영업소공통 업체는 전지점 주문을 불러들인다
            ss = "SELECT 주문번호 AS 입력값, 매입처ItemUID, 매입처품명, 품명, 규격, 매입처규격,매입처UnitUID, 단위 AS 입고단위, 수량, 수량 AS 입고수량, 확정수량, text(''), 수량, 주문메모, " & mS금액 & _
               ", 입수, 매입처단가, 매입처토탈, 원산지, 입고지시" & _
                " FROM 매입입고 WHERE 주문번호 = " & s입고번호 & " AND 종류 = 13 ORDER BY Id DESC"
        Else
            ss = "SELECT 주문번호 AS 입력값, 매입처ItemUID, 매입처품명, 품명, 규격, 매입처규격,매입처UnitUID, 단위 AS 입고단위, 수량, 수량 AS 입고수량, 확정수량, text(''), 수량, 주문메모, " & mS금액 & _
               ", 입수, 매입처단가, 매입처토탈, 원산지, 입고지시" & _
                " FROM 매입입고 WHERE 주문번호 = " & s입고번호 & " AND 매출처id = " & mCust & " AND 업체 = " & mJi & " ORDER BY Id DESC"
        End If

        t2.Open()
        t3 = New OleDb.OleDbDataAdapter(ss, t2)
        rs세부내역 = New System.Data.DataTable
        t3.Fill(rs세부내역)


        '세부(지점) 현재고, 시중단가 조회
        rs세부내역S = New System.Data.DataTable
        ' Stock is looked up only when svFJEGO is 0. Otherwise the stock column shows the line's
        ' 입수.
        If svFJEGO = 0 Then

            If mKind = 22 Then
                ' Branch stock: previous-month stock plus summed 입고 minus summed 금액, with nulls as
                ' 0. For example, 10 + 5 - 3 = 12 for an item of this customer in the current
                ' year-month.
                t3 = New OleDb.OleDbDataAdapter("SELECT a.item as item, yyyymm, 전월재고 + IIf(IsNull(입고_계),0,입고_계) - IIf(IsNull(금액_계),0,금액_계) as 현재고 FROM 백화점 a left outer join ( select item, sum(입고) as 입고_계, sum(금액) as 금액_계 from 백화점_지점 group by item) b on a.item = b.item WHERE yyyymm = '" & cYY(x가상시계.Year) & "' and 백화점 = " & mCust.ToString & " ", t2)
                rs매장재고 = New System.Data.DataTable
                t3.Fill(rs매장재고)
                Dim 지점재고 As New C매장재고(rs매장재고)
                지점재고.F지점현재고산출(t2, mCust.ToString)

                ' The sort on item is needed for the DefaultView.Find by 입력값 further down.
                rs매장재고.DefaultView.Sort = "item"
                Fp세부S.ColumnHeader.Cells(0, fp세부U.pos("수량(현재고)")).Text = "(개별관리: " & mCustName & "번 ) 현재고"

            Else

                ' Constructed for its side effects on rs세부내역S, which the line loop then searches
                ' for 현재고.
                Dim 본사재고 As New C본사재고(t2, rs세부내역S, rs세부내역, "입고")

            End If
        End If


        t2.Close()


        Fp세부S.RowCount = 0
        Fp세부S.RowCount = rs세부내역.Rows.Count

        '세부

        For nRow = 0 To rs세부내역.Rows.Count - 1
            With rs세부내역.Rows(nRow)

                ' Every line starts ticked, so 선택 returns all lines unless the user unticks some.
                Fp세부S.Cells(nRow, fp세부U.pos("선택")).Value = True
                Fp세부S.Cells(nRow, fp세부U.pos("품명")).Text = NullToStr(.Item("품명"))
                Fp세부S.Cells(nRow, fp세부U.pos("규격")).Text = NullToStr(.Item("규격"))
                Fp세부S.Cells(nRow, fp세부U.pos("매입처품명")).Text = NullToStr(.Item("매입처품명"))
                Fp세부S.Cells(nRow, fp세부U.pos("매입처ItemUID")).Text = NullToStr(.Item("매입처ItemUID"))
                Fp세부S.Cells(nRow, fp세부U.pos("매입처규격")).Text = NullToStr(.Item("매입처규격"))
                Fp세부S.Cells(nRow, fp세부U.pos("매입처UnitUID")).Text = NullToStr(.Item("매입처UnitUID"))
                Fp세부S.Cells(nRow, fp세부U.pos("입고단위")).Text = NullToStr(.Item("입고단위"))
                Fp세부S.Cells(nRow, fp세부U.pos("입수")).Text = TRA(NullToNum(.Item("입수")), xxPICEA)
                Fp세부S.Cells(nRow, fp세부U.pos("수량(*)")).Text = TRA(NullToNum(.Item("수량")), xxPICEA)
                Fp세부S.Cells(nRow, fp세부U.pos("수량(입고)")).Text = TRA(NullToNum(.Item("수량")), xxPICEA)

                Fp세부S.Cells(nRow, fp세부U.pos("금액")).Text = TRA(NullToNum(.Item("매입처단가")), xxPICPR)
                Fp세부S.Cells(nRow, fp세부U.pos("원산지")).Text = NullToStr(.Item("원산지"))
                Fp세부S.Cells(nRow, fp세부U.pos("상품바코드")).Text = NullToStr(.Item("입고지시"))
                '주문수량에 현재고

                Fp세부S.Cells(nRow, fp세부U.pos(SaName("46"))).Text = NullToStr(.Item(SaName(46)))


                '지점/본사 재고
                nVal111 = .Item("입수")
                ' On a failed lookup, mKind 22 shows 0, while the other path keeps the line's 입수
                ' value set just above.
                If svFJEGO = 0 Then

                    Dim BIN As Integer
                    Dim nValue As Integer
                    nValue = CInt(NullToNum(.Item("입력값")))
                    If mKind = 22 Then
                        nVal111 = 0
                        BIN = rs매장재고.DefaultView.Find(nValue)
                        If BIN > -1 Then
                            nVal111 = NullToNum(rs매장재고.DefaultView(BIN).Item("현재고"))
                        End If
                    Else
                        BIN = rs세부내역S.DefaultView.Find(nValue)
                        If BIN > -1 Then
                            nVal111 = NullToNum(rs세부내역S.DefaultView(BIN).Item("현재고"))
                        End If
                    End If

                End If
                Fp세부S.Cells(nRow, fp세부U.pos("수량(현재고)")).Text = TRA(nVal111, xxPICEA)
                Fp세부S.Cells(nRow, fp세부U.pos("요청납기")).Text = CStr(.Item("입력값"))
            End With
            F세부선택(nRow)
        Next nRow


        Me.Cursor = System.Windows.Forms.Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Tints the whole row, from 선택 to the last column, when both quantity cells are non-zero. Both
    ''' cells are filled from the same 수량 value in F세부내역.
    ''' </summary>
    Private Sub F세부선택(ByVal nRow As Integer)
        If drVAL(Fp세부S.Cells(nRow, fp세부U.pos("수량(*)")).Text) <> 0 And drVAL(Fp세부S.Cells(nRow, fp세부U.pos("수량(입고)")).Text) <> 0 Then
            Fp세부S.Cells(nRow, fp세부U.pos("선택"), nRow, Fp세부S.ColumnCount - 1).BackColor = System.Drawing.Color.MistyRose

        End If
    End Sub

    Private Sub Tio수발주_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closing
        x모달창카운트 = x모달창카운트 - 1
    End Sub

    Private Sub cb정렬_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cb정렬.SelectedIndexChanged
        ' Ignores the events raised while the form is being set up, before data is loaded and
        ' mLoading is set.
        If mLoading = False Then Exit Sub

        '-----납기계산된 결과를 정렬으로 볼지 잔량으로 볼지 정하기
        Dim mStrs(1) As FarPoint.Win.Spread.SortInfo
        ' Index 0 (Case Else) and index 1 both sort by 주문번호 and then 순번, descending. The SortInfo
        ' flag False means descending.
        Select Case cb정렬.SelectedIndex
            '정렬순서
            Case 1
                mStrs(0) = New FarPoint.Win.Spread.SortInfo(fpU.pos("주문번호"), False, System.Collections.Comparer.Default)
                mStrs(1) = New FarPoint.Win.Spread.SortInfo(fpU.pos("순번"), False, System.Collections.Comparer.Default)
            Case 2
                mStrs(0) = New FarPoint.Win.Spread.SortInfo(fpU.pos("입고예정일"), True, System.Collections.Comparer.Default)
                mStrs(1) = New FarPoint.Win.Spread.SortInfo(fpU.pos("주문번호"), False, System.Collections.Comparer.Default)
            Case Else
                mStrs(0) = New FarPoint.Win.Spread.SortInfo(fpU.pos("주문번호"), False, System.Collections.Comparer.Default)
                mStrs(1) = New FarPoint.Win.Spread.SortInfo(fpU.pos("순번"), False, System.Collections.Comparer.Default)
        End Select

        '-----선택된 정렬순서에 따라 화면에 display
        FpS.SortRows(0, FpS.RowCount, mStrs)

    End Sub

    Private Sub Fp세부_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp세부.CellClick
        If Fp세부S.RowCount = 0 Then Exit Sub

        Dim i As Integer, nRow As Integer
        Dim bState As Boolean
        nRow = eventArgs.Row
        ' A click on the header of column 0 sets every row to the opposite of the first row's
        ' tick. If row 0 is ticked, all rows become unticked.
        If Fp세부S.RowCount > 0 And eventArgs.ColumnHeader = True And eventArgs.Column = 0 Then
            '전체Check/연속표시
            bState = Not Fp세부S.Cells(0, 0).Value
            For i = 0 To Fp세부S.RowCount - 1
                Fp세부S.Cells(i, 0).Value = bState
            Next
        End If


    End Sub

End Class
