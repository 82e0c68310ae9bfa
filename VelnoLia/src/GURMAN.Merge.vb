Imports LormeLia

Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The mode in m집계합산 picks how F중복행합치기 merges rows: 2 matches on one key column, 3 to 7 also match on
    ''' more columns, and any other value skips merging and only copies rows.
    ''' </summary>

    ''' <summary>
    ''' Collapses duplicate rows of b in place, adds up their numeric fields into the surviving row,
    ''' then appends every remaining row of b to a and empties b.
    ''' </summary>
    Private Sub F중복행합치기(ByVal a As FarPoint.Win.Spread.SheetView, ByVal b As FarPoint.Win.Spread.SheetView)

        Dim i, j, k, k1, k4, k111, r As Integer
        Dim t1, t2, t11, t22 As String

        ' s keeps one running total for each field in m출력폼.spFIELD; for modes 3 to 6, t(m집계합산) gives
        ' the key of the extra column compared between rows.
        Dim s(m출력폼.spFIELD.GetUpperBound(0)) As Decimal : Dim t() As String = {en("1733416"), en("1733422"), en("1733428"), en("1733434"), en("1733454"), en("1733466"), en("1733480")}
        ' tt is read from the last row before any merging, so mode 7 can restore it on the last
        ' appended row.
        Dim z As Integer = b.RowCount - 1 : Dim tt As String = b.Cells(z, m출력폼.pos(en("1733488"), True)).Text
        Select Case m집계합산
            Case 2
                ' The upper bound is evaluated once, but rows get removed during the loop, so the
                ' check at the bottom stops it once i reaches the shrunken last row.
                For i = 0 To b.RowCount - 1
                    ' CInt fails on text that is empty or not numeric, so these cells must hold
                    ' integers in every row.
                    k1 = CInt(b.Cells(i, m출력폼.pos(en("1733496"), True)).Text) : k4 = CInt(b.Cells(i, m출력폼.pos(en("1733508"), True)).Text)
                    util.AFILL(s, 0)
                    r = 0
                    For j = 0 To m출력폼.spFIELD.GetUpperBound(0)
                        s(j) += util.drVAL(b.Cells(i, j).Text, True)
                    Next
                    Dim t3 As String = ""
                    ' Scanning backward means removing row k never shifts a row that is still to
                    ' be visited; for example, with rows 0 to 4 where rows 2 and 4 match row 0,
                    ' row 4 is removed, then row 2, giving r = 2 and totals from three rows.
                    For k = b.RowCount - 1 To i + 1 Step -1
                        k111 = CInt(b.Cells(k, m출력폼.pos(en("1733528"), True)).Text)
                        ' Only a row i with k4 above zero absorbs others; k4 of row k is not
                        ' checked.
                        If k4 > 0 AndAlso k1 = k111 Then
                            If t3 = "" Then t3 = b.Cells(k, m출력폼.pos(en("1733540"), True)).Text
                            For j = 0 To m출력폼.spFIELD.GetUpperBound(0)
                                s(j) += util.drVAL(b.Cells(k, j).Text, True)
                            Next
                            b.Rows(k).Remove() : r += 1
                        End If
                    Next
                    If r > 0 Then
                        ' The number of absorbed rows, r, is appended to this cell of the
                        ' surviving row.
                        b.Cells(i, m출력폼.pos(en("1733548"), True)).Text += en("1733556") & r & en("1733564")
                        b.Cells(i, m출력폼.pos(en("1733570"), True)).Text = ""
                        For j = 0 To m출력폼.spFIELD.GetUpperBound(0)
                            ' Only fields whose marker in spFIELD column 2 equals this value get
                            ' the summed total; all other cells keep row i's own text.
                            If m출력폼.spFIELD(j, 2) = en("1733578") Then
                                If m출력폼.spFIELD(j, 1) = xxPICGUM Then
                                    b.Cells(i, j).Text = util.TRG(s(j), m출력폼.spFIELD(j, 1), en("1733588"))
                                Else
                                    b.Cells(i, j).Text = util.TRA(s(j), m출력폼.spFIELD(j, 1), en("1733594"), -1, -1)
                                End If
                            End If
                        Next
                        ' Because the scan runs backward, t3 comes from the lowest-placed matching
                        ' row.
                        If t3 <> "" Then b.Cells(i, m출력폼.pos(en("1733600"), True)).Text = t3
                    End If
                    If i >= b.RowCount - 1 Then Exit For
                Next
            Case 3 To 7
                For i = 0 To b.RowCount - 1
                    ' In these modes, rows also need equal t1 and t2 values to merge, besides the
                    ' same key and a positive k4.
                    k1 = CInt(b.Cells(i, m출력폼.pos(en("1733608"), True)).Text) : k4 = CInt(b.Cells(i, m출력폼.pos(en("1733620"), True)).Text)
                    t1 = b.Cells(i, m출력폼.pos(en("1733640"), True)).Text
                    If m집계합산 = 7 Then
                        ' In mode 7, t2 joins two columns, so both must agree.
                        t2 = b.Cells(i, m출력폼.pos(en("1733648"), True)).Text & b.Cells(i, m출력폼.pos(en("1733668"), True)).Text
                    Else
                        t2 = b.Cells(i, m출력폼.pos(CStr(t(m집계합산)), True)).Text
                    End If
                    util.AFILL(s, 0)
                    r = 0
                    For j = 0 To m출력폼.spFIELD.GetUpperBound(0)
                        s(j) += util.drVAL(b.Cells(i, j).Text, True)
                    Next
                    Dim t3 As String = ""
                    For k = b.RowCount - 1 To i + 1 Step -1
                        k111 = CInt(b.Cells(k, m출력폼.pos(en("1733676"), True)).Text) : t11 = b.Cells(k, m출력폼.pos(en("1733688"), True)).Text
                        If m집계합산 = 7 Then
                            t22 = b.Cells(k, m출력폼.pos(en("1733696"), True)).Text & b.Cells(k, m출력폼.pos(en("1733716"), True)).Text
                        Else
                            t22 = b.Cells(k, m출력폼.pos(CStr(t(m집계합산)), True)).Text
                        End If
                        If k4 > 0 AndAlso k1 = k111 AndAlso t1 = t11 AndAlso t2 = t22 Then
                            If t3 = "" Then t3 = b.Cells(k, m출력폼.pos(en("1733724"), True)).Text
                            b.Cells(k, m출력폼.pos(en("1733732"), True)).Text = ""
                            For j = 0 To m출력폼.spFIELD.GetUpperBound(0)
                                s(j) += util.drVAL(b.Cells(k, j).Text, True)
                            Next
                            b.Rows(k).Remove() : r += 1
                        End If
                    Next
                    If r > 0 Then
                        For j = 0 To m출력폼.spFIELD.GetUpperBound(0)
                            If m출력폼.spFIELD(j, 2) = en("1733740") Then
                                If m출력폼.spFIELD(j, 1) = xxPICGUM Then
                                    b.Cells(i, j).Text = util.TRG(s(j), m출력폼.spFIELD(j, 1), en("1733750"))
                                Else
                                    b.Cells(i, j).Text = util.TRA(s(j), m출력폼.spFIELD(j, 1), en("1733756"), -1, -1)
                                End If
                            End If
                        Next
                        If t3 <> "" Then b.Cells(i, m출력폼.pos(en("1733762"), True)).Text = t3
                    End If
                    ' Stops the loop once merging has shortened b to the current row.
                    If i >= b.RowCount - 1 Then Exit For
                Next
        End Select

        ' Rows are copied cell by cell onto new rows at the end of a, over b's column count, so a
        ' needs at least that many columns.
        For i = 0 To b.RowCount - 1
            a.RowCount += 1 : z = a.RowCount - 1
            For j = 0 To b.ColumnCount - 1
                a.Cells(z, j).Text = b.Cells(i, j).Text
            Next
            ' In mode 7, this column is blanked on every appended row except the last, which gets
            ' the value saved in tt.
            If m집계합산 = 7 Then
                If i = b.RowCount - 1 Then
                    a.Cells(z, m출력폼.pos(en("1733770"), True)).Text = tt
                Else
                    a.Cells(z, m출력폼.pos(en("1733778"), True)).Text = ""
                End If
            End If
        Next : b.RowCount = 0
    End Sub
End Class
