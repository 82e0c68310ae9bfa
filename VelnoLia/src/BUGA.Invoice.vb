Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lower bound of the swrite range; it is passed through YEAR4 before being placed in the query
    ''' text.
    ''' </summary>
    Private 발행시작일 As String
    ''' <summary>
    ''' Upper bound of the same range; BETWEEN includes both ends.
    ''' </summary>
    Private 발행끝일 As String

    ''' <summary>
    ''' Fills the grid of form a with one row per joined master and detail row, keeps running sums,
    ''' then shows a. Nothing happens unless sjy.hasfn reports "전자계산서".
    ''' </summary>
    Private Sub FORM인보이스(ByVal a As frmPRINT)
        Dim ad1 As OleDbDataAdapter
        Dim S_사업자번호 As String
        Dim dc As OleDbConnection
        Dim dr As DataRow
        Dim dt As DataTable
        Dim i, j As Integer
        Dim c1 As Decimal
        Dim c2 As Decimal
        Dim c2_total As Decimal
        Dim c4_total As Decimal
        Dim c5_total As Decimal
        Dim c5 As Decimal
        Dim c2_누계 As Decimal
        Dim c4_누계 As Decimal
        Dim c5_누계 As Decimal
        Dim sqlstr As String

        If sjy.hasfn("전자계산서") Then

            dc = New OleDbConnection(ConnStr)

            dt = New DataTable

            ' The date bounds are concatenated straight into the SQL text. TOTAL_E is summed by
            ' the database from d11 through d51. The config.x전자계산서무효SQL text is appended after the
            ' date filter.
            sqlstr = "SELECT M.iorder,writedate," & _
                "customernum," & _
                "customername," & _
                "d11,d21,d31,d41,d51," & _
                "(d11 + d21 + d31 + d41 + d51)  AS TOTAL_E," & _
                "d12,d22,d32,d42,d52," & _
                "d13,d23,d33,d43,d53," & _
                "d14,d24,d34,d44,d54," & _
                "d15,d25,d35,d45,d55," & _
                "d16,d26,d36,d46,d56" & _
                " FROM KBL_전자계산서M M INNER JOIN KBL_전자계산서D ON (M.iorder=KBL_전자계산서D.iorder) " & _
                " where M.sendyn='Y' and M.num1='S' " & _
                " AND M.swrite BETWEEN '" & YEAR4(발행시작일) & "' AND '" & YEAR4(발행끝일) & "' " & _
                config.x전자계산서무효SQL & " "

            ' If the fill fails, the cursor is reset, the message is shown, and the method returns
            ' before the grid is touched.
            Try
                ad1 = New OleDbDataAdapter(sqlstr, dc)
                ad1.Fill(dt)
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try

            ' An empty result also returns before the grid is cleared, so whatever the grid held
            ' stays as it was.
            If dt.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                MsgBox("데이타가 존제하지 않습니다")
                Exit Sub
            End If

            ' Starting from zero rows lets each pass append exactly one row, whose index j is
            ' RowCount - 1.
            a.fpS.RowCount = 0

            For i = 0 To dt.Rows.Count - 1
                dr = dt.Rows(i)

                S_사업자번호 = NullToStr(dr("CUSTOMERNUM"))

                ' The supply amount adds D11 to D41, with nulls passed through NullToNum. For
                ' example, 100, 200, null and 50 give 350.
                c1 = NullToNum(dr("D11")) + _
                NullToNum(dr("D21")) + _
                NullToNum(dr("D31")) + _
                NullToNum(dr("D41"))


                c2 = NullToNum(dr("D12"))


                c5 = NullToNum(dr("D16"))


                a.fpS.RowCount += 1
                j = a.fpS.RowCount - 1

                a.fpS.Cells(j, a.pos("거   래   년   월   일", True)).Text = NullToStr(dr("WRITEDATE"))
                a.fpS.Cells(j, a.pos("업   체   번   호", True)).Text = NullToStr(dr("CUSTOMERNUM"))

                ' TOTAL_E is read from the query result, so it also counts d51, which c1 leaves
                ' out.
                a.fpS.Cells(j, a.pos("총           액", True)).Text = TRA(NullToNum(dr("TOTAL_E")), _
                "ODETYPE", "TOTAL_E", -1, -1)

                a.fpS.Cells(j, a.pos("업            체", True)).Text = NullToStr(dr("CUSTOMERNAME"))

                a.fpS.Cells(j, a.pos("담당자", True)).Text = NullToStr(dr("담당자"))

                a.fpS.Cells(j, a.pos("비                고", True)).Text = NullToStr(dr("비고"))

                a.fpS.Cells(j, a.pos("품명", True)).Text = NullToStr(dr("ITEM"))

                a.fpS.Cells(j, a.pos("공급가액", True)).Text = TRA(c1, xxPICEA, , -1, -1)

                a.fpS.Cells(j, a.pos("세    액", True)).Text = TRG(c2, xxPICGUM)

                a.fpS.Cells(j, a.pos("면세공급가액", True)).Text = TRG(c5, xxPICGUM)

                ' This cell shows tax plus tax-exempt amount: c2 = 10 and c5 = 5 give 15.
                a.fpS.Cells(j, a.pos("건수", True)).Text = TRG(c2 + c5, xxPICGUM)

                a.fpS.Cells(j, a.pos("비     고", True)).Text = NullToStr(dr("Q1"))

                ' Both sets of sums grow by the same values on every row.
                c2_total += c2
                c5_total += c5
                c4_total += c2 + c5

                c2_누계 += c2
                c5_누계 += c5
                c4_누계 += c2 + c5

                dr = Nothing
            Next

            ' P합계표시 is called once, after all rows exist. Column 0 is then merged, so equal
            ' adjacent values show as one cell.
            a.P합계표시(True, False, "1", 0, True, 3, False)
            a.fpS.SetColumnMerge(0, Model.MergePolicy.Always)

            Me.Cursor = Cursors.Arrow

            With Me
                ' When the LOAD FORM setting is 0, the report opens inside n메인폼 as an MDI child.
                ' Otherwise it opens as its own window.
                If cfg숫자("SET", "LOAD FORM", "") = 0 Then
                    a.MdiParent = n메인폼
                End If
                a.Show()
            End With
        End If
    End Sub

End Class
