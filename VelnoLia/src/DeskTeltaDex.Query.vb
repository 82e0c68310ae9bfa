Imports drFunc
Imports dzLib
Imports dzNet
Imports VelnoLia.util
Imports System.Data.OleDb
Imports FarPoint.Win
Imports LormeLia.Etc
Imports System.Management
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form


#Region "주거래처"

    ''' <summary>
    ''' Runs the query in a, rebuilds the grid from the result and writes the totals and the status
    ''' line; b only changes the wording of that status line.
    ''' </summary>
    Private Sub F조회실행(ByVal a As String, ByVal b As String)

        Dim da As OleDbDataAdapter
        Dim conn As OleDbConnection

        ' When this check returns False, the method leaves before the cursor, the grid or the
        ' labels change.
        If e6EgGHlmH(&H8EC) = False Then Exit Sub

        erz = Now()

        Me.Cursor = Cursors.WaitCursor

        conn = New OleDbConnection(config.ConnStr)
        conn.Open()
        da = New OleDbDataAdapter(a, conn)


        Dim dt As New DataTable

        ' On a failed fill, the error is appended in red to the existing status text and the
        ' method returns; the grid keeps its earlier rows because it is resized only after a
        ' successful fill.
        Try
            da.Fill(dt)
        Catch ex As Exception
            lb안내.Text = lb안내.Text & eaFkVdCf4(618058) & ex.Message
            lb안내.ForeColor = Color.Red
            conn.Close()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End Try

        ' Dropping to zero rows first means no cells from an earlier load survive into the new row
        ' count.
        fpS.RowCount = 0 : fpS.RowCount = CType(dt.Rows.Count, Integer)

        Dim dr As DataRow

        ' sum and sum3 add re1 and re2 for rows dated inside the picker range. Among rows with re1
        ' above zero, sum2 adds re1 when the checked field is above zero. When it is not, cnt and
        ' sum5 count the row and cnt2 and sum4 count it only if it is in range.
        Dim cnt As Integer
        Dim cnt2 As Integer
        Dim sum As Decimal
        Dim sum2 As Decimal
        Dim sum3 As Decimal
        Dim sum4 As Decimal
        Dim sum5 As Decimal
        Dim i As Integer

        Dim re1 As Decimal
        Dim re2 As Decimal

        For i = 0 To CType(dt.Rows.Count - 1, Integer)
            dr = dt.Rows(i)

            fpS.Cells(i, esg.pos(eaFkVdCf4(618082), True, True)).Text = dr(eaFkVdCf4(618092))
            fpS.Cells(i, esg.pos(eaFkVdCf4(618102), True, True)).Text = NullToStr(dr(eaFkVdCf4(618110)))
            fpS.Cells(i, esg.pos(eaFkVdCf4(618130), True, True)).Text = NullToStr(dr(eaFkVdCf4(618138)))
            fpS.Cells(i, esg.pos(eaFkVdCf4(618158), True, True)).Text = NullToStr(dr(eaFkVdCf4(618168)))
            fpS.Cells(i, esg.pos(eaFkVdCf4(618182), True, True)).Text = NullToStr(dr(eaFkVdCf4(618198)))
            fpS.Cells(i, esg.pos(eaFkVdCf4(618232), True, True)).Text = NullToStr(dr(eaFkVdCf4(618240)))
            re1 = NullToNum(dr(eaFkVdCf4(618260)))
            re2 = NullToNum(dr(eaFkVdCf4(618278)))

            fpS.Cells(i, esg.pos(eaFkVdCf4(618300), True, True)).Text = TRA(re1, eaFkVdCf4(618310), eaFkVdCf4(618344), 0, -1)
            fpS.Cells(i, esg.pos(eaFkVdCf4(618350), True, True)).Text = TRA(NullToNum(dr(eaFkVdCf4(618360))), eaFkVdCf4(618382), eaFkVdCf4(618416), 0, -1)
            fpS.Cells(i, esg.pos(eaFkVdCf4(618422), True, True)).Text = TRA(NullToNum(dr(eaFkVdCf4(618430))), eaFkVdCf4(618440), eaFkVdCf4(618474), 0, -1)

            ' The range test compares the first ten characters of the row's value as text against
            ' both formatted picker values, and both bounds are inclusive. It holds only while
            ' both sides use the same sortable layout.
            If drLEFT(NullToStr(dr(eaFkVdCf4(618480))), 10) >= Format(dt1.Value, eaFkVdCf4(618500)) AndAlso drLEFT(NullToStr(dr(eaFkVdCf4(618524))), 10) <= Format(dt2.Value, eaFkVdCf4(618544)) Then
                sum = sum + re1
                sum3 = sum3 + re2
            End If

            ' For example, a row with re1 = 500 and the checked field 0, dated in range, adds 1 to
            ' cnt and cnt2 and 500 to sum5 and sum4. Out of range it adds only to cnt and sum5. If
            ' the checked field were 3, sum2 would gain 500 and the cell would show 3.
            If re1 > 0 Then
                If NullToNum(dr(eaFkVdCf4(618568))) <= 0 Then
                    If drLEFT(NullToStr(dr(eaFkVdCf4(618588))), 10) >= Format(dt1.Value, eaFkVdCf4(618608)) AndAlso drLEFT(NullToStr(dr(eaFkVdCf4(618632))), 10) <= Format(dt2.Value, eaFkVdCf4(618652)) Then
                        cnt2 = cnt2 + 1
                        sum4 = sum4 + re1
                    End If
                    cnt = cnt + 1
                    sum5 = sum5 + re1
                    fpS.Cells(i, esg.pos(eaFkVdCf4(618676), True, True)).Text = eaFkVdCf4(618684)
                Else
                    sum2 = sum2 + re1
                    fpS.Cells(i, esg.pos(eaFkVdCf4(618694), True, True)).Text = NullToNum(dr(eaFkVdCf4(618702)))
                End If
            Else
                fpS.Cells(i, esg.pos(eaFkVdCf4(618722), True, True)).Text = NullToNum(dr(eaFkVdCf4(618730)))
            End If

            est = NullToStr(dr(eaFkVdCf4(618750)))
            esu = NullToStr(dr(eaFkVdCf4(618764)))
            esv = NullToStr(dr(eaFkVdCf4(618778)))

            F전표내역표시(fpS, i, est)
            fpS.Cells(i, esg.pos(eaFkVdCf4(618792), True, True)).Text = esu
            fpS.Cells(i, esg.pos(eaFkVdCf4(618800), True, True)).Value = NullToNum(dr(eaFkVdCf4(618820)))
            fpS.Cells(i, esg.pos(eaFkVdCf4(618840), True, True)).Value = NullToNum(dr(eaFkVdCf4(618860)))

            fpS.Cells(i, esg.pos(eaFkVdCf4(618880), True, True)).Text = est
            fpS.Cells(i, esg.pos(eaFkVdCf4(618894), True, True)).Text = esu
            fpS.Cells(i, esg.pos(eaFkVdCf4(618908), True, True)).Text = esv

            fpS.Cells(i, esg.pos(eaFkVdCf4(618922), True, True)).Value = NullToNum(dr(eaFkVdCf4(618940)))
            fpS.Cells(i, esg.pos(eaFkVdCf4(618958), True, True)).Value = NullToNum(dr(eaFkVdCf4(618980)))

            dr = Nothing
        Next

        etx(conn)
        오늘가수금표시(dt)

        conn.Close()

        ' Each total is formatted by TRA and trimmed, then joined in the order sum, sum3, sum2,
        ' sum4, sum5, followed by cnt2 and then cnt.
        lb합계.Text = eaFkVdCf4(619002) & TRA(sum, eaFkVdCf4(619012), eaFkVdCf4(619046), -1, -1).Trim() & eaFkVdCf4(619052) & TRA(sum3, eaFkVdCf4(619064), eaFkVdCf4(619098), -1, -1).Trim() & eaFkVdCf4(619104) & TRA(sum2, eaFkVdCf4(619116), eaFkVdCf4(619150), -1, -1).Trim() & eaFkVdCf4(619156) & TRA(sum4, eaFkVdCf4(619170), eaFkVdCf4(619204), -1, -1).Trim() & eaFkVdCf4(619210) & TRA(sum5, eaFkVdCf4(619216), eaFkVdCf4(619250), -1, -1).Trim() & eaFkVdCf4(619256) & cnt2 & eaFkVdCf4(619262) & cnt & eaFkVdCf4(619268)
        ' An empty b gives a plain row count. Otherwise b is shown with the count, or b alone when
        ' no rows came back.
        If b = "" Then
            lb안내.Text = eaFkVdCf4(619274) & dt.Rows.Count & eaFkVdCf4(619294)
        ElseIf dt.Rows.Count > 0 Then
            lb안내.Text = eaFkVdCf4(619300) + b + eaFkVdCf4(619316) & dt.Rows.Count & eaFkVdCf4(619324)
        Else
            lb안내.Text = eaFkVdCf4(619330) & b
        End If

        lb안내.ForeColor = Color.Blue

        ' Reached only after a successful load, and the cursor is restored last.
        F중복검사()
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

    ''' <summary>
    ''' Even with an empty grid this still closes with Yes, leaving the public fields unchanged.
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim cnt As Integer
        If e6EgGHlmH(&H8F0) = False Then Exit Sub

        If fpS.RowCount > 0 Then
            ' The row with the active cell is the one returned, whether or not the user selected
            ' it.
            cnt = fpS.ActiveRowIndex
            pID = fpS.Cells(cnt, esg.pos(eaFkVdCf4(619348), True, True)).Text
            p입금일자 = fpS.Cells(cnt, esg.pos(eaFkVdCf4(619358), True, True)).Text
            p입금자 = fpS.Cells(cnt, esg.pos(eaFkVdCf4(619366), True, True)).Text
            p입금액 = fpS.Cells(cnt, esg.pos(eaFkVdCf4(619376), True, True)).Text
            p전표일자 = fpS.Cells(cnt, esg.pos(eaFkVdCf4(619386), True, True)).Text
            ' CInt rounds to the nearest integer and throws OverflowException if the value is
            ' outside the Integer range.
            p전표번호 = CInt(drVAL(fpS.Cells(cnt, esg.pos(eaFkVdCf4(619398), True, True)).Text, True))
        End If


        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub


End Class
