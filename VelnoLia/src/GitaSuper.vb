Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Public Class GitaSuper
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row of lstPart last shown successfully; F화면_다시만들기 moves the selection back here when access
    ''' to a newly clicked category is refused, so the highlight matches the grid.
    ''' </summary>
    Dim p현재행 As Integer
    Dim p현재열 As Integer
    ''' <summary>
    ''' Definitions of the current category, one row per setting: column 0 is the default value, 1 a
    ''' type letter ("n", "t" or "a") followed by the option count, 2 the setting key, 3 the label,
    ''' and 4 onward the option texts. Grid row cntx always mirrors row cntx here.
    ''' </summary>
    Dim aa(,) As Object
    ''' <summary>
    ''' Row index of the selected category in lstPart. It picks the loader in F화면_다시만들기 and the
    ''' special cases for categories 5, 6, 7 and 8. It starts at 0, so the first category is shown
    ''' on load.
    ''' </summary>
    Dim ddd As Integer
    ''' <summary>
    ''' Category text that every log entry is filed under.
    ''' </summary>
    Dim p선택현재 As String
    ''' <summary>
    ''' Layout string read at load; the closing handler rewrites the setting only when the new
    ''' layout differs from it.
    ''' </summary>
    Dim s화면크기 As String
    ''' <summary>
    ''' Stays False until Load is done. Selection and edit handlers check it, so events fired while
    ''' controls are filled (for example setting cb아이디.Text in LoadID) do nothing.
    ''' </summary>
    Dim sp메뉴출력 As Boolean
    ''' <summary>
    ''' True while grid rows carry unsaved edits. F자료저장 writes only when it is set, and the copy and
    ''' paste buttons refuse to run while it is.
    ''' </summary>
    Dim s저장플래그 As Boolean
    ''' <summary>
    ''' Tail of the layout string from character 19: the pane width, then one width per column, 3
    ''' characters each.
    ''' </summary>
    Dim sp메뉴설정 As String
    Dim f공통환경 As Gita2
    ''' <summary>
    ''' One combo cell type per grid row, rebuilt for "n" and "a" rows on every redraw; "t" rows
    ''' leave their slot empty.
    ''' </summary>
    Dim cb As ComboBoxCellType()
    Dim svAfterOptionString As String()
    ''' <summary>
    ''' Keys whose value cell is locked in the grid and whose existing override row is not
    ''' overwritten on save.
    ''' </summary>
    Dim svBeforeOptionString As String()
    ''' <summary>
    ''' Cell type of column 0; its TextTrue text follows the per-ID mode.
    ''' </summary>
    Dim cb1 As New CheckBoxCellType
    ''' <summary>
    ''' True while editing the settings of the ID in cb선택아이디 instead of company-wide; override keys
    ''' then get "_" &amp; ID appended.
    ''' </summary>
    Dim sv아이디별환경 As Boolean
    Dim cb선택아이디 As String
    ''' <summary>
    ''' Pairs of {key without ID suffix, value}, filled by bt복사읽기 and written by bt붙여넣기.
    ''' </summary>
    Dim aCopy As ArrayList
    ''' <summary>
    ''' ID the pairs in aCopy came from; pasting onto this same ID is refused.
    ''' </summary>
    Dim sCopyId As String
    Dim s검색폰트 As Font
    ''' <summary>
    ''' spFind marks rows that match the search box, and s검색폰트 is put back on rows that don't.
    ''' </summary>
    Dim spFind As Font

    Private Sub GitaSuper_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FpItem.Dispose()
    End Sub

    Private Sub GitaSuper_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Load runs in a fixed order: it applies the saved layout, prepares both grids, reads the
    ''' category text, loads the IDs, and only then sets sp메뉴출력. Grid and combo events raised before
    ''' that point are therefore ignored, and F초기_화면그리기 finally draws category ddd.
    ''' </summary>
    Private Sub GitaSuper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        s화면크기 = util.cfgRead("시스템_현재메뉴", "환경셋팅_시스템전체_기초환경1", "")
        ' The layout string holds fixed-width fields written by the closing handler: height in
        ' characters 1–4, width in 5–8, top in 9–13 and left in 14–18, each converted with drVAL.
        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(s화면크기, 9, 5), True)), CInt(util.drVAL(util.SUBS(s화면크기, 14, 5), True)), CInt(util.drVAL(util.SUBS(s화면크기, 5, 4), True)), CInt(util.drVAL(util.SUBS(s화면크기, 1, 4), True)), False)
        F스프레드_초기화_파트()
        sp메뉴설정 = util.SUBS(s화면크기, 19, 10000000)
        F열크기조정()
        If config.MAINWORK = "도매관리" Then ctm거래처구분색상변경.Enabled = False
        ' The base-data menu item is shown only when config.XDB is "V".
        ctm여신한도일괄계산.Visible = config.XDB = "V"

        ' When KICCTest가능 is False, "카드사명" joins svBeforeOptionString, which locks its value cell
        ' and keeps its override row unchanged on save.
        If config.KICCTest가능 = False Then
            util.arrStrADD(svBeforeOptionString, "카드사명")
        End If

        ' Apply stays disabled until an edit calls F저장플래그(True) or a color is changed.
        bt적용.Enabled = False
        FpPart.Focus()
        p현재행 = ddd
        p선택현재 = lstPart.Cells.Get(p현재행, 0).Text
        f공통환경 = New Gita2
        Call LoadID()
        sp메뉴출력 = True

        F초기_화면그리기()
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Fills the ID combo with each distinct 아이디 from the staff table and preselects the first one.
    ''' With a single ID the per-ID checkbox is disabled, since there is nothing to choose between.
    ''' </summary>
    Sub LoadID()
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        Dim da As New OleDb.OleDbDataAdapter("select 아이디 from 스마트캐쉬_직원테이블 group by 아이디 ", conn)
        Dim dt As New DataTable
        da.Fill(dt)
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            cb아이디.Items.Add(dt.Rows(i)(0))
        Next i
        If cb아이디.Items.Count > 0 Then
            cb아이디.Text = cb아이디.Items(0)
            cb선택아이디 = cb아이디.Text
        End If
        If cb아이디.Items.Count = 1 Then ck아이디별.Enabled = False
    End Sub
    ''' <summary>
    ''' Widths are read 3 characters per field: the pane from 1–3 and column i from (i+1)*3+1, so
    ''' column 0 from 4–6 and column 4 from 16–18. A zero width, as an empty string yields, becomes
    ''' 50.
    ''' </summary>
    Private Sub F열크기조정()

        Dim i As Integer, j As Integer
        pn대분류.Width = util.drVAL(util.SUBS(sp메뉴설정, 1, 3), True)
        For i = 0 To lstItem.Columns.Count - 1
            j = util.drVAL(util.SUBS(sp메뉴설정, (i + 1) * 3 + 1, 3), True)
            lstItem.Columns(i).Width = IIf(j = 0, 50, j)
        Next

    End Sub

    ''' <summary>
    ''' A cfgFCOLOR of 0 keeps the dark skin and the system background. Any other value applies the
    ''' yellow skin, the configured background color and matching button colors. It is called again
    ''' after Apply and after color changes, so they show at once.
    ''' </summary>
    Private Sub F스프레드화면복원()
        If config.cfgFCOLOR = 0 Then 'Orignal color
            lstPart.ActiveSkin = util_Farpoint.BlackSkin
            lstItem.ActiveSkin = util_Farpoint.BlackSkin
            BackColor = System.Drawing.SystemColors.Control
        Else
            lstPart.ActiveSkin = util_Farpoint.YellowSkin
            lstItem.ActiveSkin = util_Farpoint.YellowSkin
            BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt복사읽기, bt붙여넣기, bt프린터지정, bt메뉴바탕색, btDefault, bt적용, bt확인)
        End If
        lstPart.RowHeader.Visible = False
        lstItem.RowHeader.Visible = False

    End Sub
    ''' <summary>
    ''' Prepares both grids. lstPart becomes a read-only single-row picker with no scroll bars.
    ''' lstItem gets an editable checkbox in column 0 and an editable value in column 2, with
    ''' everything else locked. Row 4 of lstPart has its text rebuilt from config.SaName.
    ''' </summary>
    Private Sub F스프레드_초기화_파트()
        F스프레드화면복원()
        FpPart.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        FpPart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        lstPart.RowHeader.Visible = False
        lstPart.Rows.Default.Resizable = False
        lstPart.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        lstPart.DefaultStyle.CellType = util_Farpoint.TxtCell

        lstPart.DefaultStyle.Locked = True
        lstPart.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        lstPart.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        lstPart.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        lstPart.Cells.Get(4, 0).Text = "주문 " & config.SaName("주문") & " 환경"

        FpItem.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpItem.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        cb1.ThreeState = False
        cb1.TextTrue = "사용"
        cb1.TextFalse = ""
        lstItem.Columns(0).CellType = cb1
        lstItem.Columns(0).Locked = False
        lstItem.Columns(0).ForeColor = System.Drawing.Color.Red
        lstItem.Columns(2).Locked = False
        lstItem.Rows.Default.Resizable = False
        lstItem.RowHeader.Visible = False
        lstItem.RowCount = 0
        lstItem.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        lstItem.DefaultStyle.CellType = util_Farpoint.TxtCell
        lstItem.DefaultStyle.Locked = True
        lstItem.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        lstItem.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        lstItem.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        ' Columns 3 and 4 hold the raw value and the modified mark that saving depends on; only
        ' SUPPORTUSER sees them.
        If config.xJIGWON <> "SUPPORTUSER" Then
            lstItem.Columns(3).Visible = False
            lstItem.Columns(4).Visible = False
        End If

        '스프레드 마우스 콘트롤키 무력화
        Call MainUt.F스프레드콘트롤키무력화(FpItem)

    End Sub
    ''' <summary>
    ''' Selects and scrolls to category ddd, then rebuilds the grid for it. Used after load and
    ''' after an ID or mode change.
    ''' </summary>
    Private Sub F초기_화면그리기()
        Dim cnt As Integer
        cnt = ddd
        lstPart.SetActiveCell(cnt, 0)
        lstPart.AddSelection(cnt, 0, 1, 1)
        FpPart.ShowRow(0, cnt, FarPoint.Win.Spread.VerticalPosition.Top)
        F화면_다시만들기()
    End Sub
    ''' <summary>
    ''' Moves the category highlight without redrawing; used to step back when a category is
    ''' refused.
    ''' </summary>
    Sub Part재선택(ByVal p재선택분류 As Integer)
        lstPart.SetActiveCell(p재선택분류, 0)
        lstPart.AddSelection(p재선택분류, 0, 1, 1)
        FpPart.ShowRow(0, p재선택분류, FarPoint.Win.Spread.VerticalPosition.Top)
    End Sub
    ''' <summary>
    ''' Loads the definitions for category ddd into aa and fills one grid row per setting. Each case
    ''' first checks one character of xPassLevel: 61 for categories 0–3, then 64, 65, 67, 68, 66, 68
    ''' and 68. A "1" refuses the category, moves the selection back to p현재행, and leaves the old aa
    ''' and grid in place. Categories 0–3 load print settings by the prefixes "02_" to "08_".
    ''' </summary>
    Private Sub F화면_다시만들기()

        If Not sp메뉴출력 Then Exit Sub
        Select Case ddd
            Case 0
                If util.SUBS(config.xPassLevel, 61, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita2_인쇄환경("02_")
            Case 1
                If util.SUBS(config.xPassLevel, 61, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita2_인쇄환경("04_")
            Case 2
                If util.SUBS(config.xPassLevel, 61, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita2_인쇄환경("06_")
            Case 3
                If util.SUBS(config.xPassLevel, 61, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita2_인쇄환경("08_")
            Case 4
                If util.SUBS(config.xPassLevel, 64, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita5_거래처환경()
            Case 5
                If util.SUBS(config.xPassLevel, 65, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita6_품목처리법()
            Case 6
                If util.SUBS(config.xPassLevel, 67, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita8_개별처리환경()
            Case 7
                If util.SUBS(config.xPassLevel, 68, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita9_전표환경()
            Case 8
                If util.SUBS(config.xPassLevel, 66, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita7_공통처리사항()
            Case 9
                If util.SUBS(config.xPassLevel, 68, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita10_스마트폰환경()
            Case 10
                If util.SUBS(config.xPassLevel, 68, 1) = "1" Then
                    Part재선택(p현재행) : Exit Sub
                End If
                aa = f공통환경.LoadGita11_온라인주문환경()
        End Select

        ' Category 8 cannot be switched on or off row by row; the header click handler skips it
        ' too.
        If ddd = 8 Then
            lstItem.Columns(0).Locked = True
        Else
            lstItem.Columns(0).Locked = False
        End If

        ' Reached only when access was granted, so p현재행 always names a category the user may open.
        p현재행 = ddd
        p선택현재 = lstPart.Cells.Get(p현재행, 0).Text

        ' Clearing the rows first drops the previous category's per-cell types and values before
        ' the new row count is set.
        lstItem.RowCount = 0
        lstItem.RowCount = aa.GetUpperBound(0) + 1

        ReDim cb(aa.GetUpperBound(0))

        Dim cntx As Integer

        ' Reloads the override table once, so each dv.Find below sees the current rows.
        config.ini.F공통처리초기화읽기("", True)
        For cntx = 0 To aa.GetUpperBound(0)
            Dim aStr As String
            aStr = util.drLEFT(aa(cntx, 2), 10)
            F스프레드화면데이터출력(cntx)
            ' In per-ID mode, category 8 is shown read-only.
            If sv아이디별환경 AndAlso ddd = 8 Then
                lstItem.Rows(cntx).Locked = True
                lstItem.Cells.Get(cntx, 2).Locked = True
            End If
            ' These phone display keys cannot be switched off company-wide, so their checkbox is
            ' cleared and locked.
            If Not sv아이디별환경 And util.drAT존재(aStr, "지점폰출력명칭", "사원폰출력명칭", "사원폰P광고문", "사원폰F광고문") Then
                lstItem.Cells.Get(cntx, 0).Value = False
                lstItem.Cells.Get(cntx, 0).Locked = True
            End If
            If Array.IndexOf(svBeforeOptionString, aStr) > -1 Then
                lstItem.Cells.Get(cntx, 2).Locked = True
            End If

        Next
        lstItem.SetActiveCell(0, 0)
        lstItem.AddSelection(0, 0, 1, 1)
        FpItem.Focus()

    End Sub
    ''' <summary>
    ''' Fills grid row args카운터 from aa and the stored settings. Column 0 is checked when the
    ''' override table holds the key (key &amp; "_" &amp; ID in per-ID mode). Column 2 shows the
    ''' value and column 3 holds it in the form F자료저장 writes back. w출력창 collects the label and
    ''' option texts for the search.
    ''' </summary>
    Private Function F스프레드화면데이터출력(ByVal args카운터 As Integer) As String
        Dim al As ArrayList
        Dim cntx As Integer
        '첫번째 컬럼: 사용안함
        '이곳에서 ID별 자료 읽기를 취급한다.
        Dim aStr As String
        Dim wx As String
        Dim nx As Integer
        Dim w출력창 As String = ""
        Dim ed종료행수 As Integer
        Dim wz As Integer

        If sv아이디별환경 Then
            If config.ini.dv.Find(aa(args카운터, 2) & "_" & cb선택아이디) > -1 Then
                lstItem.Cells.Get(args카운터, 0).Value = True
            End If
        Else
            If config.ini.dv.Find(aa(args카운터, 2)) > -1 Then
                lstItem.Cells.Get(args카운터, 0).Value = True
            End If
        End If
        ' Option count is the digits after the type letter; for example, "n5" gives 5.
        ed종료행수 = Val(util.SUBS(aa(args카운터, 1), 2, 10000000))

        '정식 환경 적용
        If sv아이디별환경 Then
            aStr = util.cfgRead(aa(args카운터, 2), aa(args카운터, 0), cb선택아이디)
        Else
            aStr = util.cfgRead(aa(args카운터, 2), aa(args카운터, 0))
        End If

        lstItem.Cells.Get(args카운터, 1).Text = aa(args카운터, 3)
        w출력창 &= lstItem.Cells.Get(args카운터, 1).Text
        Select Case util.drLEFT(aa(args카운터, 1), 1)
            Case "n"
                nx = Val(aStr)
                ' If the first option starts with "마지막", stored values run 0..count-1; otherwise
                ' they run 1..count. Example: count 3, no "마지막", stored "2" → wx = aa(row, 5), the
                ' second option, and column 3 gets "1", its combo index.
                If util.drLEFT(aa(args카운터, 4), 3) = "마지막" Then
                    wz = 1
                Else
                    wz = 0
                End If

                ' An empty or out-of-range stored value is replaced by the default: util.cfg
                ' writes aa(row, 0) back and nx takes that value.
                If aStr = "" OrElse nx + wz > ed종료행수 OrElse nx + wz < 1 Then
                    util.cfg(aa(args카운터, 2), aa(args카운터, 0))
                    nx = aa(args카운터, 0)
                End If
                '사용자 출력문구 출력
                Try
                    ' If nx+wz+3 lies past the end of aa's second dimension, the first option's
                    ' text is shown instead.
                    wx = aa(args카운터, nx + wz + 3)
                Catch ex As Exception
                    wx = aa(args카운터, wz + 3)
                End Try

                F컬러체크(args카운터, nx)
                al = New ArrayList
                For cntx = 1 To CInt(util.SUBS(aa(args카운터, 1), 2, 10000000))
                    al.Add(aa(args카운터, cntx + 3))
                    w출력창 &= aa(args카운터, cntx + 3)
                Next

                cb(args카운터) = New ComboBoxCellType
                cb(args카운터).AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
                cb(args카운터).Editable = False
                cb(args카운터).MaxDrop = 25
                cb(args카운터).Items = util.alTOarr(al)
                lstItem.Cells.Get(args카운터, 2).CellType = cb(args카운터)
                lstItem.Cells.Get(args카운터, 2).Text = wx
                ' Column 3 gets the combo index in both cases. F자료저장 adds 1 back except for "마지막"
                ' lists.
                If util.drLEFT(aa(args카운터, 4), 3) = "마지막" Then
                    lstItem.Cells.Get(args카운터, 3).Text = CStr(nx)
                Else
                    lstItem.Cells.Get(args카운터, 3).Text = CStr(nx - 1)
                End If

            Case "t"
                ' A text value is shown as-is and copied into column 3. Trailing spaces are
                ' trimmed, so the single space that saving stores for an empty text shows as
                ' blank.
                aStr = aStr.TrimEnd
                lstItem.Cells.Get(args카운터, 2).Text = aStr
                lstItem.Cells.Get(args카운터, 2).Locked = False
                F컬러체크(args카운터, aStr)
                lstItem.Cells.Get(args카운터, 3).Text = aStr
                w출력창 &= aStr

                ' Only MENU_POS gets a word-wrapping text cell.
                If aa(args카운터, 2) = "MENU_POS" Then
                    lstItem.Cells.Get(args카운터, 2).CellType = util_Farpoint.TxtCellWordwrap
                End If

            ' "a" rows take their options from shared lists, not from aa: the stock unit list in
            ' category 5, the base class unit in 6, and the pencil-font numbers and amount
            ' handling in 7. Values are stored 1-based and reset to the default when out of range.
            ' Example: stored "3" → wx = list(2), column 3 "2", saved back as 3.
            Case "a"
                cb(args카운터) = New ComboBoxCellType
                cb(args카운터).AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
                cb(args카운터).Editable = False
                cb(args카운터).MaxDrop = 21
                Select Case ddd
                    Case 5
                        If aa(args카운터, 2) = "재고단위리스트" Then
                            nx = Val(aStr)
                            If nx > config.aFITEMCODE.Length Or nx < 1 Then
                                util.cfg(aa(args카운터, 2), aa(args카운터, 0))
                                nx = aa(args카운터, 0)
                            End If
                            wx = config.aFITEMCODE(nx - 1)
                            cb(args카운터).Items = config.aFITEMCODE
                            lstItem.Cells.Get(args카운터, 3).Text = CStr(nx - 1)
                        End If
                    Case 6
                        If aa(args카운터, 2) = "기본분류단위" Then
                            nx = Val(aStr)
                            If nx > config.aFWORK.Length Or nx < 1 Then
                                util.cfg(aa(args카운터, 2), aa(args카운터, 0))
                                nx = aa(args카운터, 0)
                            End If
                            wx = config.aFWORK(nx - 1)
                            cb(args카운터).Items = config.aFWORK
                            lstItem.Cells.Get(args카운터, 3).Text = CStr(nx - 1)
                        End If
                    Case 7
                        Select Case aa(args카운터, 2)
                            Case "각종전표_연필흘림체번호"
                                nx = Val(aStr)
                                If nx > Initial.KARR.Length Or nx < 1 Then
                                    util.cfg(aa(args카운터, 2), aa(args카운터, 0))
                                    nx = aa(args카운터, 0)
                                End If
                                wx = Initial.KARR(nx - 1)
                                cb(args카운터).Items = Initial.KARR
                                lstItem.Cells.Get(args카운터, 3).Text = CStr(nx - 1)
                            Case "금액처리법"
                                nx = Val(aStr)
                                If nx > config.a단가처리법.Length Or nx < 1 Then
                                    util.cfg(aa(args카운터, 2), aa(args카운터, 0))
                                    nx = aa(args카운터, 0)
                                End If

                                wx = config.a단가처리법(nx - 1)
                                cb(args카운터).Items = config.a단가처리법
                                lstItem.Cells.Get(args카운터, 3).Text = CStr(nx - 1)

                        End Select
                End Select
                F컬러체크(args카운터, nx)
                lstItem.Cells.Get(args카운터, 2).CellType = cb(args카운터)
                lstItem.Cells.Get(args카운터, 2).Text = wx
                For cntx = 0 To cb(args카운터).Items.Length - 1
                    w출력창 &= cb(args카운터).Items(cntx).ToString
                Next

        End Select
        '검색된 항목은 글꼴을 바꾼다.
        If Me.tb검색.Text.Trim.Length > 0 AndAlso util.drAT(Me.tb검색.Text.Trim.ToUpper, w출력창.ToUpper, False) > 0 Then
            Me.lstItem.Cells(args카운터, 1).Font = Me.spFind
            Me.lstItem.Cells(args카운터, 2).Font = Me.spFind
        Else
            Me.lstItem.Cells(args카운터, 1).Font = Me.s검색폰트
            Me.lstItem.Cells(args카운터, 2).Font = Me.s검색폰트
        End If

    End Function
    ''' <summary>
    ''' Colors a row's label and value red when the current value differs from the default in aa(i,
    ''' 0), black otherwise. Both sides are compared as trimmed strings, so the number 3 matches the
    ''' default "3".
    ''' </summary>
    Public Sub F컬러체크(ByVal i As Integer, ByVal n현재값 As Object)
        If aa(i, 0).ToString.TrimEnd = n현재값.ToString.TrimEnd Then
            lstItem.Cells.Get(i, 1).ForeColor = System.Drawing.Color.Black
            lstItem.Cells.Get(i, 2).ForeColor = System.Drawing.Color.Black
        Else
            lstItem.Cells.Get(i, 1).ForeColor = System.Drawing.Color.Red
            lstItem.Cells.Get(i, 2).ForeColor = System.Drawing.Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Runs on close. It saves pending row edits and applies them if Apply is still enabled. It
    ''' then stores the layout as fixed-width fields (height 4, width 4, top 5, left 5, pane 3, then
    ''' 3 per column) in the order Load and F열크기조정 read them.
    ''' </summary>
    Private Sub GitaSuper_Deactivate(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        F자료저장()
        Dim sunm As String = ""
        Dim cntx As Integer
        If bt적용.Enabled Then Call F전체환경저장()
        sunm &= util.drSTR(Me.Height, 4)
        sunm &= util.drSTR(Me.Width, 4)
        sunm &= util.drSTR(Me.Top, 5)
        sunm &= util.drSTR(Me.Left, 5)
        sunm &= util.drSTR(pn대분류.Width, 3)
        For cntx = 0 To lstItem.Columns.Count - 1
            sunm &= util.drSTR(lstItem.Columns(cntx).Width, 3)
        Next

        If Not s화면크기 = sunm Then util.cfg("시스템_현재메뉴", sunm)
    End Sub

    ''' <summary>
    ''' Saving must come before F현재행 and the redraw: F자료저장 reads the aa and grid of the category
    ''' being left, and both are replaced once ddd changes.
    ''' </summary>
    Private Sub axvPart_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpPart.EnterCell
        F자료저장()
        F현재행()
        F화면_다시만들기()
    End Sub

    ''' <summary>
    ''' Writes each grid row marked "수정됨" in column 4. It turns column 3 back into the stored form,
    ''' writes it with util.cfg, and adds, updates or deletes the matching override row according to
    ''' column 0. Each change is logged.
    ''' </summary>
    Public Sub F자료저장()
        '변경자료 찾기
        If s저장플래그 Then
            Dim conn As New OleDb.OleDbConnection(config.ConnStr)
            Dim cntx As Integer
            conn.Open()
            Dim aStr As String
            Dim str저장 As String
            Dim nx As Integer
            Dim wx As String
            Dim wy As String
            Dim ed찾기결과 As Integer

            config.ini.F공통처리초기화읽기("", True)

            For cntx = 0 To lstItem.RowCount - 1
                Dim dr As DataRow
                wy = lstItem.Cells.Get(cntx, 3).Text
                wx = lstItem.Cells.Get(cntx, 4).Text
                aStr = CStr(aa(cntx, 2))
                ' Only rows an edit handler marked are written; the rest are skipped.
                If wx <> "" Then

                    str저장 = ""
                    Select Case util.drLEFT(aa(cntx, 1), 1)
                        Case "n"
                            ' Example for an "n" row without "마지막": combo index 1 is stored as
                            ' "2".
                            nx = CInt(wy)
                            If util.drLEFT(aa(cntx, 4), 3) = "마지막" Then
                                str저장 = CStr(nx)
                            Else
                                str저장 = CStr(nx + 1)
                            End If
                        Case "a"
                            nx = CInt(wy)
                            str저장 = CStr(nx + 1)
                        Case "t"
                            str저장 = wy
                            ' An empty text value is stored as a single space.
                            If str저장 = "" Then
                                str저장 = " "
                            End If
                    End Select
                    ' The value itself is always written with util.cfg under the plain key; in
                    ' per-ID mode only the override row gets the ID suffix.
                    util.cfg(aStr, str저장)

                    If sv아이디별환경 Then
                        aStr &= "_" & cb선택아이디
                        wx = "선택환경"
                    Else
                        wx = "거래처환경"
                    End If
                    ed찾기결과 = config.ini.dv.Find(aStr)
                    wy = lstItem.Cells.Get(cntx, 1).Text & " - " & lstItem.Cells.Get(cntx, 2).Text
                    ' A checked column 0 keeps an override row holding the value; an existing row
                    ' whose key is in svBeforeOptionString is left unchanged. Unchecking deletes
                    ' the row, or only logs when none exists.
                    If lstItem.Cells.Get(cntx, 0).Value = True Then
                        If ed찾기결과 = -1 Then
                            dr = config.ini.dt.NewRow
                            dr("항목명") = aStr
                            dr("환경데이터") = str저장
                            config.ini.dt.Rows.Add(dr)
                            Call MainUt.F작업로그기록(conn, wx & "설정에서 항목추가: " & wy, p선택현재, False, "", 0, "-")
                        Else
                            '카드환경에서 등록/수정 체크되는거 때문에...수정함
                            If Array.IndexOf(svBeforeOptionString, aStr) = -1 Then
                                config.ini.dv(ed찾기결과)("환경데이터") = str저장
                                Call MainUt.F작업로그기록(conn, wx & "설정에서 항목수정: " & wy, p선택현재, False, "", 0, "-")
                            End If
                        End If
                    Else
                        If ed찾기결과 > -1 Then
                            config.ini.dv(ed찾기결과).Delete()
                            Call MainUt.F작업로그기록(conn, wx & "설정에서 항목삭제: " & wy, p선택현재, False, "", 0, "-")
                        Else
                            Call MainUt.F작업로그기록(conn, "- 사용안함: " & wy, p선택현재, False, "", 0, "- 사용안함체크")
                        End If
                    End If
                    ' The table is pushed to the database after every written row, and the row's
                    ' modified mark is then cleared.
                    config.ini.ap.Update(config.ini.dt)
                    lstItem.Cells.Get(cntx, 4).Text = ""

                End If
            Next

            conn.Close()
        End If
        ' The flag is cleared even when nothing was written; the Apply button state is left alone
        ' here.
        Call F저장플래그(False)
    End Sub
    ''' <summary>
    ''' Saves and applies before closing. The closing handler then finds the flag clear and Apply
    ''' disabled, so it does not apply a second time.
    ''' </summary>
    Private Sub bt확인_Click(sender As System.Object, e As System.EventArgs) Handles bt확인.Click
        F전체환경저장()
        Me.Close()
    End Sub

    Private Sub bt적용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt적용.Click

        Call F전체환경저장()
    End Sub
    ''' <summary>
    ''' Saves pending edits, reloads the configuration through Initial.LoadCfg, disables Apply and
    ''' reapplies the skin.
    ''' </summary>
    Private Sub F전체환경저장()
        Call F자료저장()
        Call Initial.LoadCfg(False)

        bt적용.Enabled = False
        bt적용.ForeColor = Color.Red

        Call F스프레드화면복원()

    End Sub

    Private Sub bt프린터지정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt프린터지정.Click
        ContextMenu1.Show(bt프린터지정, New Point(15, 15))
    End Sub

    Private Sub ctm일반양식_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm일반양식.Click
        F시스템환경설정(1)
    End Sub

    Private Sub ctm거래명세표_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm거래명세표.Click
        F시스템환경설정(2)
    End Sub

    Private Sub ctm세금계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm세금계산서.Click
        F시스템환경설정(3)
    End Sub

    Private Sub ctm기타_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm기타.Click
        F시스템환경설정(4)
    End Sub
    ''' <summary>
    ''' Stores the chosen printer's name under a key ending in the form number 1–4 given by the menu
    ''' item; Cancel stores an empty string. The grid is redrawn afterwards.
    ''' </summary>
    Private Sub F시스템환경설정(ByVal gb인쇄구분 As Integer)
        Dim aa As New PrintDialog
        Dim a인쇄가능 As String
        aa.Document = New System.Drawing.Printing.PrintDocument
        If aa.ShowDialog = Windows.Forms.DialogResult.OK Then
            a인쇄가능 = aa.PrinterSettings.PrinterName
        Else
            a인쇄가능 = ""
        End If
        util.cfg("각종인쇄실 최종 프린터선택 번호" & CStr(gb인쇄구분), a인쇄가능)
        ' The 0 holds only when lstPart has no rows; otherwise F현재행 replaces it with the active
        ' row.
        ddd = 0
        Call F현재행()
        Call F화면_다시만들기()

    End Sub

    ''' <summary>
    ''' Copies lstPart's active row into ddd; with no rows, ddd keeps its value.
    ''' </summary>
    Private Sub F현재행()
        Dim cnts As Integer
        cnts = lstPart.ActiveRowIndex

        If lstPart.RowCount = 0 Then

            Exit Sub
        End If
        ddd = cnts

    End Sub

    ''' <summary>
    ''' Clicking column 0's header sets every row to the opposite of row 0 and marks each one
    ''' modified. For example, if row 0 is checked, every row is cleared.
    ''' </summary>
    Private Sub axvItem_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpItem.CellClick
        If ddd = 8 Then Exit Sub
        If (lstItem.RowCount > 0) And e.ColumnHeader And e.Column = 0 Then
            Dim nx As Integer
            Dim bx As Boolean
            bx = Not lstItem.Cells.Get(0, 0).Value

            For nx = 0 To lstItem.RowCount - 1
                lstItem.Cells.Get(nx, 0).Value = bx
                lstItem.Cells.Get(nx, 4).Text = "수정됨"
                Call F저장플래그(True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fires for checkbox clicks and marks the active row modified; the checkbox value itself is
    ''' read at save time.
    ''' </summary>
    Private Sub axvItem_EditModeChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.ButtonClicked
        If Not sp메뉴출력 Then Exit Sub

        Dim nRow As Integer
        Dim mCol As Integer
        nRow = lstItem.ActiveRowIndex
        mCol = lstItem.ActiveColumnIndex

        lstItem.Cells.Get(nRow, 4).Text = "수정됨"
        Call F저장플래그(True)
    End Sub
    Private Sub axvItem_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.ComboSelChange
    End Sub
    ''' <summary>
    ''' After a combo closes, the row is recolored and SelectedIndex goes into column 3, the form
    ''' F자료저장 expects. For "n" rows and categories 5 and 6, the number is parsed from the selected
    ''' text starting at its second character; category 7 parses from the first.
    ''' </summary>
    Private Sub axvItem_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.ComboCloseUp
        If Not sp메뉴출력 Then Exit Sub
        Dim nRow As Integer
        Dim mCol As Integer
        Dim ss As String
        nRow = lstItem.ActiveRowIndex
        mCol = lstItem.ActiveColumnIndex
        ss = util.drLEFT(aa(nRow, 1), 1)
        If ss = "n" Then 'no
            F컬러체크(nRow, util.drVAL(util.SUBS(lstItem.Cells.Get(nRow, 2).Text, 2, 10000000), True))
        ElseIf ss = "a" Then 'no
            Select Case ddd
                Case 5, 6

                    F컬러체크(nRow, util.drVAL(util.SUBS(lstItem.Cells.Get(nRow, 2).Text, 2, 10000000), True))
                Case 7
                    Select Case aa(nRow, 2)
                        Case "각종전표_연필흘림체번호"
                            F컬러체크(nRow, util.drVAL(util.SUBS(lstItem.Cells.Get(nRow, 2).Text, 1, 10000000), True))
                        Case "금액처리법"
                            F컬러체크(nRow, util.drVAL(util.SUBS(lstItem.Cells.Get(nRow, 2).Text, 1, 10000000), True))
                    End Select
            End Select
        End If
        lstItem.Cells.Get(nRow, 3).Text = CStr(CType(e.EditingControl, FarPoint.Win.FpCombo).SelectedIndex)
        lstItem.Cells.Get(nRow, 4).Text = "수정됨"
        Call F저장플래그(True)
    End Sub
    ''' <summary>
    ''' Checks a text value in column 2 once editing ends; it is called on LeaveCell, when the grid
    ''' loses focus, and on Enter.
    ''' </summary>
    Public Sub F직접입력종료시(ByVal nRow As Integer, ByVal mCol As Integer)
        If Not (util.drLEFT(aa(nRow, 1), 1) = "t" AndAlso mCol = 2) Then Exit Sub

        Dim conn As OleDb.OleDbConnection
        Dim n숫자 As Integer
        Dim s문자 As String

        Select Case aa(nRow, 2)
            Case "개인용매출자료_1년자료X년전부터"
                n숫자 = util.drVAL(lstItem.Cells.Get(nRow, 2).Text, True)
                ' A year outside 2000 to config.x가상시계's year is replaced by "해당년부터 조회".
                ' svSTARTYEAR is then taken from the cell text, and DBUtil.YYCHECK runs on a new
                ' connection.
                If n숫자 < 2000 OrElse n숫자 > config.x가상시계.Year Then
                    lstItem.Cells.Get(nRow, 2).Text = "해당년부터 조회"
                    lstItem.Cells.Get(nRow, 3).Text = lstItem.Cells.Get(nRow, 2).Text
                End If
                config.svSTARTYEAR = util.drVAL(lstItem.Cells.Get(nRow, 2).Text, True)
                conn = New OleDb.OleDbConnection(config.ConnStr)
                conn.Open() : DBUtil.YYCHECK(conn, False) : conn.Close()

            Case "EDB로그인폴더", "DB로그인폴더", "ONE폴더", "EDB로그인폴더2", "DB로그인폴더2"

                s문자 = lstItem.Cells.Get(nRow, 2).Text.Trim
                ' A backslash is appended to folder paths, so "C:\Data" becomes "C:\Data\". The
                ' folder must contain Login.txt or the cell is cleared; an empty path is accepted.
                If s문자.Length > 0 AndAlso util.drRIGHT(s문자, 1) <> "\" Then
                    s문자 &= "\"
                End If
                If s문자.Length > 0 AndAlso Not File.Exists(s문자 & "Login.txt") Then
                    util.SIGN(s문자 & "Login.txt 파일이 존재하지 않습니다.", 2, "경로를 찾습니다.", True, False, True)
                    s문자 = ""
                End If
                lstItem.Cells.Get(nRow, 2).Text = s문자
                lstItem.Cells.Get(nRow, 3).Text = s문자

        End Select
        Call F컬러체크(nRow, lstItem.Cells(nRow, 2).Text)
    End Sub
    Private Sub axvItem_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpItem.LeaveCell
        Dim nRow As Integer
        Dim mCol As Integer
        nRow = lstItem.ActiveRowIndex
        mCol = lstItem.ActiveColumnIndex
        Call F직접입력종료시(nRow, mCol)
    End Sub

    Private Sub FpItem_Leave(sender As Object, e As System.EventArgs) Handles FpItem.Leave
        Dim nRow As Integer
        Dim mCol As Integer
        nRow = lstItem.ActiveRowIndex
        mCol = lstItem.ActiveColumnIndex
        Call F직접입력종료시(nRow, mCol)

    End Sub
    ''' <summary>
    ''' Each keystroke in column 2 is copied into column 3, because saving reads column 3, not the
    ''' shown text.
    ''' </summary>
    Private Sub axvItem_TextChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpItem.EditChange

        Dim nRow As Integer
        Dim mCol As Integer
        nRow = lstItem.ActiveRowIndex
        mCol = lstItem.ActiveColumnIndex
        Select Case mCol
            Case 2

                lstItem.Cells.Get(nRow, 3).Text = lstItem.Cells.Get(nRow, 2).Text
                lstItem.Cells.Get(nRow, 4).Text = "수정됨"
                Call F저장플래그(True)
        End Select
    End Sub
    Private Sub axvItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' True sets the flag and enables Apply. False only clears the flag; Apply is disabled only by
    ''' F전체환경저장.
    ''' </summary>
    Public Sub F저장플래그(ByVal is저장표시 As Boolean)
        If is저장표시 Then
            s저장플래그 = True
            bt적용.Enabled = True
            bt적용.ForeColor = Color.Red
        Else
            s저장플래그 = False
        End If

    End Sub

    Private Sub bt메뉴바탕색_Click(sender As System.Object, e As System.EventArgs) Handles bt메뉴바탕색.Click
        ContextMenuStrip1.Show(bt메뉴바탕색, New Point(15, 15))
    End Sub


    ''' <summary>
    ''' Resets every setting of the current category to its default with util.cfg; in category 8 it
    ''' also overwrites existing override rows under the plain key. It then sets the flag so Apply
    ''' is enabled. Column 4 stays empty, so the next F자료저장 writes no rows.
    ''' </summary>
    Private Sub btDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDefault.Click
        Dim conn As OleDb.OleDbConnection

        Dim currPart As Integer
        Dim strCODE As String
        Dim i As Integer
        Dim keyValue As Object
        Dim foundID As Integer

        '분류 선택
        currPart = lstPart.ActiveRowIndex
        strCODE = lstPart.Cells(currPart, 0).Text
        '확인묻기
        If MsgBox("기존환경을 모두 초기화 하시겠습니까?", MsgBoxStyle.YesNo, strCODE & "전체 환경을 초기화 합니다.") = MsgBoxResult.No Then Exit Sub
        'default로 되돌리기
        For i = 0 To aa.GetUpperBound(0)
            util.cfg(aa(i, 2), aa(i, 0))
            If ddd = 8 Then
                keyValue = aa(i, 2)
                foundID = config.ini.dv.Find(keyValue)
                If foundID > -1 Then
                    config.ini.dv(foundID)("환경데이터") = aa(i, 0)
                    config.ini.ap.Update(config.ini.dt)
                End If
            End If
        Next
        Call F현재행()
        Call F화면_다시만들기()

        Call F저장플래그(True)
        '적용 버튼 활성화
        bt적용.Enabled = True
        bt적용.ForeColor = Color.Red

        conn = New OleDb.OleDbConnection(config.ConnStr) : conn.Open()
        Call MainUt.F작업로그기록(conn, "DefaultAll", strCODE, False, "", 0, "")
        conn.Close()

    End Sub

    Private Sub FpItem_EditModeOff(sender As System.Object, e As System.EventArgs) Handles FpItem.EditModeOff
    End Sub

    Private Sub FpItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpItem.KeyUp
        Dim nRow As Integer
        Dim mCol As Integer
        nRow = lstItem.ActiveRowIndex
        mCol = lstItem.ActiveColumnIndex
        If e.KeyCode = Keys.Enter AndAlso mCol = 2 Then
            Call F직접입력종료시(nRow, mCol)
        End If
    End Sub

    ''' <summary>
    ''' Pending edits are saved before cb선택아이디 changes, because F자료저장 appends that ID to the
    ''' override keys.
    ''' </summary>
    Private Sub cb아이디_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb아이디.SelectedIndexChanged
        If Not sp메뉴출력 Then Exit Sub
        Call F자료저장()
        cb선택아이디 = cb아이디.Text
        Me.Text = "환경설정: " & cb아이디.Text
        F초기_화면그리기()
    End Sub

    ''' <summary>
    ''' Same order for the mode switch: saving happens under the old mode, then the flag, ID
    ''' controls, header and checkbox texts follow the checkbox.
    ''' </summary>
    Private Sub ck아이디별_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ck아이디별.CheckedChanged
        If Not sp메뉴출력 Then Exit Sub
        Call F자료저장()

        sv아이디별환경 = ck아이디별.Checked
        cb아이디.Enabled = ck아이디별.Checked
        bt복사읽기.Visible = ck아이디별.Checked
        bt붙여넣기.Visible = ck아이디별.Checked
        If bt복사읽기.Visible Then
            ' Paste is enabled only while copied pairs are held.
            If aCopy.Count > 0 Then
                bt붙여넣기.Enabled = True
            Else
                bt붙여넣기.Enabled = False
            End If
        End If
        If ck아이디별.Checked Then
            cb선택아이디 = cb아이디.Text
            lstItem.ColumnHeader.Cells.Get(0, 0).Text = "사용안함" & vbCrLf & "(선택아이디)"
            cb1.TextTrue = "사용안함(선택아이디)"
            Me.Text = "환경설정: " & cb선택아이디
        Else
            cb선택아이디 = ""
            lstItem.ColumnHeader.Cells.Get(0, 0).Text = "사용안함"
            cb1.TextTrue = "사용안함"
            Me.Text = "시스템 전체 환경 설정"
        End If
        F초기_화면그리기()
    End Sub

    ''' <summary>
    ''' Works only with no pending edits. It reads the override rows whose 아이디 column equals the
    ''' selected ID and strips "_" &amp; ID from each key, so the pairs can be re-keyed for another
    ''' ID.
    ''' </summary>
    Private Sub bt복사읽기_Click(sender As System.Object, e As System.EventArgs) Handles bt복사읽기.Click
        If s저장플래그 Then
            util.SIGN("환경수정변경점이 있습니다." & vbCrLf & vbCrLf & "화면 변경전에" & vbCrLf & vbCrLf & """적용"" 버튼으로 변경된 환경을 반영해 주십시오!", 2, "경   고!", True, False, True)
            Exit Sub
        End If
        config.ini.F공통처리초기화읽기("", True)
        Dim dv As New DataView(config.ini.dt)
        dv.RowStateFilter = DataViewRowState.CurrentRows
        dv.RowFilter = "아이디='" & cb아이디.Text & "'"
        aCopy = New ArrayList
        Dim c As Integer
        Dim wx As String
        For c = 0 To dv.Count - 1
            With dv(c)
                wx = util.STRT(util.NullToStr(.Item("항목명")), "_" & cb아이디.Text, "")
                aCopy.Add(New String() {wx, util.NullToStr(.Item("환경데이터"))})
            End With
        Next

        If aCopy.Count > 0 Then
            bt붙여넣기.Enabled = True
            sCopyId = cb아이디.Text
            MsgBox(CStr(aCopy.Count) + "개 항목이 조회되었습니다." + vbCrLf + vbCrLf + "변경된 자료를 붙여넣을 아이디를 선택하신후" + vbCrLf + vbCrLf + """지정ID 붙여넣기"" 하십시요.", vbInformation, sCopyId)
        Else
            bt붙여넣기.Enabled = False
            sCopyId = ""
        End If
    End Sub

    ''' <summary>
    ''' Works only with no pending edits and a target ID different from the source. After
    ''' confirmation, it can first delete the target's override rows, then writes each copied pair
    ''' under the target ID.
    ''' </summary>
    Private Sub bt붙여넣기_Click(sender As System.Object, e As System.EventArgs) Handles bt붙여넣기.Click
        If s저장플래그 Then
            util.SIGN("환경수정변경점이 있습니다." & vbCrLf & vbCrLf & "화면 변경전에" & vbCrLf & vbCrLf & """적용"" 버튼으로 변경된 환경을 반영해 주십시오!", 2, "경   고!", True, False, True)
            Exit Sub
        End If

        If aCopy.Count = 0 Then
            util.SIGN("복사저장된 자료가 없습니다.", 1, "", True, False, True)
        End If

        If sCopyId = cb아이디.Text Then
            MsgBox("저장 소오스가 동일하여 목적지로 지정할 수 없습니다." & vbCrLf & vbCrLf & "원본 """ & sCopyId & """" & vbCrLf & vbCrLf & "대상  " & cb아이디.Text, MsgBoxStyle.Critical, "오   류!")
            Exit Sub
        End If
        '복사 붙여넣기
        If MsgBox("환경을 일치시키겠습니까?" & vbCrLf & vbCrLf & "원본 """ & sCopyId & """" & vbCrLf & vbCrLf & "대상  " & cb아이디.Text, MsgBoxStyle.YesNo, "자료붙여넣기!") = MsgBoxResult.No Then Exit Sub

        Dim to환경저장 As String = cb아이디.Text

        Dim dltc As Boolean
        If MsgBox("복사 하기전에" & vbCrLf & vbCrLf & "자료 수정내역을 복원하기 위해" & vbCrLf & vbCrLf & "대상아이디의 환경설정을" & vbCrLf & vbCrLf & "삭제한후 복사하겠습니까 ??", MsgBoxStyle.YesNo, "이전 환경설정 삭제여부") = MsgBoxResult.Yes Then
            dltc = True
        End If

        config.ini.F공통처리초기화읽기("", True)

        If dltc Then
            Dim dltvw As New DataView(config.ini.dt)
            dltvw.RowStateFilter = DataViewRowState.CurrentRows
            dltvw.RowFilter = "아이디='" & cb아이디.Text & "'"
            Dim dlitr As Integer
            ' The loop runs backwards, because each Delete removes a row from the view and shifts
            ' the indexes after it.
            For dlitr = dltvw.Count - 1 To 0 Step -1
                dltvw(dlitr).Delete()
            Next
        End If

        Dim i As Integer
        Dim dr As DataRow
        Dim idx As Integer
        Dim keyName As String
        For i = 0 To aCopy.Count - 1
            ' The key is rebuilt with the target ID; existing rows are updated, others added, and
            ' the table is pushed once at the end.
            keyName = aCopy(i)(0) & "_" & cb아이디.Text  '(KEY)선택아이디 붙여서 찾는다.
            idx = config.ini.dv.Find(keyName)
            If idx > -1 Then '수정
                config.ini.dv(idx)("환경데이터") = aCopy(i)(1)
            Else
                '추가
                dr = config.ini.dt.NewRow
                dr("항목명") = keyName
                dr("환경데이터") = aCopy(i)(1)
                config.ini.dt.Rows.Add(dr)
            End If
        Next
        config.ini.ap.Update(config.ini.dt)
        MsgBox(CStr(aCopy.Count) + "개 항목 환경자료를 붙여넣었습니다.", vbInformation, sCopyId)
        '환경고침
        Call F화면_다시만들기()

    End Sub

    ''' <summary>
    ''' Colors can be changed only in the variable-color mode, since F스프레드화면복원 ignores cfg가변창바탕색
    ''' when cfgFCOLOR is 0. On OK, Apply is enabled and the skin refreshed.
    ''' </summary>
    Private Sub ctm일반화면색상변경_Click(sender As System.Object, e As System.EventArgs) Handles ctm일반화면색상변경.Click
        If config.cfgFCOLOR = 0 Then
            MsgBox("기본 색상 화면에서는 색상을 변경할 수 없습니다.", MsgBoxStyle.Information, "알   림")
            Exit Sub
        End If
        Dim frm색상 As New myColor
        If frm색상.ShowDialog() = Windows.Forms.DialogResult.OK Then
            bt적용.Enabled = True
            bt적용.ForeColor = Color.Red
            Call F스프레드화면복원()
        End If
    End Sub

    Private Sub ctm거래처구분색상변경_Click(sender As System.Object, e As System.EventArgs) Handles ctm거래처구분색상변경.Click
        Dim frm색상 As New myColorGurKind
        frm색상.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores one setting chosen in a dialog rather than in the grid. util.cfg always gets the
    ''' value, and the key gets the ID suffix in per-ID mode. If an override row exists, its data is
    ''' replaced (unless the key is in svBeforeOptionString); otherwise only a "사용안함" entry is
    ''' logged. The table is pushed at the end.
    ''' </summary>
    Private Sub F전체환경읽기(ByVal p항목명 As String, ByVal p환경데이터 As String)
        Dim conn As OleDb.OleDbConnection
        Dim 수정밑추가 As String
        Dim key항목값 As String
        Dim is변경색상 As Boolean
        Dim foundID As Integer

        conn = New OleDb.OleDbConnection(config.ConnStr) : conn.Open()
        config.ini.F공통처리초기화읽기("", True)

        If sv아이디별환경 Then
            If config.ini.dv.Find(p항목명 & "_" & cb선택아이디) > -1 Then
                '선택아이디환경
                is변경색상 = True
            End If
        Else
            If config.ini.dv.Find(p항목명) > -1 Then
                '거래처기본환경
                is변경색상 = True
            End If
        End If

        util.cfg(p항목명, p환경데이터)

        If sv아이디별환경 Then
            p항목명 &= "_" & cb선택아이디
            수정밑추가 = "선택환경"
        Else
            수정밑추가 = "거래처환경"
        End If

        foundID = config.ini.dv.Find(p항목명)
        key항목값 = "설정값: " & p환경데이터

        If is변경색상 Then
            If foundID = -1 Then
                Dim dr As DataRow
                dr = config.ini.dt.NewRow

                dr("항목명") = p항목명
                dr("환경데이터") = p환경데이터

                config.ini.dt.Rows.Add(dr)
                Call MainUt.F작업로그기록(conn, 수정밑추가 & "설정에서 항목추가: " & key항목값, p선택현재, False, "", 0, "-")

            Else
                If Array.IndexOf(svBeforeOptionString, p항목명) = -1 Then
                    config.ini.dv(foundID)("환경데이터") = p환경데이터
                    Call MainUt.F작업로그기록(conn, 수정밑추가 & "설정에서 항목수정: " & key항목값, p선택현재, False, "", 0, "-")
                End If
            End If
        Else

            If foundID > -1 Then
                config.ini.dv(foundID).Delete()
                Call MainUt.F작업로그기록(conn, 수정밑추가 & "설정에서 항목삭제: " & key항목값, p선택현재, False, "", 0, "-")
            Else
                Call MainUt.F작업로그기록(conn, "- 사용안함: " & key항목값, p선택현재, False, "", 0, "- 사용안함체크")
            End If
        End If
        config.ini.ap.Update(config.ini.dt)

        conn.Close()
    End Sub

    Private Sub bt계좌조회환경_Click(sender As System.Object, e As System.EventArgs) Handles bt계좌조회환경.Click
        Dim aa As New TeltaDexACC

        If aa.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Occurrences of "|-|" are removed before the value is stored.
            Call F전체환경읽기("계좌정보", util.STRT(aa.p계좌정보, "|-|", ""))
        End If

    End Sub

    ''' <summary>
    ''' The stored value may carry "●" markers and is encrypted. It is stripped, decrypted and
    ''' edited through DATAREAD문자; when that returns True, it is re-encrypted and stored under the
    ''' usage or viewing key chosen by the clicked item's text.
    ''' </summary>
    Private Sub ctm원격전송정보_Click(sender As System.Object, e As System.EventArgs) Handles ctm원격전송정보.Click, ctm원격전송정보2.Click
        Dim amStr As String
        Dim ctm As MenuItem

        ctm = CType(sender, MenuItem)
        If ctm.Text = "● 원격전송정보" Then
            amStr = util.cfgRead("●약관동의파일사용함", "", "")
        Else
            amStr = util.cfgRead("약관동의파일사용함", "", "")
        End If

        If amStr <> "" Then
            amStr = util.STRT(amStr, "●", "")
            amStr = FEncry.F암호풀기(amStr)
        End If
        If util.DATAREAD문자("약관동의파일사용함", amStr) Then
            amStr = FEncry.F암호걸기(amStr, False)
            If ctm.Text = "● 원격전송정보" Then
                Call F전체환경읽기("약관동의사용여부", util.STRT(amStr, "●", ""))
            Else
                Call F전체환경읽기("약관동의보기여부", util.STRT(amStr, "●", ""))
            End If
        End If

    End Sub
    Private Sub bt검색_Click(sender As System.Object, e As System.EventArgs) Handles bt검색.Click
        F화면_다시만들기()
    End Sub
    Private Sub tb검색_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If e.KeyValue = Keys.Enter Then
            Me.bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub lb검색열지우기_Click(sender As System.Object, e As System.EventArgs) Handles lb검색열지우기.Click
        Me.tb검색.Text = ""
        Me.bt검색_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Asks for a date, one month back by default. It builds a four-character period from
    ''' characters 1–2 and 4–5 of the formatted date and reads the "/"-separated account names and
    ''' client codes from settings. It runs the insert, shows any error, and always closes the
    ''' connection.
    ''' </summary>
    Private Sub ctm여신한도일괄계산_Click(sender As System.Object, e As System.EventArgs) Handles ctm여신한도일괄계산.Click
        Dim ins As String
        Dim conn As OleDb.OleDbConnection
        Dim sms As OleDb.OleDbCommand
        Dim as연도365 As askDate
        Dim ins일자 As String
        as연도365 = New askDate
        as연도365.Text = "연동자료 삽입"
        as연도365.dt1.Value = Now.AddMonths(-1)
        If Not as연도365.ShowDialog() = Windows.Forms.DialogResult.OK Then Exit Sub

        ins일자 = util.DTOC(as연도365.dt1.Value, False, 0)
        If MsgBox("기초전표를 생성을 시작합니다.", MsgBoxStyle.YesNo, util.drLEFT(ins일자, 5)) <> MsgBoxResult.Yes Then Exit Sub
        ins = 연동삽입문구생성(util.SUBS(ins일자, 1, 2) & util.SUBS(ins일자, 4, 2), util.cfgRead("계정과목명", "", ""), util.cfgRead("거래처코드", "", ""))
        If ins = "" Then Exit Sub
        conn = New OleDb.OleDbConnection(config.ConnStr)
        Try
            conn.Open()
            sms = conn.CreateCommand
            sms.CommandText = ins
            sms.ExecuteNonQuery()
            MsgBox("자료를 추가하였습니다.")
        Catch ex As Exception
            MsgBox(ex.Message, , "오류가 발생했습니다.")
        Finally
            conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the dialog with the stored value; on OK, stores the edited text with "●" markers
    ''' removed.
    ''' </summary>
    Private Sub ctm약관동의_Click(sender As System.Object, e As System.EventArgs) Handles ctm약관동의.Click
        Dim 약관동의파일사용함 As 약관동의
        약관동의파일사용함 = New 약관동의
        약관동의파일사용함.tb비고.Text = util.cfgRead("약관동의파일사용함", "", "")
        If 약관동의파일사용함.ShowDialog = Windows.Forms.DialogResult.OK Then
            Call F전체환경읽기("약관동의파일사용함", util.STRT(약관동의파일사용함.tb비고.Text, "●", ""))
        End If

    End Sub
    ''' <summary>
    ''' Builds an INSERT…SELECT that copies base rows into 연동관련_새기초자료 with amount 0. Only the first
    ''' three "/"-separated account names and client codes are used, with single quotes doubled.
    ''' Example: "2405" matches 년월 equal to "24" or "24105", or starting with "24105".
    ''' </summary>
    Private Function 연동삽입문구생성(ByVal p작년올해 As String,
                            ByVal p계정 As String,
                            ByVal p코드 As String) As String

        Try
            Dim g일의자리과목 As String
            Dim g십의자리과목 As String
            Dim ins As String
            Dim g코드배열 As String()
            Dim g계정배열 As String()
            Dim 월 As String
            g일의자리과목 = p작년올해.Substring(0, 2)
            ' Four-character input takes the month from index 2; otherwise from index 3, so
            ' "24-05" gives "05".
            If p작년올해.Length = 4 Then
                월 = p작년올해.Substring(2, 2)
            Else
                월 = p작년올해.Substring(3, 2)
            End If
            g십의자리과목 = g일의자리과목 & "1" & 월
            g계정배열 = p계정.Split("/")
            g코드배열 = p코드.Split("/")
            ins = "insert into 연동관련_새기초자료 (회사코드, 년월, 계정과목명, 거래처코드, 회사구분, 계정구분, 금액) " _
+ "select 회사코드, 년월, 계정과목명, 거래처코드, 회사구분, 계정구분, 0 from 연동관련_기초자료 where 계정과목명 in ('" & g계정배열(0).ToString.Replace("'", "''") _
+ "','" & g계정배열(1).ToString.Replace("'", "''") _
+ "','" & g계정배열(2).ToString.Replace("'", "''") _
+ "') and 거래처코드 in ('" & g코드배열(0).ToString.Replace("'", "''") _
+ "','" & g코드배열(1).ToString.Replace("'", "''") _
+ "','" & g코드배열(2).ToString.Replace("'", "''") _
+ "') and (년월 = '" & g일의자리과목.ToString _
+ "' or 년월 = '" & g십의자리과목.ToString _
+ "' or 년월 like '" & g십의자리과목.ToString _
+ "%')"
            Return ins
        Catch ex As Exception
            MsgBox(ex.Message, , "오류가 발생했습니다.")
            Return ""
        End Try

    End Function

End Class
