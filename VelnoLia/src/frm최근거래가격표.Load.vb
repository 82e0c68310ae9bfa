Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Newest year scanned (the year of mDate); the year loop counts down from here.
    ''' </summary>
    Private i최신연도 As Integer
    ''' <summary>
    ''' Oldest year scanned. If cfgPRICE_YEAR is not positive, it keeps its earlier value (0 on
    ''' first load) and is then raised to svSTARTYEAR.
    ''' </summary>
    Private i최초연도 As Integer
    ''' <summary>
    ''' Fallback layout string, used when cfgRead returns blank text for the key in s설정키.
    ''' </summary>
    Private s기본화면설정 As String
    ''' <summary>
    ''' Tail of s화면설정 starting at character 19: panel height, then column widths, then option
    ''' characters.
    ''' </summary>
    Private ruc As String
    ''' <summary>
    ''' Set to true only after Load has finished, just before frm최근거래가격표_Activated is called.
    ''' </summary>
    Private is로드완료 As Boolean
    Private rue As fp유틸
    ''' <summary>
    ''' Grid helper for the purchase grid, built in FP정의. Load relies on its pos lookups, so FP정의
    ''' must run before Load.
    ''' </summary>
    Private fpu매입 As fp유틸
#Region " Windows Form Designer generated code "

#End Region

    Private Sub frm최근거래가격표_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cb매입내역조건.DataSource = New String() {"1.선택안함", "2.만등록uIF적용-만코드연동UF", "3.포스등록uIF적용-포스전표+구입처", "4.포스등록uIF적용-포스전표", "5.거래처구성만-최근순"}
        cb비고활용.DataSource = New String() {"거래처매입시 비고값", "거래처출하시 비고값", "거래처외상시 비고값"}
        F폼조정()
        ' Accepts a stored row count only in the range 1–1000; anything outside it shows 10.
        If config.cfgFJUNINP16 < 1 Or config.cfgFJUNINP16 > 1000 Then
            up표시건수.Value = 10
        Else
            up표시건수.Value = config.cfgFJUNINP16
        End If
        ' Restores the last chosen purchase-history option, falling back to the first entry when
        ' the stored index is out of range.
        If config.cfgFJUNLASTIB >= 0 AndAlso config.cfgFJUNLASTIB < cb매입내역조건.Items.Count Then
            cb매입내역조건.SelectedIndex = config.cfgFJUNLASTIB
        Else
            cb매입내역조건.SelectedIndex = 0
        End If
        ' Without this permission the option is locked to "선택안함" and the saved value is also reset
        ' to 0, so the branch below hides the purchase grid.
        If Not config.ChkPass("최근거래가격표", 72, "") Then
            cb매입내역조건.Enabled = False
            cb매입내역조건.SelectedIndex = 0
            config.cfgFJUNLASTIB = 0
        End If
        If Not is포스 Then
            bt위로.Visible = False
            bt아래로.Visible = False
        End If
        Dim 표시건수 As Integer, iX As Integer, iY As Integer
        Dim myConn As OleDbConnection
        Dim myADP As OleDbDataAdapter
        Dim 포스매입SQL문 As String, itemcodeX As Integer
        Dim myADP2 As OleDbDataAdapter
        Dim 포스매입SQL문2 As String, GROUPIN As String
        Dim myDt As DataTable, myDR As DataRow
        Dim iYY As Integer
        '///////////////////////////////////////////////////////////////////////
        If config.cfgFJUNLASTIB = 0 Then
            ' Option 0 runs no query and hides the purchase grid.
            Fp매입.Visible = False
        Else
            표시건수 = CInt((cfg숫자("거래처별(품목별)처리디폴트값", "전산", "") + 1) * 1000)
            itemcodeX = ITEMCODE
            myConn = New OleDbConnection(config.ConnStr)
            myConn.Open()
            포스매입SQL문 = "select * from 품목포스_관계 where 품목코드=" & itemcodeX
            If config.cfgFJUNLASTIB = 3 Then
                포스매입SQL문 = ""
            Else
                ' And does not short-circuit, so ItemReadFast is called even when svFJEJO is not
                ' 1. The supplier restriction applies only when the item's SANO is 1 or 5.
                If config.svFJEJO = 1 And ASCAN(New Integer() {1, 5}, CInt(ItemUT.ItemReadFast(myConn, "SANO", itemcodeX, False, False))) > -1 Then
                    myDt = New DataTable
                    myADP2 = New OleDbDataAdapter("select * from 품목매입처_관계 where 품목코드=" & itemcodeX, myConn)
                    myADP2.Fill(myDt)
                    GROUPIN = ""
                    ' Builds a list such as "12,40,7," with a trailing comma, which SUBS removes
                    ' before the list goes into the IN clause.
                    For iYY = 0 To myDt.Rows.Count - 1
                        myDR = myDt.Rows(iYY)
                        GROUPIN = GROUPIN & myDR("거래처코드") & ","
                    Next
                    ' If the item has no linked suppliers, the default filter from above is kept.
                    If myDt.Rows.Count > 0 Then
                        포스매입SQL문 = "select * from 품목포스_관계 where 품목코드='" & itemcodeX & "' and 거래처코드 in ( " & SUBS(GROUPIN, 1, GROUPIN.Length - 1) & " )"
                    End If
                End If
            End If
            i최신연도 = CTOD(mDate).Year
            If config.cfgPRICE_YEAR > 0 Then
                i최초연도 = i최신연도 - config.cfgPRICE_YEAR + 1
            End If
            ' Clamps the range so no year before svSTARTYEAR is queried. This also covers the case
            ' where i최초연도 was never set.
            If i최초연도 < config.svSTARTYEAR Then
                i최초연도 = config.svSTARTYEAR
            End If
            ' A single table collects rows from every year, because Fill appends to it.
            myDt = New DataTable
            If config.cfgFWORK = 38 Then
                If KIND = 1 Or KIND = 3 Or KIND = 21 Then
                    포스매입SQL문2 = "select * from view폼가매출 where 거래처코드=0 and 품목코드='"
                Else
                    포스매입SQL문2 = "select * from view_품목별전표 where 거래처코드=0 and 품목코드='"
                End If
            Else
                ' When checked, rows with a nonzero 거래처코드 are also included if their AS여부 matches
                ' the given byte. The checkbox state was already restored by F폼조정.
                If ckAS상담표시.Checked Then
                    포스매입SQL문2 = "select * from view폼가매출 WHERE (거래처코드=0 or 거래처코드<>0 and AS여부=" & CByte(32) & ") and 품목코드='"
                Else
                    포스매입SQL문2 = "select * from view폼가매출 where 거래처코드=0 and 품목코드='"
                End If
            End If
            ' Walks from newest to oldest year. For example, cfgPRICE_YEAR = 3 visits i최신연도, i최신연도-1
            ' and i최신연도-2.
            For iX = i최신연도 To i최초연도 Step -1
                ' The inner query reads the per-year table 자료 & cYY(iX), newest date first.
                GROUPIN = "select 일련번호, 거래처코드,품명,제조사,규격," & _
                                "분류코드,특수처리.Price매입,특수처리.Price출하,특수처리.할인율, " & _
                                "특수처리.비고출하,특수처리.비고매입,특수처리.비고외상 " & _
                                "FROM ( SELECT * FROM 자료" & cYY(iX) & ")특수처리 order by 날짜 desc"
                ' Asks only for the rows still missing. If 표시건수 is 2000 and earlier years gave
                ' 1500, this year asks for top 500.
                GROUPIN = "select top " & (표시건수 - myDt.Rows.Count) & " * from (" & GROUPIN
                GROUPIN = GROUPIN & ") tblzz " & 포스매입SQL문2 & 포스매입SQL문 & " order by 일련번호 desc"
                ' On a query error, the connection is closed, the cursor restored and the message
                ' shown. Load then exits, so is로드완료 is not set and rvc is not called.
                Try
                    myADP = New OleDbDataAdapter(GROUPIN, myConn)
                    myADP.Fill(myDt)
                Catch ex As Exception
                    myConn.Close()
                    Cursor = Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' Stops as soon as the target count is reached, so older years are not read.
                If myDt.Rows.Count >= 표시건수 Then Exit For
            Next
            ' The connection is closed before filling the grid; from here on, rows come only from
            ' the in-memory table.
            myConn.Close()
            FpS매입.RowCount = myDt.Rows.Count
            For iX = 0 To myDt.Rows.Count - 1
                myDR = myDt.Rows(iX)
                iY = iX
                ' pos maps the names declared in FP정의 to column indexes. The 제조연월 column receives
                ' 일련번호.
                FpS매입.Cells(iY, fpu매입.pos("거래처코드", True, True)).Text = KSTR2(myDR("거래처코드"), 0)
                FpS매입.Cells(iY, fpu매입.pos("제조연월", True, True)).Text = myDR("일련번호")
                FpS매입.Cells(iY, fpu매입.pos("품명규격", True, True)).Text = NullToStr(myDR("분류코드")) & " " & NullToStr(myDR("품명")).Trim & " " & NullToStr(myDR("규격")).Trim & " "
                ' When 기간개념 is 1 and the purchase remark is not blank, the remark is placed after
                ' a leading space and before 일련번호. Otherwise the column shows 일련번호 alone.
                If cfg숫자("기간개념", "전산", "") = 1 AndAlso NullToStr(myDR("비고매입")).TrimEnd.Length > 0 Then
                    FpS매입.Cells(iY, fpu매입.pos("비고", True, True)).Text = " " & NullToStr(myDR("비고매입")) & "" & myDR("일련번호")
                Else
                    FpS매입.Cells(iY, fpu매입.pos("비고", True, True)).Text = myDR("일련번호")
                End If

                ' TRA formats each value with the picture string from config, the same one FP정의
                ' assigns to the column.
                FpS매입.Cells(iY, fpu매입.pos("출하단가", True, True)).Text = TRA(myDR("Price출하"), config.xxPICEA, "0", -1, -1)
                FpS매입.Cells(iY, fpu매입.pos("매입단가", True, True)).Text = TRA(myDR("Price매입"), config.xxPICPR, "0", -1, -1)
                FpS매입.Cells(iY, fpu매입.pos("할인율", True, True)).Text = TRA(myDR("할인율"), config.xxPICGUM, "0", -1, -1)
                FpS매입.Cells(iY, fpu매입.pos("매입수량", True, True)).Text = TRA(myDR("할인율"), config.xxPICGUM, "0", -1, -1)
                FpS매입.Cells(iY, fpu매입.pos(config.SaName("매입처"), True, True)).Text = NullToStr(myDR("제조사"))
            Next
            ' The first cell is activated and selected only when there are rows, because an empty
            ' sheet has no cell 0,0.
            If FpS매입.RowCount > 0 Then
                FpS매입.SetActiveCell(0, 0)
                FpS매입.AddSelection(0, 0, 1, 1)
            End If
        End If
        '///////////////////////////////////////////////////////////////////////
        is로드완료 = True
        ' Once the purchase part has finished, Load hands its own sender and arguments on to frm최근거래가격표_Activated.
        frm최근거래가격표_Activated(sender, e)
    End Sub
    ''' <summary>
    ''' Decodes the layout string. Characters 1–4, 5–8, 9–13 and 14–18 feed F폼조정_독립, and from
    ''' character 19 come the panel height (3), three characters per FpS column, three per FpS매입
    ''' column, then the 비고 index and four Y/N flags.
    ''' </summary>
    Private Sub F폼조정()
        Dim 칼럼묶음, X As String, i As Integer, CW As Integer
        '/////////////////////////////////////////////////////////////////////////
        s화면설정 = cfgRead(s설정키, s기본화면설정, "")
        If s화면설정.Trim = "" Then s화면설정 = s기본화면설정
        ' In POS mode the stored geometry in the first 18 characters is ignored.
        If Me.is포스 Then
            Me.Size = New System.Drawing.Size(800, 500)
            FpS.Rows.Default.Height = 30
            FpS매입.Rows.Default.Height = 30

        Else
            F폼조정_독립(Me, drVAL(SUBS(s화면설정, 9, 5), True), drVAL(SUBS(s화면설정, 14, 5), True), drVAL(SUBS(s화면설정, 5, 4), True), drVAL(SUBS(s화면설정, 1, 4), True), False)
        End If

        ruc = SUBS(s화면설정, 19, 10000000)
        Panel1.Height = drVAL(SUBS(ruc, 1, 3), True)
        칼럼묶음 = SUBS(ruc, 4, 10000000)
        For i = 0 To FpS.Columns.Count - 1
            ' A stored width of 0 is turned into 2. For example, with nine columns per grid, FpS
            ' reads ruc characters 4–30 and FpS매입 reads 31–57.
            CW = drVAL(SUBS(칼럼묶음, i * 3 + 1, 3), True)
            FpS.Columns(i).Width = IIf(CW = 0, 2, CW)
        Next i
        칼럼묶음 = SUBS(칼럼묶음, FpS.Columns.Count * 3 + 1, 10000000)
        For i = 0 To FpS매입.Columns.Count - 1
            CW = drVAL(SUBS(칼럼묶음, i * 3 + 1, 3), True)
            FpS매입.Columns(i).Width = IIf(CW = 0, 2, CW)
        Next i
        ' X starts after both width blocks, so it moves whenever either grid's column count
        ' changes.
        X = SUBS(칼럼묶음, FpS매입.Columns.Count * 3 + 1, 10000000)
        Try
            ' An unreadable or out-of-range index falls back to the first remark choice.
            cb비고활용.SelectedIndex = drVAL(SUBS(X, 1, 1), True)
        Catch ex As Exception
            cb비고활용.SelectedIndex = 0
        End Try
        ' Only an exact "Y" checks a box; a blank or any other character leaves it unchecked.
        Me.ck매입수량호출.Checked = BooIF(SUBS(X, 2, 1) = "Y", True, False)
        Me.ck제조전표포함.Checked = BooIF(SUBS(X, 3, 1) = "Y", True, False)
        Me.ck최근1년매출액.Checked = BooIF(SUBS(X, 4, 1) = "Y", True, False)
        Me.ckAS상담표시.Checked = BooIF(SUBS(X, 5, 1) = "Y", True, False)
        '////////////////////////////////////////////////////////////////////////////
    End Sub

    ''' <summary>
    ''' Reloads only the four checkboxes, skipping widths and the combo box. It repeats F폼조정's
    ''' offset walk, so both must change together.
    ''' </summary>
    Public Sub F처리옵션()
        Dim 칼럼묶음, X As String
        '/////////////////////////////////////////////////////////////////////////
        s화면설정 = cfgRead(s설정키, s기본화면설정, "")
        If s화면설정.Trim = "" Then s화면설정 = s기본화면설정
        ruc = SUBS(s화면설정, 19, 10000000)
        칼럼묶음 = SUBS(ruc, 4, 10000000)
        칼럼묶음 = SUBS(칼럼묶음, FpS.Columns.Count * 3 + 1, 10000000)
        X = SUBS(칼럼묶음, FpS매입.Columns.Count * 3 + 1, 10000000)
        Me.ck매입수량호출.Checked = BooIF(SUBS(X, 2, 1) = "Y", True, False)
        Me.ck제조전표포함.Checked = BooIF(SUBS(X, 3, 1) = "Y", True, False)
        Me.ck최근1년매출액.Checked = BooIF(SUBS(X, 4, 1) = "Y", True, False)
        Me.ckAS상담표시.Checked = BooIF(SUBS(X, 5, 1) = "Y", True, False)
        '////////////////////////////////////////////////////////////////////////////
    End Sub
    ''' <summary>
    ''' Both grids get the same field list, with name and picture string. fp정의 builds their columns,
    ''' and later pos lookups resolve these names.
    ''' </summary>
    Public Sub FP정의()
        rue = New fp유틸(Fp) : 컬럼정보 = rue
        rue.spFIELD = New String(,) { _
               {"거래처코드", "", ""}, _
               {"제조연월", "", ""}, _
               {"품명규격", "", ""}, _
               {"비고", "", ""}, _
               {"출하단가", config.xxPICEA, ""}, _
               {"매입단가", config.xxPICPR, ""}, _
                {"할인율", config.xxPICGUM, ""}, _
                {"매입수량", config.xxPICGUM, ""}, _
               {config.SaName("매입처"), "", ""}}
        rue.spEXTEND = New String(-1, -1) {}
        rue.fp정의(False, True)
        fpu매입 = New fp유틸(Fp매입)
        fpu매입.spFIELD = New String(,) { _
               {"거래처코드", "", ""}, _
               {"제조연월", "", ""}, _
               {"품명규격", "", ""}, _
               {"비고", "", ""}, _
               {"출하단가", config.xxPICEA, ""}, _
               {"매입단가", config.xxPICPR, ""}, _
                {"할인율", config.xxPICGUM, ""}, _
                {"매입수량", config.xxPICGUM, ""}, _
               {config.SaName("매입처"), "", ""}}
        fpu매입.spEXTEND = New String(-1, -1) {}
        fpu매입.fp정의(False, True)

        ' Both grids start empty; rows are added only by Load.
        FpS.RowCount = 0 : FpS매입.RowCount = 0
        '///////////////////////////////////////////////////////
        Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        ' Cells are read-only, and a click selects one whole row.
        FpS.DefaultStyle.Locked = True
        FpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        FpS.Rows.Default.Resizable = False
        Fp매입.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Fp매입.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpS매입.DefaultStyle.Locked = True
        FpS매입.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        FpS매입.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        FpS매입.Rows.Default.Resizable = False


        ' Colour scheme 0 uses BlackSkin on the system control colour; any other value uses
        ' YellowSkin on the configured background.
        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = BlackSkin
            FpS매입.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            FpS.ActiveSkin = YellowSkin
            FpS매입.ActiveSkin = YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If
    End Sub
End Class
