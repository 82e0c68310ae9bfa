' Builds a SQL filter from the form's filter controls, runs the join of 승인신청 and 거래처 through
' UtilWebService.QryHome, and fills the FpS grid one row per result. Along the way it colours rows
' by keywords, ticks some checkboxes, and adds up amounts for the form caption. The per-row values
' are held in scratch fields that only gic reads and writes. The caption starts from ggp, which
' Load sets before it calls gic, and gic may replace ggp with amount totals. After the grid is
' filled, gic selects the first row and shows its details through F화면관리.
Partial Public Class DeskPaperPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' gfz is the group value that limits B.grp whenever ck전체보기 is unchecked.
    ''' </summary>
    Dim gfz As String
    ''' <summary>
    ''' ggl, ggm, ggn and ggo hold the current row's 처리일자, 승인일자, 발송일자 and tel1. They are overwritten
    ''' on each pass of the fill loop.
    ''' </summary>
    Dim ggl As String
    Dim ggm As String
    Dim ggn As String
    Dim ggo As String

    ''' <summary>
    ''' These hold the current row's cod, cod9, 기관부서구분, 만족도번호, 세부구분 and 승인구분 between reading and
    ''' writing them to the grid.
    ''' </summary>
    Dim ghg, ghh, ghi, ghj, ghk, ghl As String


    Private Sub gic()
        Dim sql조건 As String
        Dim sql As String = ""
        Dim dt_master As DataTable, dv_master As DataView
        Dim i As Integer, i2 As Integer
        Dim m_SumSellPrice As Decimal
        Dim sum실채권 As Integer = 0
        Dim sum연채권 As Integer = 0
        ' The first four combo items pick a fixed join column. For any later item, its text is
        ' used directly as the A-side column name, giving "A.<item text> = B.skey".
        Select Case Me.cb승인처조건.SelectedIndex
            Case 0
                sql조건 = "A.거래처코드 = B.skey"
            Case 1
                sql조건 = "A.소장님코드 = B.skey"
            Case 2
                sql조건 = "A.세대주코드 = B.skey"
            Case 3
                sql조건 = "A.담당사원코드 = B.skey"
            Case Else
                sql조건 = "A." & cb승인처조건.Text & " = B.skey"
        End Select
        If ck전체보기.Checked = False Then
            ' Adds the group condition only when not viewing everything; the value is gfz as
            ' util.STRT formats it.
            sql조건 &= " AND B.grp = " & util.STRT(Me.gfz, "", "") & ""
        End If
        ' Index 1 keeps only sent rows (발송일자 not blank) and index 2 keeps only unsent ones. Any
        ' other index adds no condition.
        Select Case Me.cb발송완료.SelectedIndex
            Case 1
                sql조건 &= " AND A.발송일자 <> ''"
            Case 2
                sql조건 &= " AND A.발송일자 = ''"
        End Select
        ' When a partner code is set and not viewing all, the empty branch adds no date range, so
        ' every date is listed. Otherwise the dt1–dt2 range applies to 승인일자 or to 처리일자, depending
        ' on ck승인일기준.
        If (p거래처코드 > 0) AndAlso (ck전체보기.Checked = False) Then
        ElseIf ck승인일기준.Checked = True Then
            sql조건 &= " AND (A.승인일자 BETWEEN " & util.DTOC(dt1.Value, False, 0) & " AND " & util.DTOC(dt2.Value, False, 0) & ")"

        Else
            sql조건 &= " AND (A.처리일자 BETWEEN " & util.DTOC(dt1.Value, False, 0) & " AND " & util.DTOC(dt2.Value, False, 0) & ")"
        End If
        If ck소장님only.Checked = True Then
            sql조건 &= " AND B.부가세포함금액 = 1"

        End If

        ' Both branches build the same query; they differ only in whitespace.
        If ck전체보기.Checked = True Then
            sql = "SELECT A.*,B.sname, B.tel1, B.tel2 FROM 승인신청 AS A, 거래처 AS B " & _
                  "WHERE " & sql조건 & _
                  " ORDER BY A.승인일자, A.처리일자"
        Else
            sql = "SELECT A.*,B.sname, B.tel1, B.tel2 FROM 승인신청 AS A, 거래처 AS B " & _
               "WHERE " & sql조건 & _
               " ORDER BY A.승인일자, A.처리일자"
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The Finally restores the arrow cursor even when the query or the fill throws.
        Try
        dt_master = UtilWebService.QryHome(sql, True)
        dv_master = New DataView(dt_master)
        ' CurrentRows leaves deleted rows out of the view.
        dv_master.RowStateFilter = DataViewRowState.CurrentRows
        If ck승인일기준.Checked = True Then
            ' The sort follows the same date field that chose the range, so rows appear in the
            ' order of the date being filtered on.
            dv_master.Sort = "A.승인일자, A.처리일자"
        Else
            dv_master.Sort = "A.처리일자, A.승인일자"
        End If
        ' RowCount is set before the loop so that every cell written below already exists. Grid
        ' row i is view position i.
        FpS.RowCount = dv_master.Count
        For i = 0 To dv_master.Count - 1
            i2 = i
            Me.ggl = util.NullToStr(dv_master(i).Item("A.처리일자"))
            Me.ggm = util.NullToStr(dv_master(i).Item("A.승인일자"))
            Me.ggn = util.NullToStr(dv_master(i).Item("A.발송일자"))

            ' Ticks 확인 only when 처리일자 equals the server date in DTOC form and both 승인일자 and 발송일자
            ' are blank.
            If Me.ggl = util.DTOC(config.x서버시계, False, 0) And Me.ggm = "" And Me.ggn = "" Then
                FpS.Cells(i2, ghx.pos("확인", True, True)).Value = True
            End If

            FpS.Cells(i2, ghx.pos("거래처ID", True, True)).Text = util.NullToStr(dv_master(i).Item("A.거래처코드"))

            FpS.Cells(i2, ghx.pos("처리일자", True, True)).Text = Me.ggl
            ' Takes the two characters of 처리시간 that start at the 9th character.
            FpS.Cells(i2, ghx.pos("처리시간", True, True)).Text = util.SUBS(util.NullToStr(dv_master(i).Item("A.처리시간")), 9, 2)
            ' sum연채권 adds the value already in the row's 승인금액 cell. sum실채권 adds the 실채권금액 cell
            ' only when the first five characters of sname are "(주)정말".
            sum연채권 += util.drVAL(FpS.Cells(i2, ghx.pos("승인금액", True, True)).Text, True)
            If util.drLEFT(util.NullToStr(dv_master(i).Item("B.sname")), 5) = "(주)정말" Then
                sum실채권 += util.drVAL(FpS.Cells(i2, ghx.pos("실채권금액", True, True)).Text, True)
            End If

            FpS.Cells(i2, ghx.pos("거래처명", True, True)).Text = util.NullToStr(dv_master(i).Item("B.sname"))
            FpS.Cells(i2, ghx.pos("지역", True, True)).Text = Me.ggm
            Me.ggo = util.NullToStr(dv_master(i).Item("A.tel1"))
            ' All five cells are reset to black first, so a colour from an earlier fill does not
            ' carry over.
            FpS.Cells(i2, ghx.pos("연락처", True, True)).ForeColor = Color.Black
            FpS.Cells(i2, ghx.pos("거래처명", True, True)).ForeColor = Color.Black
            FpS.Cells(i2, ghx.pos("지역", True, True)).ForeColor = Color.Black
            FpS.Cells(i2, ghx.pos("처리일자", True, True)).ForeColor = Color.Black
            FpS.Cells(i2, ghx.pos("처리시간", True, True)).ForeColor = Color.Black

            ' 지역 in 승인일자 turns the row blue, and 기타 turns it red only when 지역 is absent. The
            ' orange check below runs last, so 부재 or 부로 in tel1 overrides 거래처명, 처리일자 and 처리시간 but
            ' leaves 지역 as it was.
            If util.drAT("지역", Me.ggm, False) > 0 Then
                FpS.Cells(i2, ghx.pos("지역", True, True)).ForeColor = Color.Blue
                FpS.Cells(i2, ghx.pos("거래처명", True, True)).ForeColor = Color.Blue
                FpS.Cells(i2, ghx.pos("처리일자", True, True)).ForeColor = Color.Blue
                FpS.Cells(i2, ghx.pos("처리시간", True, True)).ForeColor = Color.Blue
            ElseIf util.drAT("기타", Me.ggm, False) > 0 Then
                FpS.Cells(i2, ghx.pos("지역", True, True)).ForeColor = Color.Red
                FpS.Cells(i2, ghx.pos("거래처명", True, True)).ForeColor = Color.Red
                FpS.Cells(i2, ghx.pos("처리일자", True, True)).ForeColor = Color.Red
                FpS.Cells(i2, ghx.pos("처리시간", True, True)).ForeColor = Color.Red
            End If

            If util.drAT("부재", Me.ggo, False) > 0 Or util.drAT("부로", Me.ggo, False) > 0 Then
                FpS.Cells(i2, ghx.pos("연락처", True, True)).ForeColor = Color.Orange
                FpS.Cells(i2, ghx.pos("거래처명", True, True)).ForeColor = Color.Orange
                FpS.Cells(i2, ghx.pos("처리일자", True, True)).ForeColor = Color.Orange
                FpS.Cells(i2, ghx.pos("처리시간", True, True)).ForeColor = Color.Orange
            End If

            FpS.Cells(i2, ghx.pos("거래처분류", True, True)).Text = util.NullToStr(dv_master(i).Item("A.거래처그룹명"))
            FpS.Cells(i2, ghx.pos("소장님", True, True)).Text = util.NullToStr(dv_master(i).Item("A.소장님"))
            FpS.Cells(i2, ghx.pos("세대주", True, True)).Text = util.NullToStr(dv_master(i).Item("A.세대주"))
            ' The AndAlso tests for DBNull before comparing, so only a non-null 0 shows "전체".
            If Not IsDBNull(dv_master(i).Item("A.계약종")) AndAlso dv_master(i).Item("A.계약종") = 0 Then
                FpS.Cells(i2, ghx.pos("계약종수", True, True)).Text = "전체"
            Else
                FpS.Cells(i2, ghx.pos("계약종수", True, True)).Text = ""
            End If
            FpS.Cells(i2, ghx.pos("UPDATE_KEY", True, True)).Text = util.NullToStr(dv_master(i).Item("A.update_key"))
            FpS.Cells(i2, ghx.pos("전화번호", True, True)).Text = Me.ggn
            FpS.Cells(i2, ghx.pos("확인자", True, True)).Text = util.NullToStr(dv_master(i).Item("A.지원id"))
            FpS.Cells(i2, ghx.pos("메모", True, True)).Text = util.NullToStr(dv_master(i).Item("A.비고"))
            FpS.Cells(i2, ghx.pos("처리자", True, True)).Text = util.NullToStr(dv_master(i).Item("A.담당사원"))
            FpS.Cells(i2, ghx.pos("처리자전화", True, True)).Text = util.NullToStr(dv_master(i).Item("A.담당사원전화"))
            FpS.Cells(i2, ghx.pos("청구기간", True, True)).Text = util.NullToStr(dv_master(i).Item("A.로얄티1"))
            FpS.Cells(i2, ghx.pos("바코드번호", True, True)).Text = ""
            FpS.Cells(i2, ghx.pos("출력", True, True)).Text = util.NullToStr(dv_master(i).Item("A.출고일자"))
            Me.ghg = util.NullToStr(dv_master(i).Item("A.cod"))
            Me.ghh = util.NullToStr(dv_master(i).Item("A.cod9"))
            Me.ghi = util.NullToStr(dv_master(i).Item("A.기관부서구분"))
            Me.ghj = util.NullToStr(dv_master(i).Item("A.만족도번호"))
            Me.ghk = util.NullToStr(dv_master(i).Item("A.세부구분"))
            Me.ghl = util.NullToStr(dv_master(i).Item("A.승인구분"))
            ' A blank cod or cod9 is shown as "×". A blank 기관부서구분 stays blank.
            Me.ghg = util.StrIF((Me.ghg = ""), "×", Me.ghg)
            Me.ghh = util.StrIF((Me.ghh = ""), "×", Me.ghh)
            Me.ghi = util.StrIF((Me.ghi = ""), "", Me.ghi)

            ' The 결재여부 checkbox is ticked only when 승인구분 is exactly "수도비".
            If Me.ghl = "수도비" Then
                FpS.Cells(i2, ghx.pos("결재여부", True, True)).Value = True
            Else
                FpS.Cells(i2, ghx.pos("결재여부", True, True)).Value = False
            End If
            FpS.Cells(i2, ghx.pos("비고1", True, True)).Text = util.NullToStr(dv_master(i).Item("A.비고1"))
            FpS.Cells(i2, ghx.pos("선납금내역", True, True)).Text = util.NullToStr(dv_master(i).Item("A.선납금내역"))
            FpS.Cells(i2, ghx.pos("선납금", True, True)).Text = util.NullToStr(dv_master(i).Item("A.선납금"))
            FpS.Cells(i2, ghx.pos("선수금", True, True)).Text = util.NullToStr(dv_master(i).Item("A.선수금"))
            FpS.Cells(i2, ghx.pos("청구금액", True, True)).Text = util.TRA(util.NullToNum(dv_master(i).Item("A.로얄티2")), "", "", -1, -1)
            ' m_SumSellPrice totals 로얄티2 over every listed row. It is used only in the extra
            ' caption for one user.
            m_SumSellPrice += util.NullToNum(dv_master(i).Item("A.로얄티2"))
            FpS.Cells(i2, ghx.pos("승인번호", True, True)).Text = util.NullToStr(dv_master(i).Item("A.출고번호"))
            FpS.Cells(i2, ghx.pos("거래처담당자", True, True)).Text = util.NullToStr(dv_master(i).Item("A.로얄tel2"))
            FpS.Cells(i2, ghx.pos("거래처전화번호", True, True)).Text = util.NullToStr(dv_master(i).Item("A.tel2"))
            FpS.Cells(i2, ghx.pos("cod", True, True)).Text = Me.ghg
            FpS.Cells(i2, ghx.pos("cod9", True, True)).Text = Me.ghh
            FpS.Cells(i2, ghx.pos("기관부서구분", True, True)).Text = Me.ghi
            FpS.Cells(i2, ghx.pos("만족도번호", True, True)).Text = Me.ghj
            FpS.Cells(i2, ghx.pos("세부구분", True, True)).Text = Me.ghk

        Next

        ' When rows exist, the first row becomes the active cell and the selection, and F화면관리(0)
        ' fills the detail labels from it.
        If FpS.RowCount > 0 Then
            FpS.SetActiveCell(0, 0)
            FpS.AddSelection(0, 0, 1, 1)
            F화면관리(0)
        End If

        ' Only for combo items past index 1 and the named head-office branches. The string shows
        ' 연채권, 실채권 and their difference; & binds looser than -, so the subtraction runs first. For
        ' example, 500 and 200 give "승인금액합계 = 500,200,300".
        If (cb승인처조건.SelectedIndex > 1) AndAlso (config.xJIGWON <> "0000") AndAlso (config.xJIGWON명 = "본사" Or config.xJIGWON명 = "CIS") Then
            Me.ggp = "승인금액합계 = " & sum연채권 & "," & sum실채권 & "," & sum연채권 - sum실채권

        End If

        ' When the condition above fails, ggp still holds the caption Load built, including the
        ' row count Load captured.
        Me.Text = Me.ggp & ",No = " & FpS.RowCount & ""
        If (config.xJIGWON = "0000" And config.xJIGWON명 = "본사") And config.xID = "0173" Then
            Me.Text = Me.Text & " 합산 " & util.TRG(m_SumSellPrice, config.xxPICPR, "").Trim

        End If
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

End Class
