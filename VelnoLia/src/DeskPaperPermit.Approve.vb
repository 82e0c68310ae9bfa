Option Strict Off
Option Explicit On

Imports System.Data.Oledb
Imports FarPoint.Win.Spread
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel

Partial Public Class DeskPaperPermit
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "
    ''' <summary>
    ''' Passed to G_EDIT as a flag. Pressing Enter in tb거래처 clears it for one call, and bt거래처_Click
    ''' sets it back to True right after each G_EDIT call.
    ''' </summary>
    Private gfw As Boolean
    Private gga As String
    Private ggb As String
    Private ggc As String
    Private ggd As String
    Private gge As Integer
    Private ggf As String
    Private ggg As String
    Private ggh As String
    Private ggi As String
    Private ggj As String
    Private ggk As String
#End Region

    ''' <summary>
    ''' Files a new request row for the customer loaded by Slipinput. It is refused once the
    ''' formatted server date passes config.KEYLIMIT. Until a customer is picked, the gfz…ggi fields
    ''' still hold their default values.
    ''' </summary>
    Private Sub bt주문_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt주문.Click

        '============================================================================
        '주문
        '============================================================================

        If DTOC4(config.x서버시계, False) > config.KEYLIMIT Then MsgBox("작업한계일을 초과하였습니다.") : Return

        Dim COMMI As OleDbDataAdapter
        Dim COMMB As OleDbCommandBuilder
        Dim DT As DataTable
        Dim CN As OleDbConnection
        Dim Table As DataRow
        Dim sMonth As String = cb박스.Text
        ' Approval number source: the customer code, a DRLEFT cut of the dash-free server date,
        ' and a DRLEFT cut of the month box text. This is encrypted next, and the same month cut
        ' is then appended after the encrypted text, so that tail is stored as plain text.
        Dim 적요 As String = gfz & DRLEFT(STRT(DTOC(config.x서버시계, False, 0), "-", ""), 4) & DRLEFT(sMonth, 2)

        적요 = FEncry.X_ENCRY(적요, 8) '2014.09.05 추가

        적요 = 적요 & DRLEFT(sMonth, 2)
        CN = New OleDbConnection(config.HostConnStr)
        ' The NO=0 query only gives the DataTable the table's column layout, so NewRow has every
        ' field to fill.
        COMMI = New OleDbDataAdapter("select * from 출고승인 where NO=0", CN)
        ' The command builder lets COMMI.Update generate the INSERT, UPDATE or DELETE statements
        ' from the select; the same pattern recurs in the other handlers.
        COMMB = New OleDbCommandBuilder(COMMI)

        DT = New DataTable
        COMMI.Fill(DT)
        Table = DT.NewRow
        Table.Item("작성자") = config.xCPU
        Table.Item("거래처코드") = gfz
        Table.Item("거래처명") = gga
        Table.Item("전화") = ggb
        Table.Item("거래처담당자") = ggg
        Table.Item("거래처핸드폰") = ggi
        Table.Item("주소") = ggc
        Table.Item("거래처팩스") = ggd
        Table.Item("거래처유형") = gge
        Table.Item("유통경로") = ggf
        Table.Item("승인요청일") = DTOC(config.x서버시계, False, 0)
        Table.Item("승인번호") = 적요
        ' Stamps the staff name and the formatted virtual clock value so the row shows who filed
        ' it and under which working date.
        Table.Item("적요") = config.xJIGWON명 & "가상날자" & Format(config.x가상시계, "0000-00-00")

        DT.Rows.Add(Table)
        ' Only the added row is pending, so Update issues a single INSERT; the adapter opens and
        ' closes CN around it.
        COMMI.Update(DT)

        SIGN("주문까지 완료되었습니다.", 1, "RED", True, False, True)

        Call Slipread()

    End Sub

    ''' <summary>
    ''' Approves the grid's active row. Its NO is used to refetch the record, and the handler stops
    ''' if the grid already shows an approval date.
    ''' </summary>
    Private Sub bt승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인.Click

        '=============================================================================
        '승인
        '=============================================================================

        Dim COMMI As OleDbDataAdapter
        Dim COMMB As OleDbCommandBuilder
        Dim DT As DataTable
        Dim CN As OleDbConnection
        Dim DDD As Integer
        Dim ROW As Integer
        Dim WORK As String
        ROW = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then SIGN("승인할 자료가 없습니다.", 1, "RED", True, False, True) : Return
        ' The approval check reads the grid cell, not the database, so it reflects the last
        ' Slipread.
        If FpS.Cells(ROW, ghx.pos("승인일", True, True)).Text <> "" Then
            MsgBox("기 승인되어 있습니다.") : Return
        End If
        DDD = FpS.Cells(ROW, ghx.pos("NO", True, True)).Text
        CN = New OleDbConnection(config.HostConnStr)
        COMMI = New OleDbDataAdapter("select * from 출고승인 WHERE NO = " & DDD, CN)
        COMMB = New OleDbCommandBuilder(COMMI)

        DT = New DataTable
        COMMI.Fill(DT)
        If DT.Rows.Count > 0 Then
            Dim Table As DataRow = DT.Rows(0)

            ' When 주문번호 has text, 승인일 is stored as that text, a comma, then the date; otherwise it
            ' holds the date alone.
            ggl = NullToStr(Table("주문번호")).Trim
            If ggl = "" Then
                Table("승인일") = DTOC(config.x서버시계, False, 0)
            Else
                Table("승인일") = ggl & "," & DTOC(config.x서버시계, False, 0)
            End If
            Table("승인") = config.xJIGWON명 & "가상날자" & Format(config.x가상시계, "0000-00-00")

            ' The two characters SUBS takes from position 9 of the approval number choose the
            ' type; only "01" gets 연장일, set to the server date one year ahead.
            WORK = SUBS(NullToStr(Table("승인번호")), 9, 2)
            If WORK = "01" Then
                Table("연장일") = DTOC4(config.x서버시계.AddYears(1), False)
            End If

            COMMI.Update(DT)
            SIGN("승인까지 완료되었습니다.", 1, "RED", True, False, True)
            Call Slipread()

            Table = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Marks the active row's request as cancelled by prefixing 주문번호 with "주문번호:" and restamping
    ''' 승인. 승인일 is left as it was.
    ''' </summary>
    Private Sub bt승인취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인취소.Click
        '=======================================================================================
        '승인취소
        '=======================================================================================

        Dim COMMI As OleDbDataAdapter
        Dim COMMB As OleDbCommandBuilder
        Dim DT As DataTable
        Dim CN As OleDbConnection
        Dim DDD As Integer
        Dim ROW As Integer
        Dim [USING] As String

        ROW = FpS.ActiveRowIndex

        If FpS.RowCount = 0 Then Return
        ' The date limit is checked only after an empty grid has already returned silently.
        If DTOC4(config.x서버시계, False) > config.KEYLIMIT Then MsgBox("작업한계일을 초과하였습니다.") : Return

        If MsgBox("단일전표를 승인취소하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

        DDD = FpS.Cells(ROW, ghx.pos("NO", True, True)).Text
        CN = New OleDbConnection(config.HostConnStr)
        COMMI = New OleDbDataAdapter("select * from 출고승인 WHERE NO = " & DDD, CN)
        COMMB = New OleDbCommandBuilder(COMMI)
        DT = New DataTable
        COMMI.Fill(DT)
        If DT.Rows.Count > 0 Then
            Dim Table As DataRow = DT.Rows(0)
            [USING] = NullToStr(Table("주문번호"))
            ' If the DRLEFT test finds the row already carrying the marker, nothing is written and
            ' the grid is not reloaded.
            If DRLEFT([USING], 5) <> "주문번호:" Then
                Table("주문번호") = "주문번호:" & [USING]
                Table("승인") = config.xJIGWON명 & "가상날자" & Format(config.x가상시계, "0000-00-00")

                COMMI.Update(DT)

                Call Slipread()
            End If

            Table = Nothing
        End If

    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        '================================================================
        '종료
        Me.Close()
        '================================================================
    End Sub

    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        '=====================================================================================
        '삭제
        '=====================================================================================

        Dim COMMI As OleDbDataAdapter
        Dim COMMB As OleDbCommandBuilder
        Dim DT As DataTable
        Dim CN As OleDbConnection
        Dim DDD As Integer
        Dim ROW As Integer

        ROW = FpS.ActiveRowIndex

        If FpS.RowCount = 0 Then Return
        ' The confirmation box uses the row's customer name as its title, so the user sees which
        ' request will go.
        If MsgBox("자료 삭제?", MsgBoxStyle.YesNo, FpS.Cells(ROW, ghx.pos("거래처명", True, True)).Text) = MsgBoxResult.No Then Return '2014.09.20
        DDD = FpS.Cells(ROW, ghx.pos("NO", True, True)).Text
        CN = New OleDbConnection(config.HostConnStr)
        COMMI = New OleDbDataAdapter("select * from 출고승인 WHERE NO = " & DDD, CN)
        COMMB = New OleDbCommandBuilder(COMMI)
        DT = New DataTable
        COMMI.Fill(DT)
        If DT.Rows.Count > 0 Then
            Dim Table As DataRow = DT.Rows(0)
            ' Delete only marks the row; the DELETE is sent by the Update that follows.
            Table.Delete()
            COMMI.Update(DT)

            Call Slipread()

            Table = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Changing this filter reloads the grid through Slipread, but only while ghm is True.
    ''' </summary>
    Private Sub cb승인처조건_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb승인처조건.SelectedIndexChanged
        '==========================================================================
        '조회 조건
        If Not ghm Then Return
        '==========================================================================

        Call Slipread()
    End Sub

    Private Sub cb발송완료_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb발송완료.SelectedIndexChanged
        '==========================================================================
        '조회 조건
        If Not ghm Then Return
        '==========================================================================

        Call Slipread()
    End Sub

    ''' <summary>
    ''' Copies the picked customer's details into the form fields via one GuraeRead per column;
    ''' bt주문_Click later writes these fields into the new row.
    ''' </summary>
    Private Sub Slipinput()
        gfz = DBUtil.GuraeRead("거래처코드", p거래처코드, False, False).Trim
        gfz = STRT(gfz, " ", "")
        gga = gfz                           '거래처명(상호)
        ggb = DBUtil.GuraeRead("전화", p거래처코드, False, False).Trim '대표전화
        ggc = DBUtil.GuraeRead("주소", p거래처코드, False, False).Trim '주소
        ggd = DBUtil.GuraeRead("팩스", p거래처코드, False, False).Trim
        gge = DBUtil.GuraeRead("유형코드", p거래처코드, False, False) '거래처유형
        ggf = DBUtil.GuraeRead("유통경로", p거래처코드, False, False).Trim
        ggg = DBUtil.GuraeRead("거래처담당자", p거래처코드, False, False).Trim

        ' The contact name and phone come from the 부담당자 columns when 대리점 is 0, and from the 대표자
        ' columns otherwise; spaces are stripped from the name either way.
        If DBUtil.GuraeRead("대리점", p거래처코드, False, False) = 0 Then
            ggh = STRT(DBUtil.GuraeRead("부담당자명", p거래처코드, False, False).Trim, " ", "")
            ggi = DBUtil.GuraeRead("부핸드폰", p거래처코드, False, False).Trim '핸드폰
        Else
            ggh = STRT(DBUtil.GuraeRead("대표자명", p거래처코드, False, False).Trim, " ", "")
            ggi = DBUtil.GuraeRead("대표핸드폰", p거래처코드, False, False).Trim '핸드폰
        End If

        ggj = STRT(DBUtil.GuraeRead("담당자명", p거래처코드, False, False).Trim, " ", "") '거래처담당자명
        ggk = DBUtil.GuraeRead("담당핸드폰", p거래처코드, False, False).Trim

        tb거래처.Text = gfz    '거래처명(상호)

    End Sub

    ''' <summary>
    ''' On Enter, gfw is cleared before calling the button handler, so that G_EDIT call gets False.
    ''' </summary>
    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            gfw = False
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Dim gVendor As String() = G_EDIT(0, tb거래처.Text, False, gfw, False, False) : gfw = True
        ' The lookup counts as a selection only when its first element parses as a number above
        ' zero; otherwise the text box and the loaded customer stay unchanged.
        If CDbl(gVendor(0)) > 0 Then
            tb거래처.Text = gVendor(1)
            p거래처코드 = CInt(gVendor(0))
            ' Slipinput must run before Slipread so the fields and the text box hold the new
            ' customer before the grid reloads.
            Call Slipinput()
            Call Slipread()
        End If

    End Sub
End Class
