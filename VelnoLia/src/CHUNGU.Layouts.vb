Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form

    Private OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Private OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds rows from every yearly table queried by F장미(True); it is recreated on each
    ''' initialising call, so rows from an earlier call never carry over.
    ''' </summary>
    Private DataTable1 As DataTable
    Private dateTIMES As String
    Private fr_DATE As String
    ''' <summary>
    ''' The sum of ck부가세대급액 and ck부가세_현금영수 is printed as the 합계잔액 line and, when ck1A is 1 or 3, as
    ''' the 차월이월 figure.
    ''' </summary>
    Private ck부가세대급액 As Decimal
    Private ck부가세_현금영수 As Decimal
    Private ck부가세_카드 As Decimal
    ''' <summary>
    ''' Printed as 당월미수금 and in the 계 column of F장미; F표준 lowers it in place by ck가상입금액, so every
    ''' print that follows shows the reduced value.
    ''' </summary>
    Private imsi_base As Decimal
    ''' <summary>
    ''' mGea, mGum, mea金_base, mCured and mEga are parallel arrays read at the same index i, while
    ''' mJepum only supplies the loop count, so each of them needs at least mJepum.Length elements.
    ''' </summary>
    Private mGea() As Decimal
    Private mGum() As Decimal
    Private mea金_base() As Decimal
    Private mJepum() As String
    Private mCured() As String
    Private mEga() As String
    ''' <summary>
    ''' Selects the footer layout: 2 or 6 adds the 합계잔액 line, 1 or 3 switches the 차월이월 source, and 6
    ''' appends the F장미 section.
    ''' </summary>
    Private ck1A As Integer
    Private to_DATE As String
    Private av_sum As Decimal
    Private ck가상입금액 As Decimal
    Private imsi_gea As Decimal
    Private imsi_gum As Decimal
    Private imsi_coil As String
    ''' <summary>
    ''' Month keys are compared with drLEFT(DATE, 5) of each fetched row to pick the bucket it is
    ''' added to.
    ''' </summary>
    Private f_coil As String
    Private f5월_COIL As String
    Private f4월_COIL As String
    Private f3월_COIL As String
    Private f2월_COIL As String
    Private f1월_COIL As String
    Private mea1월_sum As Decimal
    Private mea2월_sum As Decimal
    Private mea3월_sum As Decimal
    Private mea4월_sum As Decimal
    Private mea5월_sum As Decimal
    Private mea당월_sum As Decimal
    ''' <summary>
    ''' base_total and imsi_base555 are reset only by F장미(True) and accumulated by F장미(False), so
    ''' each print pass must begin with an initialising call or the totals keep growing.
    ''' </summary>
    Private base_total As Decimal
    Private imsi_base555 As Decimal
    ''' <summary>
    ''' Sheet 0 of fp is the target of every row written here, so fPrint must be assigned before F표준
    ''' or F장미(False) runs.
    ''' </summary>
    Private fPrint As frmPRINT

    ''' <summary>
    ''' True loads and buckets the data, and False appends the printed section from those buckets
    ''' and the item arrays; the True call must therefore come first.
    ''' </summary>
    Public Sub F장미(ByVal is초기화 As Boolean)

        Dim i, r, c1, ix, iy, c2 As Integer
        Dim zzSql As String

        If is초기화 Then

            ' f_coil is the current-month key; iy and ix are its year and month, the starting
            ' point for stepping backwards.
            f_coil = drLEFT(fr_DATE, 5)
            iy = nYY4(f_coil)
            ix = Val(SUBS(f_coil, 4, 2))

            ' Each step goes back one month and wraps from 0 to 12 of the previous year; for
            ' example, a start of month 3 gives 2, 1, 12 and 11 of the previous year, then 10.
            ix = ix - 1
            If ix < 1 Then ix = 12 : iy = iy - 1
            f5월_COIL = cYY4(iy) & "년" & STRZERO(ix, 2)

            ix = ix - 1
            If ix < 1 Then ix = 12 : iy = iy - 1
            f4월_COIL = cYY4(iy) & "년" & STRZERO(ix, 2)

            ix = ix - 1
            If ix < 1 Then ix = 12 : iy = iy - 1
            f3월_COIL = cYY4(iy) & "년" & STRZERO(ix, 2)

            ix = ix - 1
            If ix < 1 Then ix = 12 : iy = iy - 1
            f2월_COIL = cYY4(iy) & "년" & STRZERO(ix, 2)

            ix = ix - 1
            If ix < 1 Then ix = 12 : iy = iy - 1
            f1월_COIL = cYY4(iy) & "년" & STRZERO(ix, 2)

            ' The oldest month is not bucketed from the rows below; its figure comes from a
            ' separate CUSTJAN_DATE call.
            mea1월_sum = CUSTJAN_DATE(OleDbConnection1, ENDDAY(f1월_COIL.Replace("년", "-") & "-01"), -1, mCust, 0, 0, False)

            ' The data is split into one table per year, so every year from f2월_COIL's year to the
            ' current year is queried; with the month-3 example this means two tables.
            c2 = nYY4(f2월_COIL)
            c1 = nYY4(f_coil)

            DataTable1 = New DataTable()
            For i = c2 To c1

                ' Every yearly table gets the same bounds, from the "01" of f2월_COIL to the "31"
                ' of f_coil, and Fill appends all results to DataTable1.
                zzSql = "SELECT DATE, GEA, GUM " & _
                    "FROM MEMBER_호수별" & cYY(i) & " " & _
                    "WHERE CUST_호수 = " & mCust & " " & _
                    "AND DATE BETWEEN '" & f2월_COIL & "01' " & _
                    "AND '" & f_coil & "31' ORDER BY DATE"

                OleDbDataAdapter1 = New OleDbDataAdapter(zzSql, OleDbConnection1)
                Try
                    OleDbDataAdapter1.Fill(DataTable1)
                Catch objException As Exception
                    OleDbConnection1.Close()
                    Me.Cursor = Cursors.Arrow
                    MsgBox(objException.Message)
                    Exit Sub
                End Try
            Next


            ' mea1월_sum is excluded from this reset because it was already set from CUSTJAN_DATE
            ' above.
            mea2월_sum = 0
            mea3월_sum = 0
            mea4월_sum = 0
            mea5월_sum = 0
            mea당월_sum = 0
            base_total = 0
            imsi_base555 = 0

            ' GEA plus GUM of each row goes to the one bucket whose key matches; a row that
            ' matches no key is skipped.
            For r = 0 To DataTable1.Rows.Count - 1
                imsi_coil = DataTable1.Rows(r).Item("DATE")
                imsi_gea = DataTable1.Rows(r).Item("GEA")
                imsi_gum = DataTable1.Rows(r).Item("GUM")
                If drLEFT(imsi_coil, 5) = f5월_COIL Then
                    mea5월_sum = mea5월_sum + (imsi_gea + imsi_gum)
                ElseIf drLEFT(imsi_coil, 5) = f4월_COIL Then
                    mea4월_sum = mea4월_sum + (imsi_gea + imsi_gum)
                ElseIf drLEFT(imsi_coil, 5) = f3월_COIL Then
                    mea3월_sum = mea3월_sum + (imsi_gea + imsi_gum)
                ElseIf drLEFT(imsi_coil, 5) = f2월_COIL Then
                    mea2월_sum = mea2월_sum + (imsi_gea + imsi_gum)
                ElseIf drLEFT(imsi_coil, 5) = f_coil Then
                    mea당월_sum = mea당월_sum + (imsi_gea + imsi_gum)
                End If
            Next

        Else

            With fPrint.fp.Sheets(0)

                ' Blank row spanning the full width separates this section from the rows above.
                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Cells(r, 0).ColumnSpan = .ColumnCount

                ' Header row: columns 0 to 5 carry the six month labels, oldest first, and column
                ' 6 carries the total.
                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Rows(r).BackColor = Color.LightGray
                .Rows(r).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(r, 0).Text = f1월_COIL & "월"
                .Cells(r, 1).Text = f2월_COIL & "월"
                .Cells(r, 2).Text = f3월_COIL & "월"
                .Cells(r, 3).Text = f4월_COIL & "월"
                .Cells(r, 4).Text = f5월_COIL & "월"
                .Cells(r, 5).Text = f_coil & "월"
                .Cells(r, 6).Text = "계"


                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Cells(r, 0).Text = TRA(mea1월_sum, xxPICEA)
                .Cells(r, 1).Text = TRA(mea2월_sum, xxPICEA)
                .Cells(r, 2).Text = TRA(mea3월_sum, xxPICEA)
                .Cells(r, 3).Text = TRA(mea4월_sum, xxPICEA)
                .Cells(r, 4).Text = TRA(mea5월_sum, xxPICEA)
                .Cells(r, 5).Text = TRA(mea당월_sum, xxPICEA)
                ' The 계 column shows imsi_base, not the sum of the six month figures printed
                ' beside it.
                .Cells(r, 6).Text = TRA(imsi_base, xxPICEA)

                .Cells(r, 0).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 1).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 2).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 3).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 4).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 5).HorizontalAlignment = CellHorizontalAlignment.Right

                ' Column 5 spans two columns in this row and in the item rows, so the sheet needs
                ' at least seven columns.
                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Rows(r).BackColor = Color.LightGray
                .Cells(r, 1).Text = "품   명"
                .Cells(r, 2).Text = "단  위"
                .Cells(r, 3).Text = "금  액"
                .Cells(r, 4).Text = "단  가"
                .Cells(r, 5).Text = "품  목"
                .Cells(r, 5).ColumnSpan = 2
                .Cells(r, 1).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(r, 2).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(r, 3).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 4).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 5).HorizontalAlignment = CellHorizontalAlignment.Right

                ' One row per item; base_total sums mGea and imsi_base555 sums mea金_base for the
                ' totals row below.
                For i = 0 To mJepum.Length - 1

                    .RowCount = .RowCount + 1
                    r = .RowCount - 1

                    .Cells(r, 1).Text = mCured(i)
                    .Cells(r, 2).Text = mEga(i)
                    .Cells(r, 3).Text = TRA(mGea(i), xxPICEA)
                    .Cells(r, 4).Text = TRA(mGum(i), xxPICPR)
                    .Cells(r, 5).Text = TRA(mea金_base(i), xxPICGUM)
                    base_total = base_total + mGea(i)
                    imsi_base555 = imsi_base555 + mea金_base(i)

                    .Cells(r, 5).ColumnSpan = 2
                    .Cells(r, 1).HorizontalAlignment = CellHorizontalAlignment.Left
                    .Cells(r, 2).HorizontalAlignment = CellHorizontalAlignment.Left
                    .Cells(r, 3).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, 4).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(r, 5).HorizontalAlignment = CellHorizontalAlignment.Right

                Next
                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Cells(r, 0).Text = "합   계"
                .Cells(r, 3).Text = TRA(base_total, xxPICEA)
                .Cells(r, 5).Text = TRA(imsi_base555, xxPICGUM)
                .Cells(r, 5).ColumnSpan = 2
                .Cells(r, 3).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(r, 5).HorizontalAlignment = CellHorizontalAlignment.Right
            End With
        End If

    End Sub

    ''' <summary>
    ''' Writes the footer, either through F대용라벨(True) or fPrint.P합계출력, then optionally a balance
    ''' block, the carry-over cell and the borders.
    ''' </summary>
    Public Sub F표준()
        Dim r As Integer
        With fPrint.fp.Sheets(0)

            If config.cfgFWORK = 38 Then
                F대용라벨(True)
            Else
                fPrint.P합계출력(fPrint.fp.Sheets(0), 9)
            End If

            r = .RowCount - 1


            ' The four balance lines are written only when this box is checked; each spans the
            ' whole sheet width.
            If ck미수금합계출력.Checked Then

                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Cells(r, 1, r, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, True, False, False)

                .Cells(r, 0).ColumnSpan = .ColumnCount
                .Cells(r, 0).BackColor = Color.White


                ' Each label is padded to 34 characters by prtASPACE so the amounts that follow
                ' line up.
                .Cells(r, 0).Text = prtASPACE("전월이월금액  " & YEAR4(to_DATE) & "년말", 34, " ") & TRG(av_sum, xxPICGUM)

                .Cells(r, 0).HorizontalAlignment = CellHorizontalAlignment.Left

                If ck1A = 2 Or ck1A = 6 Then

                    .RowCount = .RowCount + 1
                    r = .RowCount - 1
                    .Cells(r, 0).ColumnSpan = .ColumnCount
                    .Cells(r, 0).BackColor = Color.White
                    .Cells(r, 0).Text = prtASPACE("합계잔액  " & YEAR4(dateTIMES) & "∼" & YEAR4(fr_DATE) & "", 34, " ") & TRG(ck부가세대급액 + ck부가세_현금영수, xxPICGUM)
                    .Cells(r, 0).HorizontalAlignment = CellHorizontalAlignment.Left
                End If

                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Cells(r, 0).ColumnSpan = .ColumnCount
                .Cells(r, 0).BackColor = Color.White
                ' Checking this ends the period label at x가상시계 and removes ck가상입금액 from imsi_base
                ' before both 당월미수금 and 차월이월 print it.
                If ck기간입금액_현재.Checked Then
                    .Cells(r, 0).Text = prtASPACE("기간입금액  " & YEAR4(dateTIMES) & "∼" & DTOC4(x가상시계, False) & "", 34, " ") & TRG(ck부가세_카드, xxPICGUM)
                    imsi_base = imsi_base - ck가상입금액
                Else
                    .Cells(r, 0).Text = prtASPACE("기간입금액  " & YEAR4(dateTIMES) & "∼" & YEAR4(fr_DATE) & "", 34, " ") & TRG(ck부가세_카드, xxPICGUM)
                End If
                .Cells(r, 0).HorizontalAlignment = CellHorizontalAlignment.Left

                .RowCount = .RowCount + 1
                r = .RowCount - 1
                .Cells(r, 0).ColumnSpan = .ColumnCount
                .Cells(r, 0).BackColor = Color.White

                ' When checked, the sv공급자대체 text is appended after the outstanding amount on the
                ' same line.
                If ck계좌번호표시.Checked Then
                    .Cells(r, 0).Text = prtASPACE("당월미수금  " & YEAR4(fr_DATE) & "∼", 34, " ") & TRG(imsi_base, xxPICGUM) & "    " & sv공급자대체("", "", "", False, 0)
                Else
                    .Cells(r, 0).Text = prtASPACE("당월미수금  " & YEAR4(fr_DATE) & "∼", 34, " ") & TRG(imsi_base, xxPICGUM)
                End If
                .Cells(r, 0).HorizontalAlignment = CellHorizontalAlignment.Left
            End If

            ' Row 7 is a fixed cell: for ck1A 1 or 3 it shows the 합계잔액 sum, otherwise imsi_base.
            .Cells(7, 0).Text = "차월이월 : " & StrIF(ck1A = 1 Or ck1A = 3, TRG(ck부가세대급액 + ck부가세_현금영수, xxPICGUM) & "", TRG(imsi_base, xxPICGUM) & "")

            ' Appended after the balance lines and relies on an earlier F장미(True) call for its
            ' month figures.
            If ck1A = 6 Then
                F장미(False)
            End If

            ' Borders run from row 8 to the last row, so they also cover the rows F장미 has just
            ' added; column 0 gets one more flag set than the other columns.
            .Cells(8, 1, .RowCount - 1, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
            .Cells(8, 0, .RowCount - 1, 0).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, True, True)

        End With

    End Sub
End Class
