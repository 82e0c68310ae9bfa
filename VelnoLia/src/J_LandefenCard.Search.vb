Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches TBZA by name and by the date column chosen in cb일자기준, fills fpS with one row per
    ''' record, then writes the total and cancelled sums and counts to the labels before calling
    ''' F진행바초기화.
    ''' </summary>
    Private Sub F여신내역조회()
        Dim totalSum As Decimal
        Dim totalCount As Decimal
        Dim cancelCount As Decimal
        Dim cancelSum As Decimal

        Dim strFrom As String = J_config.J_DTOC(dt1.Value, False, 0)
        Dim strTo As String = J_config.J_DTOC(dt2.Value, False, 0)
        Dim WORKQUERY1 As String
        Dim WORKQUERY2 As String
        Dim searchZA_drOrdClass As String

        ' The chosen column drives both the BETWEEN filter and the descending sort, so a
        ' date-basis choice other than 수령일 always falls back to CanToDay.
        If cb일자기준.Text = "수령일" Then
            searchZA_drOrdClass = "OrdToDay"
        Else
            searchZA_drOrdClass = "CanToDay"
        End If

        Dim searchZA_Title As String = MainUt.F순상호(tb검색.Text.Trim)

        Dim adapter1 As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        Dim CN As New System.Data.OleDb.OleDbConnection(config.ConnStr)

        ' Single quotes are doubled so the name stays inside the SQL string literal it is placed
        ' in.
        searchZA_Title = searchZA_Title.Replace("'", "''")

        ' This fragment opens by closing the ZA_TYPE pattern that WORKQUERY2 leaves open after
        ' n사업자번호키, so the two strings form valid SQL only when joined in this order.
        WORKQUERY1 = "%' and ZA_Title like '%" & searchZA_Title & _
                     "%' "

        ' ZA_drMCU is sign-flipped in SQL as 만족도반영금액, so the totals below work on the negated
        ' value; BETWEEN includes both strFrom and strTo.
        WORKQUERY2 = "select *, '' from (" & _
                     "select ZA_Title, ZA_drOrd,  ZA_drOrdTime, ZA_drCanTime, ZA_MCU, ZA_drCanMemo, ZA_drOrdMemo, ZA_drOrdRsv, ZA_AD, ZA_drVAL, ZA_drMCU*-1 as 만족도반영금액, ZA_DrCanYN, ZA_drCanDate, '' as 만족도반영취소금액, " & searchZA_drOrdClass & _
                     " from TBZA " & _
                     " where " & searchZA_drOrdClass & _
                     " between '" & strFrom & _
                     "' and '" & strTo & _
                     "'      and ZA_TYPE Like '%" & Me.n사업자번호키 & _
                     WORKQUERY1 & _
                     ")b  order by " & searchZA_drOrdClass & _
                     " desc"

        adapter1 = New System.Data.OleDb.OleDbDataAdapter(WORKQUERY2, CN)

        Dim cb1 As System.Data.OleDb.OleDbCommandBuilder _
           = New System.Data.OleDb.OleDbCommandBuilder(adapter1)

        Dim table1 As DataTable = New DataTable
        adapter1.Fill(table1)

        ' The grid and the progress bar are sized to the row count before the loop, so every index
        ' i written below already exists.
        Me.fpS.RowCount = table1.Rows.Count
        Me.JProgressBar.Maximum = table1.Rows.Count


        Dim dv1 As DataView = table1.DefaultView

        If dv1.Count > 0 Then
            Me.lb카드내역안내.Visible = False
            ' Percent is Value / Maximum * 100 rounded by CInt, e.g. Value 50 of Maximum 200 gives
            ' 25; this runs only when rows exist, so Maximum is never zero here.
            Dim Perc1 As Integer = CInt((Me.JProgressBar.Value / Me.JProgressBar.Maximum) * 100)
            For i As Integer = 0 To dv1.Count - 1
                Me.JProgressBar.PerformStep()
                Perc1 = CInt((Me.JProgressBar.Value / Me.JProgressBar.Maximum) * 100)
                Me.lbPer.Text = Perc1.ToString & "%"
                With dv1(i)
                    Dim tempYMD As String = util.NullToStr(.Item("수령일"))
                    ' Date.Parse throws if the text is not a date, and nothing in this method
                    ' catches it, so one bad row stops the fill and the totals are never written.
                    Dim tempDT As Date = Date.Parse(tempYMD)
                    Dim DrCanYMD As String = util.NullToStr(.Item("취소일"))
                    Dim DrCanDT As Date = Date.Parse(DrCanYMD)

                    ' util.YOIL's result for the parsed date is added in parentheses after the
                    ' date text.
                    Me.fpS.Cells(i, Me.f그리드.pos("수령일", True, True)).Value = tempYMD & "(" & util.YOIL(tempDT, False) & ")"
                    Me.fpS.Cells(i, Me.f그리드.pos("취소일", True, True)).Value = DrCanYMD & "(" & util.YOIL(DrCanDT, False) & ")"
                    Me.fpS.Cells(i, Me.f그리드.pos("접수번호", True, True)).Value = util.NullToStr(.Item("ZA_drOrdRsv"))
                    Me.fpS.Cells(i, Me.f그리드.pos("성함", True, True)).Value = util.NullToStr(.Item("ZA_Title"))
                    Me.fpS.Cells(i, Me.f그리드.pos("금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("만족도반영금액")), True), "만족도", "Y", 0, -1)
                    Me.fpS.Cells(i, Me.f그리드.pos("취소금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("만족도반영취소금액")), True), "만족도", "Y", 0, -1)
                    Me.fpS.Cells(i, Me.f그리드.pos("총판금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("ZA_drVAL")), True), "총판", "Y", 0, -1)

                    Dim tempYMD2 As String = util.NullToStr(.Item("ZA_drCanTime"))
                    Dim tempDT2 As Date

                    If tempYMD2 <> "" Then
                        tempDT2 = Date.Parse(tempYMD2)
                        Me.fpS.Cells(i, Me.f그리드.pos("결제시각", True, True)).Value = tempYMD2 & "(" & util.YOIL(tempDT2, False) & ")"
                    Else
                        Me.fpS.Cells(i, Me.f그리드.pos("결제시각", True, True)).Value = ""
                    End If
                    Me.fpS.Cells(i, Me.f그리드.pos("MCU", True, True)).Value = util.NullToStr(.Item("ZA_MCU")) ' 만족도코드 

                    ' Totals use the negated amount: rows 5000 and -2000 give totalSum 3000 and
                    ' totalCount 2, while only the -2000 row counts as cancelled, adding 2000 to
                    ' cancelSum and 1 to cancelCount.
                    Dim dz1 As Decimal = util.NullToNum(.Item("만족도반영금액"))

                    totalSum = totalSum + dz1
                    totalCount = totalCount + 1
                    If dz1 < 0 Then
                        cancelSum = cancelSum + Math.Abs(dz1)
                        cancelCount = cancelCount + 1
                    End If
                End With ' 루프끝
            Next

        Else
            ' With no rows, the guide label is shown and the totals below are still written as
            ' zero.
            MsgBox("검색 결과가 없습니다, 검색어를 확인해주세요")
            Me.lb카드내역안내.Visible = True
        End If

        Me.lb합계.Text = util.TRA(totalSum, "실만족도 건수", "N", -1, -1).Trim & "원"
        Me.lb건수.Text = totalCount & "건"
        Me.lb취소합계.Text = util.TRA(cancelSum, "실취소만족도 건수", "N", -1, -1).Trim & "원"
        Me.lb취소건수.Text = cancelCount & "건"


        ' OleDbDataAdapter.Fill opens and closes a connection it finds closed, so this Close only
        ' matters if the connection was left open.
        CN.Close()

        F진행바초기화()
    End Sub

    ''' <summary>
    ''' Searches TBZA by name, card name and a ZA_drOrdClass range, fills fpS, colours each amount
    ''' by the row's cancel status and writes the totals, then calls F진행바초기화.
    ''' </summary>
    Private Sub F카드사내역조회()
        Dim totalSum As Decimal
        Dim totalCount As Decimal
        Dim cancelCount As Decimal
        Dim cancelSum As Decimal

        Dim strFrom As String = J_config.J_DTOC(dt1.Value, True, 0)
        Dim strTo As String = J_config.J_DTOC(dt2.Value, True, 0)
        Dim WORKQUERY1 As String
        Dim WORKQUERY2 As String
        ' The card name is the part of cb카드명's text returned by util.After for a space separator,
        ' and it feeds the ZA_ynType LIKE filter.
        Dim ZA_taName As String = util.After(Me.cb카드명.Text, " ") ' 총판명

        Dim searchZA_Title As String = MainUt.F순상호(tb검색.Text.Trim)

        Dim adapter1 As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        Dim CN As New System.Data.OleDb.OleDbConnection(config.ConnStr)

        ' Quotes are removed from the search name here, while the card name below has them
        ' doubled.
        searchZA_Title = searchZA_Title.Replace("'", "")
        ZA_taName = ZA_taName.Replace("'", "''")

        WORKQUERY1 = "   and ZA_Title like '%" & searchZA_Title & _
                     "%' "

        WORKQUERY2 = "select * from (" & _
                     "select ZA_drOrdRsv, ZA_Title, ZA_ynType, ZA_MCU, ZA_DrCanYN, ZA_drOrdTime, ZA_taName, ZA_drVAL, ZA_drMCU, ZA_paymemo, ZA_Memo, ZA_drOrd, ZA_AD, 'a' as LR, ZA_drOrdClass, 0 as 총판강제실적금액 " & _
                     " from TBZA " & _
                     " where ZA_drOrdClass >= '" & strFrom & _
                     "' and ZA_drOrdClass <= '" & strTo & _
                     "'    and ZA_TYPE Like '%" & Me.n사업자번호키 & _
                     "%'    and ZA_ynType Like '%" & ZA_taName & _
                     "%'" & WORKQUERY1 & _
                     " )b order by ZA_drOrdClass desc "

        adapter1 = New System.Data.OleDb.OleDbDataAdapter(WORKQUERY2, CN)

        Dim cb1 As System.Data.OleDb.OleDbCommandBuilder _
           = New System.Data.OleDb.OleDbCommandBuilder(adapter1)
        Dim table1 As DataTable = New DataTable
        adapter1.Fill(table1)

        Me.fpS.RowCount = table1.Rows.Count
        Me.JProgressBar.Maximum = table1.Rows.Count


        Dim dv1 As DataView = table1.DefaultView

        If dv1.Count > 0 Then
            Me.lb카드내역안내.Visible = False
            Dim Perc1 As Integer = CInt((Me.JProgressBar.Value / Me.JProgressBar.Maximum) * 100)
            For i As Integer = 0 To dv1.Count - 1
                Me.JProgressBar.PerformStep()
                Perc1 = CInt((Me.JProgressBar.Value / Me.JProgressBar.Maximum) * 100)
                Me.lbPer.Text = Perc1.ToString & "%"
                With dv1(i)
                    Dim tempYMD As String = util.NullToStr(.Item("ZA_drOrd")) ' 수령일 YYYYMMDD
                    ' ZA_drOrd must be at least 8 characters, read as YYYYMMDD and rebuilt as
                    ' YYYY/MM/DD; shorter text makes Substring throw.
                    Dim tempYMD2 As String = tempYMD.Substring(0, 4) & "/" & tempYMD.Substring(4, 2) & "/" & tempYMD.Substring(6, 2) ' 수령일 YYYY / MM / DD

                    Dim 수령요일 As String = util.YOIL(Date.Parse(tempYMD2), False)
                    Me.fpS.Cells(i, Me.f그리드.pos("수령일", True, True)).Value = tempYMD2 & "(" & 수령요일 & ")"

                    Dim DrCanYMD As String = util.NullToStr(.Item("ZA_drOrdClass"))
                    ' ZA_drOrdClass must be at least 6 characters; characters in pairs are shown
                    ' as xx/xx/xx.
                    Me.fpS.Cells(i, Me.f그리드.pos("취소일", True, True)).Value = DrCanYMD.Substring(0, 2) & "/" & DrCanYMD.Substring(2, 2) & "/" & DrCanYMD.Substring(4, 2)

                    Me.fpS.Cells(i, Me.f그리드.pos("접수번호", True, True)).Value = util.NullToStr(.Item("ZA_drOrdRsv"))

                    Dim payMemo As String = util.NullToStr(.Item("ZA_paymemo"))
                    Me.fpS.Cells(i, Me.f그리드.pos("납부시각", True, True)).Value = util.SUBS(payMemo, 0, 3) & ":" & util.SUBS(payMemo, 4, 2) & ":" & util.SUBS(payMemo, 6, 5)

                    Me.fpS.Cells(i, Me.f그리드.pos("금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("ZA_drMCU")), True), "만족도", "Y", 0, -1)
                    Me.fpS.Cells(i, Me.f그리드.pos("총판금액", True, True)).Value = util.TRA(util.drVAL(util.NullToStr(.Item("ZA_drVAL")), True), "총판", "Y", 0, -1)
                    Me.fpS.Cells(i, Me.f그리드.pos("카드명", True, True)).Value = util.NullToStr(.Item("ZA_ynType")) ' 카드명
                    Me.fpS.Cells(i, Me.f그리드.pos("MCU", True, True)).Value = util.NullToStr(.Item("ZA_MCU")) ' 만족도코드 
                    Me.fpS.Cells(i, Me.f그리드.pos("AD", True, True)).Value = util.NullToStr(.Item("ZA_ad")) ' AD 

                    totalCount = totalCount + 1

                    Dim dz1 As Decimal = util.NullToNum(.Item("ZA_drMCU"))
                    Me.fpS.Cells(i, Me.f그리드.pos("요일", True, True)).Value = 수령요일 ' YOIL
                    Me.fpS.Cells(i, Me.f그리드.pos("취소요부", True, True)).Value = IIf(util.NullToStr(.Item("ZA_DrCanYN")) = "Y", "취소", "")

                    ' The branch depends on the text already in the 취소요부 cell: cancelled rows show
                    ' the amount in red and add to cancelSum and cancelCount, others are shown in
                    ' black and add to totalSum, while totalCount counts both.
                    If Me.fpS.Cells(i, Me.f그리드.pos("취소요부", True, True)).Value = "취소" Then

                        Me.fpS.Cells(i, Me.f그리드.pos("금액", True, True)).ForeColor = System.Drawing.Color.FromArgb(255, 0, 6)
                        cancelSum = cancelSum + dz1
                        cancelCount = cancelCount + 1
                    Else
                        Me.fpS.Cells(i, Me.f그리드.pos("금액", True, True)).ForeColor = System.Drawing.Color.Black
                        totalSum = totalSum + dz1
                    End If

                End With ' 루프끝
            Next

        Else
            MsgBox("검색 결과가 없습니다, 검색어를 확인해주세요")
            Me.lb카드내역안내.Visible = True

        End If

        ' Sums are formatted by util.TRA, trimmed and given the 원 suffix; the counts are shown
        ' with 건.
        Me.lb합계.Text = util.TRA(totalSum, "만족도 실적액", "N", -1, -1).Trim & "원"
        Me.lb건수.Text = totalCount & "건"
        Me.lb취소합계.Text = util.TRA(cancelSum, "취소 실적액", "N", -1, -1).Trim & "원"
        Me.lb취소건수.Text = cancelCount & "건"

        F진행바초기화()
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Only Enter starts a search; Handled stops further processing of the key before btDB검색_Click runs.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            btDB검색_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Copies fpS cell by cell into fpCopyS on a new FpSpread, then calls F엑셀내보내기; an error from the copy
    ''' is shown and F엑셀내보내기 is not run.
    ''' </summary>
    Private Sub bt액셀출력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt액셀출력.Click
        Dim drpath As String = util.F엑셀파일저장폴더() ' 폴더 지정

        Try
            Dim newSS As New FarPoint.Win.Spread.FpSpread
            newSS.Sheets.Add(Me.fpCopyS)
            ' Setting RowCount to 0 first clears rows left from an earlier export before fpCopyS
            ' is resized to match fpS.
            Me.fpCopyS.RowCount = 0
            Me.fpCopyS.RowCount = Me.fpS.RowCount
            Me.fpCopyS.ColumnCount = Me.fpS.ColumnCount
            Me.fpCopyS.Protect = False
            For i As Integer = 0 To Me.fpCopyS.RowCount - 1
                For j As Integer = 0 To Me.fpCopyS.Columns.Count - 1
                    Me.fpCopyS.Cells(i, j).Value = Me.fpS.Cells(i, j).Value
                Next
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Try
            F엑셀내보내기()
        Catch ex As Exception
            ' Any failure inside F엑셀내보내기 gets this same message.
            MsgBox("파일이 존재하거나 사용중입니다.")
        End Try
    End Sub


    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        ' Both pickers get the system date, whereas the month button uses config.x가상시계.
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        Try
            ' The first eight characters of the formatted clock date plus 01 give the first of the
            ' month; util.ENDDAY gives the last day, and any failure is swallowed, leaving the
            ' pickers as they were or with only dt1 changed.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))
        Catch ex As Exception

        End Try
    End Sub
End Class
