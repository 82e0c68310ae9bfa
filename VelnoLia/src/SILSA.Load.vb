Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel
Imports System.Drawing.Printing


Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The screen's layout setting: cfg키 names it and cfg기본값 stands in when nothing is stored;
    ''' cfgCUR keeps the string read at load, so closing writes only a changed layout, and cfg조건 is
    ''' its part from character 19 on.
    ''' </summary>
    Dim cfg키 As String
    Dim cfg기본값 As String
    Dim cfgCUR As String
    Dim cfg조건 As String
    ''' <summary>
    ''' Horizontal resolution of the screen, read at load.
    ''' </summary>
    Dim xDPI As Single

    ''' <summary>
    ''' Runs before the window closes: pending counts are offered for saving first, and if
    ''' F자료저장(False) returns False the close is cancelled and the layout is not stored.
    ''' </summary>
    Private Sub SILSA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the normal state first means the size and position written below are those of
        ' the normal window rather than a maximized or minimized one.
        Me.WindowState = FormWindowState.Normal
        If Not F자료저장(False) Then
            e.Cancel = True
            Exit Sub
        End If
        Dim i As Integer, CUR As String
        ' Layout is packed into one fixed-width string of height (4), width (4), top (5) and left
        ' (5), followed by 3 characters per column width. coDISPLAY reads it back at the same
        ' offsets, so the widths here and the offsets there must change together.
        CUR = "" : CUR = CUR & drSTR(Me.Height, 4)
        CUR = CUR & drSTR(Me.Width, 4)
        CUR = CUR & drSTR(Me.Top, 5)
        CUR = CUR & drSTR(Me.Left, 5)
        For i = 0 To fpS.Columns.Count - 1
            CUR = CUR & drSTR(fpS.Columns(i).Width, 3)
        Next i
        ' The setting is written only when the layout differs from what was read at load.
        If cfgCUR <> CUR Then cfg(cfg키, CUR)
    End Sub

    Private Sub SILSA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim g As Graphics

        ' Lets the form see key presses before the focused control does.
        Me.KeyPreview = True

        ' The order matters: coVAR builds the grid columns, coDISPLAY then applies the stored
        ' widths to them, and coFORM clears the rows and locks the editable columns.
        coVAR()
        coDISPLAY()
        coFORM()


        dt1.Value = x가상시계
        '--------------------------------이월연도설정
        up이월연도.Minimum = svSTARTYEAR
        up이월연도.Maximum = x가상시계.Year
        up이월연도.Value = up이월연도.Maximum
        n작업연도 = up이월연도.Value
        '--------------------------------------------

        ctm품목최근거래.Enabled = ChkPass("500169", 23, "")
        ctm최근판매현황.Enabled = ChkPass("500173", 71, "")
        ctm품목원장.Enabled = ChkPass("500179", 3, "") And ChkPass("500181", 4, "")
        ' Building the branch list and the category list, and checking the head office radio
        ' button, all raise change events. bLoadFlag is still False at this point, so those handlers
        ' return without saving.
        Call F지점콤보만들기()
        Call coRELOAD()


        Me.rd본사.Checked = True
        Me.ctm현재고반영.Visible = False
        Me.bt전표발행.Enabled = False
        Me.fp.Enabled = False
        Me.cb지점.Enabled = False
        Me.cb장비선택.SelectedIndex = 0
        Me.cb검색.DataSource = {"코드", "명칭", "거래처코드"}
        Me.ctm로트재고초기화0처리.Enabled = F특수업종(14)

        ' Handlers that save and reset the grid run only after this flag is set.
        bLoadFlag = True

        g = Me.CreateGraphics()
        Try
            xDPI = g.DpiX
        Finally
            g.Dispose()
        End Try
        ' On screens above 100 DPI the equipment combo uses the standard style instead of the flat
        ' one.
        If xDPI > 100 Then
            Me.cb장비선택.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        End If

    End Sub
    Private Sub coDISPLAY()
        Dim c As String, i As Integer, j As Integer
        ' Reads the packed layout string and falls back to cfg기본값 when it is blank. The arguments
        ' to F폼조정_독립 are top (chars 9–13), left (14–18), width (5–8) and height (1–4).
        cfgCUR = cfgRead(cfg키, cfg기본값, "")
        If cfgCUR.Trim = "" Then cfgCUR = cfg기본값
        Call F폼조정_독립(Me, drVAL(SUBS(cfgCUR, 9, 5), True), drVAL(SUBS(cfgCUR, 14, 5), True), drVAL(SUBS(cfgCUR, 5, 4), True), drVAL(SUBS(cfgCUR, 1, 4), True), False)
        cfg조건 = SUBS(cfgCUR, 19, 10000000)
        c = cfg조건
        For i = 0 To fpS.Columns.Count - 1
            ' Column i is read at offset i*3+1 of the text that starts at char 19. For example,
            ' column 2 comes from chars 7–9 of that text. A stored 0 or a missing value becomes
            ' width 2.
            j = drVAL(SUBS(c, i * 3 + 1, 3), True)
            fpS.Columns(i).Width = IIf(j = 0, 2, j)
        Next i
    End Sub

    Private Sub coFORM()
        ' Empties the count grid and locks its editable columns again. SAVE also calls this after
        ' writing.
        fpS.RowCount = 0 : coSTART(False)
    End Sub
    Private Sub rd본사_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본사.CheckedChanged

        ' Visibility is set before the loading check so the branch combo is already correct during
        ' startup.
        Me.cb지점.Visible = Me.rd지점.Checked
        If Not Me.bLoadFlag Then
            Exit Sub
        End If

        ' Any pending counts are saved before the mode changes, because the rows on screen belong
        ' to the previous mode.
        F자료저장(True)

        Me.cb지점.Enabled = Me.rd지점.Checked
        Me.lb거래처코드.Enabled = Me.rd지점.Checked

        If Me.rd본사.Checked = True Then
            ' m본사지점구분 selects the save path in SAVE: 1 writes the head office count, 2 writes the
            ' branch count for the code in lb거래처코드.
            m본사지점구분 = 1
            Me.Text = "실사입력---(본사)"
        Else
            m본사지점구분 = 2
            Me.Text = "실사입력---( " & Me.cb지점.Text
        End If

        ' After a switch the grid stays disabled until data is loaded again for the new choice.
        Me.bt전표발행.Enabled = False
        Me.fp.Enabled = False

    End Sub
    Private Sub cb지점_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb지점.SelectedIndexChanged

        If Not Me.bLoadFlag Then
            Exit Sub
        End If

        F자료저장(False)

        ' OUTARR is 1-based, so combo index 0 maps to OUTARR(1). The code shown in the label
        ' becomes 재고처 in SAVE.
        Me.lb거래처코드.Text = OUTARR(Me.cb지점.SelectedIndex + 1)
        Me.Text = "실사입력---( " & Me.cb지점.Text

        Me.bt전표발행.Enabled = False
        Me.fp.Enabled = False

    End Sub
    Private Sub F지점콤보만들기()
        Dim cls지점고정 As C지점고정

        cls지점고정 = New C지점고정()

        cls지점고정.F지점콤보만들기(cb지점, False)
        ' If there are no branches, branch mode is turned off. Otherwise the first branch and its
        ' code are preselected.
        If Me.cb지점.Items.Count = 0 Then
            Me.rd지점.Enabled = False : Me.rd지점.Checked = False
        Else
            Me.cb지점.SelectedIndex = 0
            Me.lb거래처코드.Text = OUTARR(1)
        End If

    End Sub
    Private Sub coRELOAD()
        Dim dt대분류 As DataTable, da대분류 As OleDb.OleDbDataAdapter, i As Integer, dr As DataRowView, sql As String
        Dim conn As OleDb.OleDbConnection

        conn = New OleDb.OleDbConnection(ConnStr)


        ' Only category codes 5 to 20 inclusive are listed. Fill opens and closes the connection
        ' by itself.
        sql = "select 대분류코드, 대분류명 from jego32 where 대분류코드 >= 5 and 대분류코드 <=20"
        Me.Fps대분류.RowCount = 0

        da대분류 = New OleDb.OleDbDataAdapter(sql, conn)
        dt대분류 = New DataTable
        da대분류.Fill(dt대분류)
        ' Rows are read through the sorted DefaultView, so the grid shows categories in code order
        ' whatever order the query returns.
        dt대분류.DefaultView.Sort = "대분류코드"

        Me.Fps대분류.RowCount = dt대분류.DefaultView.Count
        For i = 0 To dt대분류.DefaultView.Count - 1
            dr = dt대분류.DefaultView.Item(i)
            Fps대분류.Cells(i, 0).Text = dr.Item("대분류코드")
            Fps대분류.Cells(i, 1).Text = dr.Item("대분류명")
            dr = Nothing
        Next i

        ' Clears the selected category until the user enters a row.
        lb대분류코드.Text = 0
        lb대분류명.Text = ""
    End Sub

    Private Sub coVAR()
        unicls1 = New fp유틸(Fp대분류)
        With unicls1
            ' spFIELD rows hold a column caption and a display format. The second value is also
            ' used in fp_ColumnWidthChanged to group columns that share a width.
            .spFIELD = New String(,) {{"분류코드", "", ""}, _
                                      {"분류명", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With
        Fp대분류.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        Fps대분류.RowCount = 40
        Fps대분류.Columns(0, 1).Locked = True
        Fps대분류.OperationMode = OperationMode.SingleSelect
        Fps대분류.Rows.Default.Resizable = False

        Fps대분류.Columns(0).Width = 40
        Fps대분류.Columns(1).Width = 200

        mFp유틸 = New fp유틸(fp)
        With mFp유틸
            .spFIELD = New String(,) {{"품목코드", "", ""}, _
                                      {"품명", "", ""}, _
                                      {"단위", "", ""}, _
                                      {"크기", "", ""}, _
                                      {"규격", "", ""}, _
                                      {"원산지", xxPICEA, ""}, _
                                      {"제조사", xxPICEA, ""}, _
                                      {"공급사", xxPICEA, ""}, _
                                      {"결산정보등록", xxPICEA, ""}, _
                                      {"예비", xxPICEA, ""}, _
                                      {"관리구분", xxPICPR, ""}, _
                                      {"판매단위", "", ""}, _
                                      {"환산율", "", ""}}
            ' Further columns come from ItemUT.jegocom배열; columns such as 실사량, 전산재고량, import and
            ' products_idx are found by name through pos.
            .spEXTEND = ItemUT.jegocom배열
            .fp정의(False, True)
        End With
        fpS.RowCount = 40 : fpS.Rows.Default.Resizable = False
        fpS.Columns(0, fpS.ColumnCount - 1).Locked = True

        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fpS.ColumnHeader.Cells(0, mFp유틸.pos("환산율", True, True), 0, mFp유틸.pos("단위", True, True)).ForeColor = Color.Blue
        fpS.Columns(mFp유틸.pos("품목코드", True, True), mFp유틸.pos("단위", True, True)).BackColor = Color.PaleGreen
        fpS.ColumnHeader.Cells(0, mFp유틸.pos("대수량", True, True), 0, mFp유틸.pos("단위2", True, True)).ForeColor = Color.Blue
        fpS.Columns(mFp유틸.pos("대수량", True, True), mFp유틸.pos("단위2", True, True)).BackColor = Color.PaleGreen
        fpS.FrozenColumnCount = 3
        fpS.Columns(0, fpS.ColumnCount - 1).AllowAutoSort = True

        If cfgFCOLOR = 0 Then
            Me.Fps대분류.ActiveSkin = BlackSkin
            Me.fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Me.Fps대분류.ActiveSkin = YellowSkin
            Me.fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If

        If xTEST = False Then
            ' Unless xTEST is set, every column from import to the last one is hidden.
            fpS.Columns(mFp유틸.pos("import", True, True), fpS.Columns.Count - 1).Visible = False
        End If
    End Sub
    Private Sub coSTART(ByVal a As Boolean)
        ' When a is True, the 판매단위–환산율 and 대수량–단위2 ranges are unlocked and the grid enters edit
        ' mode; when False, they are locked.
        fpS.Columns(mFp유틸.pos("판매단위", True, True), mFp유틸.pos("환산율", True, True)).Locked = Not a
        fpS.Columns(mFp유틸.pos("대수량", True, True), mFp유틸.pos("단위2", True, True)).Locked = Not a
        fp.EditMode = a
    End Sub
    Private Sub Fp대분류_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp대분류.EnterCell
        If Not Me.bLoadFlag Then
            Exit Sub
        End If

        '다른 품목 선택 후 처리
        F자료저장(True)
        Dim 선택행 As Integer = Fps대분류.ActiveRowIndex
        If Me.Fp대분류.Enabled Then
            ' The empty or no-row check applies only while the category grid is enabled.
            If 선택행 = -1 Or Fps대분류.RowCount = 0 Then
                Exit Sub
            End If
        End If

        Fps대분류.AddSelection(선택행, 0, 1, 1)
        Me.lb대분류코드.Text = Fps대분류.Cells(선택행, 0).Text
        Me.lb대분류명.Text = Fps대분류.Cells(선택행, 1).Text
        Me.bt전표발행.Enabled = False : Me.fp.Enabled = False

    End Sub
    Private Sub fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        Dim r As Integer, c As Integer
        r = fpS.ActiveRowIndex : c = fpS.ActiveColumnIndex

        ' Marks the row as changed. SAVE writes only rows whose import cell is not empty.
        fpS.Cells(r, mFp유틸.pos("import", True, True)).Text = "1"

        If c = mFp유틸.pos("실사량", True, True) Then
            ' Difference is counted minus book stock, formatted with xxPICEA. For example, a count
            ' of 12 against book stock of 15 gives -3.
            fpS.Cells(r, mFp유틸.pos("차이량", True, True)).Text = TRA(drVAL(fpS.Cells(r, mFp유틸.pos("실사량", True, True)).Text, True) - drVAL(fpS.Cells(r, mFp유틸.pos("전산재고량", True, True)).Text, True), xxPICEA, "", -1, -1)
        End If
        ' Cleared again at the end of SAVE.
        is저장허용 = True
    End Sub
    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        fp.EditMode = True

    End Sub

    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        Dim j As FarPoint.Win.Spread.CellType.GeneralEditor
        j = Me.fp.EditingControl
        j.BackColor = Color.GreenYellow
        j.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
    End Sub
    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, _
                        ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) _
                          Handles fp.ColumnWidthChanged

        Dim i, j, k, r As Integer

        r = fpS.ColumnHeader.RowCount - 1
        k = e.ColumnList(0).Column

        If mFp유틸.spFIELD.GetUpperBound(0) > -1 Then
            ' When a defined column with a format is resized, every other defined column with the
            ' same format gets the same width. For example, widening 원산지 also widens 제조사, 공급사,
            ' 결산정보등록 and 예비.
            If mFp유틸.spFIELD.GetUpperBound(0) >= k AndAlso mFp유틸.spFIELD(k, 1) <> "" Then
                For i = 0 To mFp유틸.spFIELD.GetUpperBound(0)
                    If i <> k Then
                        If mFp유틸.spFIELD(k, 1) = mFp유틸.spFIELD(i, 1) Then
                            fpS.ColumnHeader.Cells(r, i).Column.Width = fpS.ColumnHeader.Cells(r, k).Column.Width
                        End If
                    End If
                Next i
            ElseIf k > mFp유틸.spFIELD.GetUpperBound(0) Then
                ' A resized column beyond the defined fields passes its width to all other
                ' extension columns.
                For i = mFp유틸.spFIELD.GetUpperBound(0) + 1 To fpS.ColumnCount - 1
                    If i <> k Then
                        fpS.ColumnHeader.Cells(r, i).Column.Width = fpS.ColumnHeader.Cells(r, k).Column.Width
                    End If
                Next i
            End If
        End If

        For i = 0 To fp.Sheets(j).ColumnCount - 1
            fpS.Columns.Get(i).Width = fp.Sheets(0).Columns.Get(i).Width
        Next i
    End Sub

    Private Sub SAVE()
        Dim j, j1, j2, i As Integer, k As String, n As Decimal
        Dim Conn As OleDb.OleDbConnection, mysql As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader, MsgTxt As String

        ' The year of dt1 chooses the yearly table through cYY, for example jago plus the suffix
        ' for that year.
        j2 = dt1.Value.Year
        Conn = New OleDb.OleDbConnection(ConnStr)
        Conn.Open()
        mysql = Conn.CreateCommand

        For i = 0 To fpS.RowCount - 1
            j1 = drVAL(fpS.Cells(i, mFp유틸.pos("재고월", True, True)).Text, True)
            j = fpS.Cells(i, mFp유틸.pos("products_idx", True, True)).Value
            k = fpS.Cells(i, mFp유틸.pos("제조번호", True, True)).Text.Trim
            n = drVAL(fpS.Cells(i, mFp유틸.pos("실사량", True, True)).Text, True)
            If Me.fpS.Cells(i, mFp유틸.pos("import", True, True)).Text <> "" Then
                '*********
                If m본사지점구분 = 1 Then
                    ' Head office counts go to jago, keyed by the row's products_idx.
                    mysql.CommandText = "update jago set 본사실사량 = " & n & " where 재고번호 = " & j
                Else
                    ' For a branch, a row that already has 재고월 updates the row found with it.
                    ' Otherwise, if a 제조번호 is present, the existing row for this product and
                    ' branch is looked up; it is updated if found, and a new row with product,
                    ' branch code and count is inserted if not. A row with neither writes nothing.
                    If j1 > 0 Then
                        mysql.CommandText = "update jago" & cYY(j2) & " set 지점실사량 = " & n & " where 재고번호 = " & j1
                    ElseIf k <> "" Then
                        mysql.CommandText = "select 재고월 from jago" & cYY(j2) & " where 재고번호 = " & j & " and 재고처 = " & drVAL(Me.lb거래처코드.Text, True)
                        dr = mysql.ExecuteReader()
                        If dr.Read Then j1 = dr.Item("재고월")
                        dr.Close()
                        If j1 > 0 Then
                            mysql.CommandText = "update jago" & cYY(j2) & " set 지점실사량 = " & n & " where 재고번호 = " & j1
                        Else
                            mysql.CommandText = "insert into jago" & cYY(j2) & " (재고번호, 재고처, 지점실사량) values (" & j & ", " & drVAL(Me.lb거래처코드.Text, True) & ", " & n & ")"
                        End If
                    Else
                        mysql.CommandText = ""
                    End If
                End If
                Try
                    If mysql.CommandText <> "" Then mysql.ExecuteNonQuery()
                Catch exc As Exception
                    MsgTxt = (exc.Message & " 가 발생되었습니다. 작업을 중단합니다.") : MsgBox(MsgTxt)
                End Try
            End If
        Next i
        ' The save is logged under the selected category name, and the grid is then cleared and
        ' relocked.
        Call F작업로그기록(Conn, Me.lb대분류명.Text, "에 대해서", False, "", 0, "실사자료저장")
        Conn.Close() : is저장허용 = False
        Call coFORM()
    End Sub
End Class
