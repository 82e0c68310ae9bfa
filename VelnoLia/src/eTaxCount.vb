Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

''' <summary>
''' Loads invoices for the picked range of 청구일자 into one grid, either one row per invoice or one row
''' per business number with a count, and keeps the window's size, position and column widths in a
''' settings string between sessions.
''' </summary>
Public Class eTaxCount
    Private aCODE아님 As Integer() = {}
    ''' <summary>
    ''' Stays False until the end of the Load handler, so the combo and checkbox change handlers do
    ''' not query while the form is still being set up.
    ''' </summary>
    Private bLOAD As Boolean = False
    Private fpHelper As fp유틸

    ''' <summary>
    ''' Column-width part of the saved settings, three characters per column in sheet column order.
    ''' </summary>
    Private s폼환경값_화면 As String
    ''' <summary>
    ''' Settings string as read at load; the Closing handler compares against it so unchanged
    ''' settings are not rewritten.
    ''' </summary>
    Private s폼환경값 As String = ""
    Private info1 As String = "도서명"
    Private s환경파일 As String = "eTaxCount"
    Private s업종 As String

    Private dt1Copy As New DataTable
    ''' <summary>
    ''' Holds the rows of the most recent query and is replaced on every F조회 call.
    ''' </summary>
    Private dt2Copy As New DataTable

    Private f인쇄 As frmPRINT

    Private Sub eTaxCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dt1.MinDate = CTOD("2009-01-01")
        dt2.MinDate = CTOD("1990-01-01")


        ' Both pickers are capped at the server clock, so a range can never end later than the
        ' server's current time.
        dt1.MaxDate = x서버시계
        dt2.MaxDate = x서버시계

        ' The first eight characters of the date text plus 01 give the first day of the current
        ' month, in the same yyyy-MM-dd form CTOD is given above, so the range defaults to month
        ' start through today.
        dt1.Value = CTOD(drLEFT(DTOC(x서버시계, False, 0), 8) & "01")
        dt2.Value = x서버시계

        Me.cb양식.DataSource = {"엑셀리스트", "사업자등록번호별"}
        ' Setting the index raises SelectedIndexChanged, but bLOAD is still False so no query runs
        ' here; the first query is the explicit F조회 call near the end of Load.
        Me.cb양식.SelectedIndex = 1

        ' Only users whose xJIGWON is A or B see the delete button.
        If xJIGWON <> "A" AndAlso xJIGWON <> "B" Then
            Me.bt삭제.Visible = False
        End If

        fpHelper = New fp유틸(fp)
        ' Each row names one grid column by its header text; F조회 and the click handlers find
        ' columns only through fpHelper.pos with these names, so renaming a header here means
        ' renaming it in every pos call.
        fpHelper.spFIELD = New String(,) { _
        {"선택", _
         "", _
         ""}, _
         {"사업자번호", _
          "", _
          ""}, _
          {"사업자상호", _
           "", _
           ""}, _
           {"총계정보합계금액", _
            "", _
            ""}, _
            {"승인번호", _
             "", _
             ""}, _
             {"비고", _
              "", _
              ""}, _
             {"전송일자", _
              "", _
              ""}, _
             {"청구일자", _
              "", _
              ""}, _
             {"공급가액", _
              "", _
              xxPICGUM}, _
             {"VAT", _
              "", _
              xxPICGUM}, _
             {"합계", _
              "", _
              ""}, _
              {"이체구분코드", _
               "", _
               ""}, _
               {"기관구분코드", _
                "", _
                ""}, _
                {"발행년도", _
                 "", _
                 ""}, _
                 {"발행사업자번호", _
                  "", _
                  ""}, _
                  {"청구건수", _
                   "", _
                   ""}, _
                   {"총세금계산서건수", _
                    "", _
                    ""}}

        fpHelper.spEXTEND = New String(,) {}


        fpHelper.fp정의(False, True) '필드정의
        Dim chk As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        chk.ThreeState = False
        chk.TextTrue = "--선택--"
        chk.TextFalse = ""
        ' This column is left unlocked; with the sheet protected and every other cell locked by
        ' default below, it is the only place the user can edit.
        Me.fpS.Columns(fpHelper.pos("선택", True, True)).CellType = chk
        Me.fpS.Columns(fpHelper.pos("선택", True, True)).Locked = False
        Me.fpS.Columns(fpHelper.pos("약품번호", True, True)).Visible = False
        '정렬가능 = true
        For 열 As Integer = 1 To Me.fpS.Columns.Count - 1
            Me.fpS.Columns(열).AllowAutoSort = True
        Next

        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        CType(fpS.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False

        If cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If
        ' Protection applies only to cells whose style is locked, which DefaultStyle.Locked makes
        ' the default.
        fpS.Protect = True
        fpS.OperationMode = OperationMode.Normal
        fpS.DefaultStyle.Locked = True

        Me.fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        '셀단위->로우단위
        Me.fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Me.fpS.Columns(0).Visible = False

        s폼환경값 = cfgRead(s환경파일, info1, "")
        ' The saved string begins with height in four characters, width in four, top in five and
        ' left in five, the layout the Closing handler writes; these slices pass top (from 9),
        ' left (from 14), width (from 5) and height (from 1).
        F폼조정_독립(Me, CInt(drVAL(SUBS(s폼환경값, 9, 5), True)), CInt(drVAL(SUBS(s폼환경값, 14, 5), True)), CInt(drVAL(SUBS(s폼환경값, 5, 4), True)), CInt(drVAL(SUBS(s폼환경값, 1, 4), True)), False)
        '개인별환경
        s폼환경값_화면 = SUBS(s폼환경값, 19, 10000000)
        F조회환경_필드()
        Call F조회()

        bLOAD = True

    End Sub

    Public Sub F조회환경()
    End Sub

    ''' <summary>
    ''' Column i reads characters i*3+1 to i*3+3 of the width part; for i = 2 that is characters 7
    ''' to 9. A missing or zero width falls back to 50, so a run with no saved settings still gets
    ''' usable columns.
    ''' </summary>
    Private Sub F조회환경_필드()
        For i As Integer = 0 To Me.fpS.Columns.Count - 1
            Dim n폭 As Integer = CInt(drVAL(SUBS(s폼환경값_화면, i * 3 + 1, 3), True))
            Me.fpS.Columns(i).Width = IIf(n폭 = 0, 50, n폭)
        Next
    End Sub

    Private Sub bt불러오기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
        F조회()
    End Sub

    ''' <summary>
    ''' Builds the settings string in the layout Load slices apart: height 4, width 4, top 5, left
    ''' 5, then 3 characters per column width. It is written only when it differs from what was
    ''' loaded.
    ''' </summary>
    Private Sub eTaxCount_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        '환경저장
        Dim rtn As String = ""
        rtn += drSTR(Me.Height, 4)
        rtn += drSTR(Me.Width, 4)
        rtn += drSTR(Me.Top, 5)
        rtn += drSTR(Me.Left, 5)
        For i As Integer = 0 To Me.fpS.Columns.Count - 1
            rtn += drSTR(Me.fpS.Columns(i).Width, 3)
        Next
        If s폼환경값 <> rtn Then
            Call cfg(s환경파일, rtn)
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the 세금계산서 table for the dt1 to dt2 range; cb양식 index 0 lists each
    ''' invoice, index 1 groups rows by 사업자번호 and counts them. Called from Load, the load button,
    ''' and the combo and checkbox handlers.
    ''' </summary>
    Private Sub F조회()

        Me.Cursor = Cursors.WaitCursor

        Dim con1 As New OleDbConnection(HostTax싱크ConnStr)

        Dim select1 As String = ""
        Dim select2 As String = ""
        Dim s거래처 As String = ""
        Dim datatable월 As OleDbDataAdapter


        Dim sqlstr1 As String
        Dim sqlstr2 As String = ""

        Dim s일자1 As String
        Dim s일자2 As String

        s일자1 = DTOC4(dt1.Value, False)
        s일자2 = DTOC4(dt2.Value, False)

        ' Index 0 fetches every column for the per-invoice list; index 1 needs only the number and
        ' name for counting.
        Select Case cb양식.SelectedIndex
            Case 0
                select1 = "" & _
                    "  SELECT * "
            Case 1
                select1 = "" & _
                    "  SELECT 사업자번호, 사업자상호 "
        End Select

        ' The partner is the 사업자상호 of the active row, matched anywhere in the stored name through
        ' LIKE with % on both sides; with an empty grid the checkbox has no effect and the whole
        ' range is loaded.
        If ck거래처검색.Checked And Me.fpS.RowCount > 0 Then
            Dim nR As Integer = Me.fpS.ActiveRowIndex
            s거래처 = Me.fpS.Cells(nR, fpHelper.pos("사업자상호", True, True)).Text
            select2 = " AND 세금계산서.사업자상호 like ? "

        End If

        ' The dashes are stripped so both bounds compare as text against 청구일자 in the
        ' eight-character form the per-invoice branch splits into year, month and day; BETWEEN
        ' includes both end days.
        select1 = "" & _
            " SELECT * from ( " & _
            select1 & _
            "  FROM 세금계산서 " & _
            "  WHERE 청구일자 between '" & STRT(s일자1, "-", "") & "' And '" & STRT(s일자2, "-", "") & "' " & _
            select2 & _
            ")"

        datatable월 = New OleDbDataAdapter(select1, con1)
        If select2 <> "" Then
            ' OleDb binds ? placeholders by position and ignores the name, so this must stay the
            ' only parameter while the date bounds are written into the text.
            datatable월.SelectCommand.Parameters.AddWithValue("@거래처", "%" & s거래처 & "%")
        End If

        dt2Copy = New DataTable
        Try
            ' On failure the error is reported and shown, and dt2Copy remains the empty table made
            ' just above, so the grid ends up with zero rows.
            datatable월.Fill(dt2Copy)
        Catch er As Exception
            F에러리포트("sql문 : " & er.Message, "eTaxCount F조회", False)
            MsgBox(er.Message, MsgBoxStyle.Critical, "Sql오류")
            Me.Cursor = Cursors.Arrow
        End Try

        ' Clearing the rows first drops every cell from the previous load before the new count is
        ' set.
        Me.fpS.RowCount = 0

        Select Case cb양식.SelectedIndex
            Case 0
                Me.fpS.RowCount = dt2Copy.Rows.Count
                For i As Integer = 0 To dt2Copy.Rows.Count - 1
                    With dt2Copy.Rows(i)
                        Me.fpS.Cells(i, 0).Value = False

                        sqlstr1 = NullToStr(.Item("청구일자"))

                        ' 청구일자 is shown with dashes inserted after the fourth and sixth
                        ' characters.
                        Me.fpS.Cells(i, fpHelper.pos("청구일자", True, True)).Text = SUBS(sqlstr1, 1, 4) & "-" & SUBS(sqlstr1, 5, 2) & "-" & SUBS(sqlstr1, 7, 2)

                        Me.fpS.Cells(i, fpHelper.pos("사업자번호", True, True)).Text = NullToStr(.Item("사업자번호"))
                        Me.fpS.Cells(i, fpHelper.pos("사업자상호", True, True)).Text = NullToStr(.Item("사업자상호"))
                        Me.fpS.Cells(i, fpHelper.pos("승인번호", True, True)).Text = NullToStr(.Item("승인번호"))
                        Me.fpS.Cells(i, fpHelper.pos("비고", True, True)).Text = NullToStr(.Item("비고"))

                        Me.fpS.Cells(i, fpHelper.pos("전송일자", True, True)).Text = P전자계산서상태(NullToStr(.Item("전송결과")), False)

                        Me.fpS.Cells(i, fpHelper.pos("공급가액", True, True)).Text = TRG(NullToNum(.Item("공급가액")), xxPICGUM, "0")
                        Me.fpS.Cells(i, fpHelper.pos("VAT", True, True)).Text = TRG(NullToNum(.Item("VAT")), xxPICGUM, "0")
                        ' The total is recomputed from the two fields rather than read from the
                        ' row; 10000 supply plus 1000 VAT gives 11000.
                        Me.fpS.Cells(i, fpHelper.pos("합계", True, True)).Text = TRG(NullToNum(.Item("공급가액")) + NullToNum(.Item("VAT")), xxPICGUM, "0")

                        Me.fpS.Cells(i, fpHelper.pos("이체구분코드", True, True)).Text = NullToStr(.Item("이체구분코드"))
                        Me.fpS.Cells(i, fpHelper.pos("기관구분코드", True, True)).Text = NullToStr(.Item("기관구분코드"))
                        Me.fpS.Cells(i, fpHelper.pos("발행년도", True, True)).Text = NullToStr(.Item("발행년도"))

                        Me.fpS.Cells(i, fpHelper.pos("청구건수", True, True)).Value = NullToNum(.Item("청구건수"))
                        Me.fpS.Cells(i, fpHelper.pos("총세금계산서건수", True, True)).Value = NullToNum(.Item("총세금계산서건수"))
                        Me.fpS.Cells(i, fpHelper.pos("발행사업자번호", True, True)).Text = NullToStr(.Item("발행사업자번호"))


                        Me.fpS.Cells(i, fpHelper.pos("총계정보합계금액", True, True)).Text = ""

                    End With
                Next
                Me.Text = "세금계산서 월별통계 : " & Me.fpS.RowCount & "건"
            Case 1

                ' Three parallel lists share one index per business number: the first 사업자상호 seen
                ' for it, the number itself, and its row count.
                Dim al사업자상호 As New ArrayList
                Dim al사업자번호 As New ArrayList
                Dim al건수 As New ArrayList

                For i As Integer = 0 To dt2Copy.Rows.Count - 1
                    With dt2Copy.Rows(i)


                        sqlstr2 = NullToStr(.Item("사업자번호"))
                        ' A linear IndexOf finds an earlier entry; for numbers A, B, A the lists
                        ' end as [A, B] with counts [2, 1], and a differing name on a later row of
                        ' A is not kept.
                        Dim i위치 As Integer = al사업자번호.IndexOf(sqlstr2)
                        If i위치 = -1 Then
                            al사업자상호.Add(NullToStr(.Item("사업자상호")))
                            al사업자번호.Add(sqlstr2)
                            al건수.Add(1)
                        Else
                            al건수(i위치) += 1
                        End If

                    End With
                Next

                Me.fpS.RowCount = al사업자상호.Count
                For i As Integer = 0 To al사업자상호.Count - 1
                    Me.fpS.Cells(i, 0).Value = False
                    Me.fpS.Cells(i, fpHelper.pos("사업자상호", True, True)).Text = al사업자상호(i)
                    Me.fpS.Cells(i, fpHelper.pos("사업자번호", True, True)).Text = al사업자번호(i)
                    Me.fpS.Cells(i, fpHelper.pos("총세금계산서건수", True, True)).Text = TRA(al건수(i))
                Next

                Dim sortinfo(0) As FarPoint.Win.Spread.SortInfo
                ' False makes the sort descending on the business-number text.
                sortinfo(0) = New SortInfo(fpHelper.pos("사업자번호", True, True), False, Comparer.Default)

                fpS.SortRows(0, Me.fpS.RowCount, sortinfo)

                Me.Text = "세금계산서 월별통계 : " & Me.fpS.RowCount & "건"
        End Select

        ' Making row 0 active and selected gives the partner filter a row to read when the
        ' checkbox is ticked next.
        If Me.fpS.RowCount > 0 Then
            Me.fpS.SetActiveCell(0, 0)
            Me.fpS.AddSelection(0, 0, 1, 1)
        End If

        ' Restores the load button from the red state the date pickers set, marking the grid as
        ' current for the shown range.
        bt불러오기.BackColor = Color.Transparent
        bt불러오기.ForeColor = Color.Black

        aCODE아님 = {}

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' A red load button tells the user the grid no longer matches the dates; changing a date does
    ''' not query by itself.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        bt불러오기.BackColor = Color.Red
        bt불러오기.ForeColor = Color.White
    End Sub

    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click

    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick

        ' A click on the header of column 0 sets every row to the opposite of row 0's value: if
        ' row 0 is checked, all rows become unchecked, otherwise all become checked.
        If Me.fpS.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            Dim bol As Boolean = CBool(Not Me.fpS.Cells(0, 0).Value)
            For i As Integer = 0 To Me.fpS.RowCount - 1
                Me.fpS.Cells(i, 0).Value = bol
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies the current sheet into a new print form, registers that form in config.al독립폼, hides
    ''' the check box column and the columns from 약품번호 to 주거래, then shows it modally.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click

        f인쇄 = New frmPRINT
        config.al독립폼.Add(New Object() {f인쇄, ""})
        f인쇄.Text = "세금계산서 통계"
        f인쇄.Title = f인쇄.Text

        f인쇄.c환경폭디폴트 = "90"

        f인쇄.fp.Sheets.Remove(f인쇄.fpS)
        ' The print form's own sheet is removed first so the clone becomes Sheets(0), which the
        ' With block below edits.
        f인쇄.fp.Sheets.Add(fpUTIL.fpClone(Me.fpS))

        With f인쇄.fp.Sheets(0)
            .Columns(fpHelper.pos("선택", True, True)).Visible = False
            .Columns(fpHelper.pos("약품번호", True, True), fpHelper.pos("주거래", True, True)).Visible = False
        End With

        f인쇄.ShowDialog()

    End Sub

    Private Sub bt월별통계_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt월별통계.Click

    End Sub

    Private Sub cb양식_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb양식.SelectedIndexChanged
        If Not bLOAD Then Return
        Call F조회()
    End Sub

    ''' <summary>
    ''' Reloads on each toggle, so unticking drops the partner filter and ticking filters on the
    ''' active row's 사업자상호.
    ''' </summary>
    Private Sub ck거래처검색_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck거래처검색.CheckedChanged
        If Not bLOAD Then Return
        Call F조회()
    End Sub
End Class
