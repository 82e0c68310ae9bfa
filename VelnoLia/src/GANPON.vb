Option Strict Off
Option Explicit On
''' <summary>
''' Restricts the choice to months of a single year, then fills a new frmPRINT window with one row
''' per 재고거래 record, a subtotal row at each month change and a final 전월이월 row. Load clamps the year
''' spinners to 1996 through the year of x가상시계 and starts both ends at its current month. The
''' ValueChanged handlers keep the two years equal and the start month no later than the end month,
''' so the range is always valid. bt인쇄_Click does all the reading, classifying and totalling in one
''' pass over a reader ordered by 적용일자. The hidden myfp sheet serves only as the source passed to
''' fp속성복사.
''' </summary>
Public Class GANPON
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Year/month text for each end of the range, built from the spinners on every print click;
    ''' equal values switch the report to a single-period subtitle.
    ''' </summary>
    Dim m년월1 As String
    Dim m년월2 As String
    Dim 종료조회일자 As String
    Dim 시작조회일자 As String
    ''' <summary>
    ''' Passed with the two query dates to DemoCheck, whose False result cancels the report before
    ''' any database work.
    ''' </summary>
    Dim m월일년시작 As Integer
    Dim M년월일종료 As Integer
    ''' <summary>
    ''' The connection, command and reader are form fields but are only opened, used and closed
    ''' inside bt인쇄_Click.
    ''' </summary>
    Dim cn As System.Data.OleDb.OleDbConnection
    Dim cmd As System.Data.OleDb.OleDbCommand
    Dim dr As System.Data.OleDb.OleDbDataReader
    ''' <summary>
    ''' A new report form is created on every click, so earlier reports stay open as separate
    ''' windows.
    ''' </summary>
    Dim frm출력 As frmPRINT

    Private Sub GANPON_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Needed so that GANPON_KeyUp sees Escape even while a spinner or button has focus.
        KeyPreview = True
        ' A cfgFCOLOR of 0 keeps the system color; any other value applies cfg메뉴바탕색 to the form
        ' and passes it to util.F버튼색상처리 with both buttons.
        If cfgFCOLOR = 0 Then
            BackColor = System.Drawing.SystemColors.Control
        Else
            BackColor = cfg메뉴바탕색
            util.F버튼색상처리(BackColor, Me.bt인쇄, Me.bt취소)
        End If

        tbYear1.Minimum = 1996
        tbYear2.Minimum = 1996
        ' Maximum must be raised before Value is set, because the designer caps the years at 2005
        ' and a NumericUpDown throws when Value is outside Minimum..Maximum.
        tbYear1.Maximum = x가상시계.Year
        tbYear2.Maximum = x가상시계.Year
        tbYear1.Value = x가상시계.Year
        tbMonth1.Value = x가상시계.Month
        tbYear2.Value = tbYear1.Value
        tbMonth2.Value = tbMonth1.Value
        ' The grid only supplies the column header layout for the report and is never shown.
        myfp.Visible = False
    End Sub

    ''' <summary>
    ''' The two year handlers call each other, but the chain stops after one round because
    ''' NumericUpDown raises ValueChanged only when the value actually changes.
    ''' </summary>
    Private Sub tbYear1_ValueChanged(sender As Object, e As EventArgs) Handles tbYear1.ValueChanged
        tbYear2.Value = tbYear1.Value
    End Sub

    Private Sub tbYear2_ValueChanged(sender As Object, e As EventArgs) Handles tbYear2.ValueChanged
        tbYear1.Value = tbYear2.Value
    End Sub

    ''' <summary>
    ''' Raises the end month instead of refusing the change, so moving the start past the end drags
    ''' the end along, e.g. start 7 with end 5 gives 7~7.
    ''' </summary>
    Private Sub tbMonth1_ValueChanged(sender As Object, e As EventArgs) Handles tbMonth1.ValueChanged
        If tbMonth1.Value > tbMonth2.Value Then
            tbMonth2.Value = tbMonth1.Value
        End If
    End Sub

    ''' <summary>
    ''' Mirror of tbMonth1_ValueChanged: lowering the end below the start pulls the start down with
    ''' it.
    ''' </summary>
    Private Sub tbMonth2_ValueChanged(sender As Object, e As EventArgs) Handles tbMonth2.ValueChanged
        If tbMonth2.Value < tbMonth1.Value Then
            tbMonth1.Value = tbMonth2.Value
        End If
    End Sub

    Private Sub bt취소_Click(sender As Object, e As EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub bt인쇄_Click(sender As Object, e As EventArgs) Handles bt인쇄.Click
        Dim commandstr As String = ""
        Dim int년월 As Integer
        '-----------------------------------------------------------
        Dim tot(6) As Decimal
        ' Indices 1 to 6 are used and index 0 is never written. tot is the current month and is
        ' cleared by AFILL at each month change. con is never cleared, so it sums the whole range
        ' for the 전월이월 row. Both are printed in the order 1 입고수량, 2 출고수량, 3 재고수량, 4 입고금액, 5 출고금액,
        ' 6 재고금액.
        Dim con(6) As Decimal
        '
        Dim strAS As String
        Dim strDATE As String
        Dim StrCODE As String
        Dim str구분 As String
        Dim str거래처 As String
        Dim str적요 As String
        Dim lng구분코드 As Integer
        Dim qty As Decimal
        Dim amt As Decimal
        Dim pjamt As Decimal

        Dim str전구분 As String
        '--------------------------------------------------
        Dim dbl수량 As Decimal
        Dim int출구분 As Integer
        Dim int반품구분 As Integer
        Dim str이동 As String
        Dim muji As String
        Dim str대분류 As String
        Dim str소분류 As String

        Me.Cursor = Cursors.WaitCursor

        frm출력 = New frmPRINT()

        al독립폼.Add(New Object() {frm출력, ""})

        With frm출력
            ' Each entry names one report column, and every later frm출력.pos call looks a column up
            ' by these first elements, so renaming an entry means changing each pos call that uses
            ' it.
            .spFIELD = New String(,) _
                    {{"총계", "", ""}, _
                        {"대분류", "", ""}, _
                        {"소분류", "", ""}, _
                        {"입고수량", xxPICGUM, "입고금액"}, _
                        {"출고수량", xxPICGUM, "출고금액"}, _
                        {"재고수량", xxPICGUM, "재고금액"}, _
                        {"입고금액", xxPICGUM, "입고수량"}, _
                        {"출고금액", xxPICGUM, "출고수량"}, _
                        {"재고금액", xxPICGUM, "재고수량"}, _
                        {"적    요", "", ""}}
            .spEXTEND = New String(-1, -1) {}
            .Text = Me.Text
            .Title = "월별 간이 수불 조회"
            .c환경폭디폴트 = "0,1,14.3;2,20,18.6;3,6,7.3;4,6,7.3;5,12.5,12.7;6,8,8.1;7,12.5,12.7;8,8,8.1;9,12.5,12.7"
            .c환경폰트디폴트 = "0,1,굴림체,9;1,9,굴림체,9;2,0,굴림체,9;3,9,굴림체,9"
        End With

        With frm출력.fpS
            .Columns(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Columns(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Columns(3, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Columns(0, .ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
        End With

        ' Runs after the column alignments and cell types are set on fpS and before any rows are
        ' added.
        Call fp속성복사(frm출력.fpS, myfps, False)
        m년월1 = STRZERO(tbYear1.Value, 2) & "/" & STRZERO(tbMonth1.Value, 2)
        m년월2 = STRZERO(tbYear2.Value, 2) & "/" & STRZERO(tbMonth2.Value, 2)
        시작조회일자 = m년월1 & "01"
        종료조회일자 = ENDDAY(m년월2 & "01")
        ' On a False result the cursor is restored and the method returns, so the new report form
        ' is never shown.
        If DemoCheck(시작조회일자, 종료조회일자, m월일년시작, M년월일종료, True) = False Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        If m년월1 = m년월2 Then
            frm출력.SubTitle = New String() {YEAR4(m년월1)}
        Else
            frm출력.SubTitle = New String() {YEAR4(m년월1) & " ~ " & YEAR4(m년월2)}
        End If
        '
        commandstr = " 제고년월 >= ? "
        commandstr = "select * from 재고거래 where " & commandstr
        cn = New System.Data.OleDb.OleDbConnection(ConnStr)
        cn.Open()
        cmd = cn.CreateCommand
        ' OleDb binds the ? placeholders by position, so the three AddWithValue calls must stay in
        ' this order whatever their names. Sorting on 적용일자 first is what lets the loop detect
        ' month changes by comparing consecutive rows.
        cmd.CommandText = commandstr & _
                            " And 적용일자 Between ? And ?" & _
                            " order by 적용일자,  거래코드, 일련번호, 자론번호"
        cmd.Parameters.AddWithValue("@p1", drLEFT(시작조회일자, 2))
        cmd.Parameters.AddWithValue("@p2", 시작조회일자)
        cmd.Parameters.AddWithValue("@p3", 종료조회일자)
        ' Any failure while running the query shows the message and then ends the whole
        ' application through End, not just this form.
        Try
            dr = cmd.ExecuteReader
        Catch ex As Exception
            MsgBox(ex.Message)
            End
        End Try
        '------------------------------------------------
        StrCODE = ""
        frm출력.fpS.RowCount = 0
        Try
        Do Until dr.Read = False
            strDATE = dr("적용일자")
            If frm출력.fpS.RowCount = 0 Then
                StrCODE = drLEFT(strDATE, 5)
            End If
            ' A change in the first five characters of 적용일자 closes the previous month. A subtotal
            ' row with a top border is written from tot, labelled from two characters of the old
            ' key starting at position 4, then tot is zeroed. If the query returns no rows, only
            ' the two closing rows are added, and their totals are zero.
            If StrCODE <> drLEFT(strDATE, 5) Then

                With frm출력.fpS
                    .RowCount += 1
                    int년월 = frm출력.fpS.RowCount - 1
                    frm출력.fpS.Cells(int년월, 0, int년월, frm출력.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
                    frm출력.fpS.Cells(int년월, frm출력.pos("총계", True)).Text = PSTR(Val(SUBS(StrCODE, 4, 2))) & "월"
                    frm출력.fpS.Cells(int년월, frm출력.pos("입고수량", True)).Text = TRG(tot(1), xxPICGUM, "")
                    frm출력.fpS.Cells(int년월, frm출력.pos("출고수량", True)).Text = TRG(tot(2), xxPICGUM, "")
                    frm출력.fpS.Cells(int년월, frm출력.pos("재고수량", True)).Text = TRG(tot(3), xxPICGUM, "")
                    frm출력.fpS.Cells(int년월, frm출력.pos("입고금액", True)).Text = TRG(tot(4), xxPICGUM, "")
                    frm출력.fpS.Cells(int년월, frm출력.pos("출고금액", True)).Text = TRG(tot(5), xxPICGUM, "")
                    frm출력.fpS.Cells(int년월, frm출력.pos("재고금액", True)).Text = TRG(tot(6), xxPICGUM, "")
                End With

                AFILL(tot, 0)
                StrCODE = drLEFT(strDATE, 5)
            End If
            strAS = NullToStr(dr("거래코드"))
            str거래처 = NullToStr(dr("거래처"))
            lng구분코드 = NullToNum(dr("구분코드"))
            str구분 = NullToStr(dr("구분"))
            ' Unlike the NullTo* columns above, these fields are assigned directly, so a DBNull in
            ' any of them raises an exception. The quantity shown in the report comes from 구분명,
            ' while 수량 (qty) only feeds the text in 소분류.
            str적요 = dr("적요")
            amt = dr("세액포함금액")
            int출구분 = dr("출구분")
            int반품구분 = dr("반품구분")
            qty = dr("수량")
            pjamt = dr("단가")
            dbl수량 = dr("구분명")

            str전구분 = strAS
            str이동 = NullToStr(dr("이동"))

            With frm출력.fpS
                .RowCount += 1
                int년월 = frm출력.fpS.RowCount - 1
                frm출력.fpS.Cells(int년월, frm출력.pos("총계", True)).Text = YEAR4(strDATE)
            End With

            ' Picks the code written to the 적요 column. A positive amount wins first, then 구분코드 1
            ' or an A1 match in 적요. An A4 match gives an empty code, which skips all quantity and
            ' amount posting below.
            If amt > 0 Then
                muji = "00"
            ElseIf lng구분코드 = 1 Or drAT("A1", str적요, False) > 0 Then
                muji = "01"
            ElseIf drAT("A2", str적요, False) > 0 Then
                muji = "02"
            ElseIf drAT("A4", str적요, False) > 0 Then
                muji = ""
            Else
                muji = "04"
            End If
            str대분류 = ""
            ' 출구분 is tested before any 적요 text, so a record with 출구분 1 is B1 even if its 적요
            ' contains B2.
            If int출구분 = 1 Or int출구분 = 2 Then
                str대분류 = "B1"
            ElseIf int출구분 = 3 Or int출구분 = 4 Then
                str대분류 = "B2"
            ElseIf int출구분 = 7 Then
                str대분류 = "A4"
            ElseIf int출구분 = 8 Then
                str대분류 = "A4"
            ElseIf drAT("B1", str적요, False) > 0 Then
                str대분류 = "B1"
            ElseIf drAT("B2", str적요, False) > 0 Then
                str대분류 = "B2"
            ElseIf drAT("A4", str적요, False) > 0 Then
                str대분류 = "A4"
            End If
            str소분류 = ""
            '
            If EMPTY(muji) Then
            Else
                ' 출구분 1 or 3 posts to the 출고 cells. An A1 record shows negated values and
                ' subtracts from index 5 and 6: 구분명 2 with amount 1500 shows -2 and -1500 and
                ' takes 2 and 1500 off tot(5) and tot(6).
                If int출구분 = 1 Or int출구분 = 3 Then
                    If str구분 <> "A1" Then
                        str소분류 = str이동 & " " & "송장번호" & " " & util.LTRIM(TRA(qty, xxPICEA, "", -1, -1)) & "번 외상"
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고수량", True)).Text = TRG(dbl수량, xxPICGUM, "")
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고금액", True)).Text = TRG(amt, xxPICGUM, "")
                        con(1) += dbl수량
                        con(2) += amt
                        tot(1) += dbl수량
                        tot(2) += amt
                    Else
                        str소분류 = str이동 & "송장번호" & "취소분"
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고수량", True)).Text = TRG(-dbl수량, xxPICGUM, "")
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고금액", True)).Text = TRG(-amt, xxPICGUM, "")
                        con(5) -= dbl수량
                        con(6) -= amt
                        tot(5) -= dbl수량
                        tot(6) -= amt
                    End If
                ElseIf int출구분 = 2 Or int출구분 = 4 Then
                    ' Unlike the 1/3 branch, an A1 record here is shown and added with its own
                    ' sign.
                    If str구분 <> "A1" Then
                        str소분류 = str이동 & " " & "송장번호" & " " & util.LTRIM(TRA(qty, xxPICEA, "", -1, -1)) & "번 현금"
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고수량", True)).Text = TRG(dbl수량, xxPICGUM, "")
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고금액", True)).Text = TRG(amt, xxPICGUM, "")
                        con(3) += dbl수량
                        con(4) += amt
                        tot(3) += dbl수량
                        tot(4) += amt
                    Else
                        str소분류 = str이동 & "송장번호" & "취소분"
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고수량", True)).Text = TRG(dbl수량, xxPICGUM, "")
                        frm출력.fpS.Cells(int년월, frm출력.pos("출고금액", True)).Text = TRG(amt, xxPICGUM, "")
                        con(5) += dbl수량
                        con(6) += amt
                        tot(5) += dbl수량
                        tot(6) += amt
                    End If
                ElseIf int출구분 = 7 Or int출구분 = 8 Then
                    If int출구분 = 7 Then
                        str전구분 = ASPACE(str적요, 20) '최대20자리
                    End If
                    '
                    str소분류 = MainUt.BISTR(CInt(qty), 5, 0, "")

                    frm출력.fpS.Cells(int년월, frm출력.pos("재고수량", True)).Text = TRG(dbl수량, xxPICGUM, "")
                    frm출력.fpS.Cells(int년월, frm출력.pos("재고금액", True)).Text = TRG(amt, xxPICGUM, "")
                    con(3) += dbl수량
                    con(4) += amt
                    tot(3) += dbl수량
                    tot(4) += amt
                End If
            End If
            ' 대분류 is appended without a separator, so a record with no 소분류 text and 대분류 B1 shows
            ' just "B1".
            str소분류 = util.TRIM(str소분류) & str대분류
            ' The 대분류 column shows 거래코드, or for 출구분 7 the first 20 characters of 적요.
            frm출력.fpS.Cells(int년월, frm출력.pos("대분류", True)).Text = str전구분
            frm출력.fpS.Cells(int년월, frm출력.pos("소분류", True)).Text = str소분류
            frm출력.fpS.Cells(int년월, frm출력.pos("적    요", True)).Text = muji

        Loop
        ' The reader and connection are closed before the closing rows, which are built only from
        ' tot and con.
        Finally
            dr.Close()
            cn.Close()
        End Try

        ' The last month never meets a key change inside the loop, so its subtotal is written here
        ' from the tot values still held.
        With frm출력.fpS
            .RowCount += 1
            int년월 = frm출력.fpS.RowCount - 1
            frm출력.fpS.Cells(int년월, 0, int년월, frm출력.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            frm출력.fpS.Cells(int년월, frm출력.pos("총계", True)).Text = PSTR(Val(SUBS(StrCODE, 4, 2))) & "월"
            frm출력.fpS.Cells(int년월, frm출력.pos("입고수량", True)).Text = TRG(tot(1), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("출고수량", True)).Text = TRG(tot(2), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("재고수량", True)).Text = TRG(tot(3), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("입고금액", True)).Text = TRG(tot(4), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("출고금액", True)).Text = TRG(tot(5), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("재고금액", True)).Text = TRG(tot(6), xxPICGUM, "")
        End With

        With frm출력.fpS
            .RowCount += 1
            int년월 = frm출력.fpS.RowCount - 1
            frm출력.fpS.Cells(int년월, 0, int년월, frm출력.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            frm출력.fpS.Cells(int년월, frm출력.pos("총계", True)).Text = "전월이월"
            frm출력.fpS.Cells(int년월, frm출력.pos("입고수량", True)).Text = TRG(con(1), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("출고수량", True)).Text = TRG(con(2), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("재고수량", True)).Text = TRG(con(3), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("입고금액", True)).Text = TRG(con(4), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("출고금액", True)).Text = TRG(con(5), xxPICGUM, "")
            frm출력.fpS.Cells(int년월, frm출력.pos("재고금액", True)).Text = TRG(con(6), xxPICGUM, "")
        End With
        Me.Cursor = Cursors.Arrow
        ' When cfg숫자 returns 0 the report opens inside n메인폼 as an MDI child; otherwise it is a
        ' separate top-level window.
        If cfg숫자("T5", "1", "") = 0 Then frm출력.MdiParent = n메인폼
        frm출력.Show()
    End Sub

    ''' <summary>
    ''' Escape closes the form from any control, relying on the KeyPreview set in Load.
    ''' </summary>
    Private Sub GANPON_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

End Class
