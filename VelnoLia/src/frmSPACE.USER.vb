Partial Public Class frmSPACE
    Inherits System.Windows.Forms.Form

    Private Sub Sub_SAMPLE()

        ' The sample values are written only when anaDebugMsgBoxLng returns False; a True result
        ' leaves every grid as it was.
        If anaDebugMsgBoxLng("B02_00_00", eng_kor.engKOR) Then
        Else

            Dim i As Integer

            With Fp거래_상호.Sheets(0)
                .Cells(1, 1).Text = DTOC4(x가상시계, False)

                ' Column 3 of rows 2, 4, 6 and 7 takes text from sv공급자대체, while column 10 below
                ' takes the literal strings directly.
                .Cells(2, 3).Text = sv공급자대체("A02_00_00", "", "", False, 0)
                .Cells(4, 3).Text = sv공급자대체("A02_00_01", "", "", False, 0)
                .Cells(4, 7).Text = sv공급자대체("A02_00_05", "", "", False, 0)
                .Cells(6, 3).Text = sv공급자대체("A02_00_02", "", "", False, 0)
                .Cells(7, 3).Text = sv공급자대체("A02_00_03", "", "", False, 0)
                .Cells(7, 6).Text = sv공급자대체("A02_00_04", "", "", False, 0)

                .Cells(2, 10).Text = "A02_00_06"
                .Cells(4, 10).Text = "A02_00_07"
                .Cells(4, 14).Text = "A02_00_08"
                .Cells(6, 10).Text = "A02_00_09"
                .Cells(7, 10).Text = "A02_00_10"
                .Cells(7, 13).Text = "A02_00_11"

                ' Rows 2 to 5 of column 16 all receive the same formatted amount, so four
                ' identical cells result.
                For i = 2 To 5
                    .Cells(i, 16).Text = util.TRG(1234567890, xxPICGUM, "A02_00_12")
                Next i

                ' Whenever cfgFWORK equals 38, both cell (6, 15) and cell (7, 16) are skipped and
                ' keep whatever they already held.
                If cfgFWORK <> 38 Then
                    .Cells(6, 15).Text = "A02_00_13"
                    .Cells(7, 16).Text = util.TRG(1234567890, xxPICGUM, "A02_00_14")
                End If
            End With

            With Fp거래_품목.Sheets(0)
                ' Each of rows 1 to 15 starts column 1 with util.PSTR of the row index, so the
                ' rows differ only in that prefix; columns 3 to 6 get the same formatted quantity,
                ' price and two amounts in every row.
                For i = 1 To 15
                    .Cells(i, 1).Text = util.PSTR(i) & "A02_00_15"
                    .Cells(i, 3).Text = util.TRA(123456, xxPICEA, "A02_00_16", -1, -1)
                    .Cells(i, 4).Text = util.TRA(12345678, xxPICPR, "A02_00_17", -1, -1)
                    .Cells(i, 5).Text = util.TRG(1234567890, xxPICGUM, "A02_00_18")
                    .Cells(i, 6).Text = util.TRG(1234567890, xxPICGUM, "A02_00_19")
                Next i

                ' The totals row is the fixed row 16, directly after the 15 item rows, and row 17
                ' below holds the footer; a grid with fewer than 18 rows would make these indices
                ' fall outside the sheet.
                .Cells(16, 1).Text = util.TRA(123456, xxPICEA, "A02_00_20", -1, -1)
                .Cells(16, 3).Text = util.TRA(123456, xxPICEA, "A02_00_21", -1, -1)
                .Cells(16, 5).Text = util.TRG(1234567890, xxPICGUM, "A02_00_22")
                .Cells(16, 6).Text = util.TRG(1234567890, xxPICGUM, "A02_00_23")

                .Cells(17, 1).Text = sv공급자대체("A02_00_24", p지점이동공급자, "", False, 0)

            End With

            With Fp거래_품목48.Sheets(0)
                ' The 48-line grid is filled in the same column layout as the 15-line one, with
                ' rows 1 to 48.
                For i = 1 To 48
                    .Cells(i, 1).Text = util.PSTR(i) & "A02_00_25"
                    .Cells(i, 3).Text = util.TRA(123456, xxPICEA, "A02_00_26", -1, -1)
                    .Cells(i, 4).Text = util.TRA(12345678, xxPICPR, "A02_00_27", -1, -1)
                    .Cells(i, 5).Text = util.TRG(1234567890, xxPICGUM, "A02_00_28")
                    .Cells(i, 6).Text = util.TRG(1234567890, xxPICGUM, "A02_00_29")
                Next i

                ' The totals here go to the last row, RowCount - 1, instead of a fixed index, so
                ' they follow the grid's actual size; column 1 is prefixed with util.SPACE(10).
                .Cells(.RowCount - 1, 1).Text = util.SPACE(10) & util.TRA(123456, xxPICEA, "A02_00_30", -1, -1)
                .Cells(.RowCount - 1, 3).Text = util.TRA(123456, xxPICEA, "A02_00_31", -1, -1)
                .Cells(.RowCount - 1, 5).Text = util.TRG(1234567890, xxPICGUM, "A02_00_32")
                .Cells(.RowCount - 1, 6).Text = util.TRG(1234567890, xxPICGUM, "A02_00_33")
            End With

        End If

    End Sub

    Private Sub Sub_세금계산서()

        If anaDebugMsgBoxLng("B02_01_00", eng_kor.engKOR) Then
        Else
            With Fp세금_책번호.Sheets(0)
                .Cells(1, 3).Text = 123
                .Cells(1, 6).Text = 456
                Dim i As Integer
                ' Columns 3 to 9 of row 2 receive i - 2, giving 1 at column 3 and 7 at column 9.
                For i = 3 To 9
                    .Cells(2, i).Text = i - 2
                Next i
            End With

            With Fp세금_상호.Sheets(0)
                .Cells(1, 3).Text = sv공급자대체("A02_01_00", "", "", False, 0)
                .Cells(2, 3).Text = sv공급자대체("A02_01_01", "", "", False, 0)
                .Cells(2, 7).Text = sv공급자대체("A02_01_02", "", "", False, 0)
                .Cells(3, 3).Text = sv공급자대체("A02_01_03", "", "", False, 0)
                .Cells(4, 3).Text = sv공급자대체("A02_01_04", "", "", False, 0)
                .Cells(4, 5).Text = sv공급자대체("A02_01_05", "", "", False, 0)

                .Cells(1, 10).Text = "A02_01_06"
                .Cells(2, 10).Text = "A02_01_07"
                .Cells(2, 14).Text = "A02_01_08"
                .Cells(3, 10).Text = "A02_01_09"
                .Cells(4, 10).Text = "A02_01_10"
                .Cells(4, 12).Text = "A02_01_11"
            End With

            With Fp세금_작성일.Sheets(0)
                .Cells(2, 1).Text = x가상시계.Year
                .Cells(2, 2).Text = STRZERO(x가상시계.Month, 2)
                .Cells(2, 3).Text = STRZERO(x가상시계.Day, 2)
                ' Each With block declares its own i, which Visual Basic allows because each
                ' declaration is scoped to its block.
                Dim i As Integer
                ' Columns 4 to 15 receive i - 4, which gives 0 through 11, and columns 17 to 26
                ' receive i - 16, which gives 1 through 10; column 16 is not written by this loop.
                For i = 4 To 15
                    .Cells(2, i).Text = i - 4
                Next i
                For i = 17 To 26
                    .Cells(2, i).Text = i - 16
                Next i

                .Cells(1, 27).Text = "A02_01_12"
            End With

            With Fp세금_품목.Sheets(0)
                Dim i As Integer
                ' Rows 1 to 4 are filled identically, with column 1 taking the month and column 2
                ' the day of x가상시계, unpadded, unlike the STRZERO cells above.
                For i = 1 To 4
                    .Cells(i, 1).Text = x가상시계.Month
                    .Cells(i, 2).Text = x가상시계.Day
                    .Cells(i, 3).Text = "A02_01_13"
                    .Cells(i, 4).Text = "A02_01_14"
                    .Cells(i, 5).Text = util.TRA(123456, xxPICEA, "A02_01_15", -1, -1)
                    .Cells(i, 6).Text = util.TRA(12345678, xxPICPR, "A02_01_16", -1, -1)
                    .Cells(i, 7).Text = util.TRG(1234567890, xxPICGUM, "A02_01_17")
                    .Cells(i, 8).Text = util.TRG(1234567890, xxPICGUM, "A02_01_18")
                    .Cells(i, 9).Text = "A02_01_19"
                Next i
            End With

            With Fp세금_합계금액.Sheets(0)
                Dim i As Integer
                ' Row 1, columns 1 to 5, each receive the same formatted amount, while the text at
                ' (0, 7) sits in the header row.
                For i = 1 To 5
                    .Cells(1, i).Text = util.TRG(1234567890, xxPICGUM, "A02_01_20")
                Next i

                .Cells(0, 7).Text = "A02_01_21"
            End With
        End If

    End Sub

    Private Sub Sub_BackColor()

        ' The condition here is the opposite of the other two methods: the cells are coloured and
        ' labelled only when anaDebugMsgBoxLng returns True.
        If anaDebugMsgBoxLng("B02_02_00", eng_kor.engKOR) Then

            Dim x As Integer
            Dim y As Integer
            Dim z As Integer

            ' For each stored pair, the row is taken from index 0 and the column from index 1, and
            ' that cell is given the RGB colour (192, 192, 255); the same colour is used for all
            ' three grids.
            For z = 0 To al거래_상호.Count - 1
                x = al거래_상호(z)(0)
                y = al거래_상호(z)(1)
                Fp거래_상호_S.Cells.Get(x, y).BackColor = Color.FromArgb(192, 192, 255)
            Next
            For z = 0 To al거래_품목.Count - 1
                x = al거래_품목(z)(0)
                y = al거래_품목(z)(1)
                Fp거래_품목S.Cells.Get(x, y).BackColor = Color.FromArgb(192, 192, 255)
            Next
            For z = 0 To al거래_품목48.Count - 1
                x = al거래_품목48(z)(0)
                y = al거래_품목48(z)(1)
                Fp거래_품목48S.Cells.Get(x, y).BackColor = Color.FromArgb(192, 192, 255)
            Next

            ' Cell (0, 0) is set to a red fore colour before its label is written, as is cell (2,
            ' 0) of Fp거래_품목S below.
            Fp거래_상호_S.Cells.Get(0, 0).ForeColor = Color.Red
            Fp거래_상호_S.Cells.Get(0, 0).Value = "A02_02_00"

            Fp거래_상호_S.Cells.Get(2, 1).Value = "A02_02_01"
            Fp거래_상호_S.Cells.Get(2, 2).Value = "A02_02_02"
            Fp거래_상호_S.Cells.Get(2, 8).Value = "A02_02_03"
            Fp거래_상호_S.Cells.Get(2, 9).Value = "A02_02_04"
            Fp거래_상호_S.Cells.Get(2, 15).Value = "A02_02_05"

            Fp거래_상호_S.Cells.Get(3, 15).Value = "A02_02_06"

            Fp거래_상호_S.Cells.Get(4, 2).Value = "A02_02_07"
            Fp거래_상호_S.Cells.Get(4, 5).Value = "A02_02_08"

            Fp거래_상호_S.Cells.Get(4, 9).Value = "A02_02_09"
            Fp거래_상호_S.Cells.Get(4, 12).Value = "A02_02_10"
            Fp거래_상호_S.Cells.Get(4, 15).Value = "A02_02_11"

            Fp거래_상호_S.Cells.Get(5, 15).Value = "A02_02_12"

            Fp거래_상호_S.Cells.Get(6, 2).Value = "A02_02_13"

            Fp거래_상호_S.Cells.Get(6, 9).Value = "A02_02_14"

            Fp거래_상호_S.Cells.Get(6, 15).Value = "A02_02_15"
            Fp거래_상호_S.Cells.Get(6, 16).Value = "A02_02_16"

            Fp거래_상호_S.Cells.Get(7, 2).Value = "A02_02_17"
            Fp거래_상호_S.Cells.Get(7, 4).Value = "A02_02_18"
            Fp거래_상호_S.Cells.Get(7, 9).Value = "A02_02_19"
            Fp거래_상호_S.Cells.Get(7, 11).Value = "A02_02_20"
            Fp거래_상호_S.Cells.Get(7, 15).Value = "A02_02_21"

            Fp거래_품목S.Cells.Get(0, 1).Value = "A02_02_22"
            Fp거래_품목S.Cells.Get(0, 3).Value = "A02_02_23"
            Fp거래_품목S.Cells.Get(0, 4).Value = "A02_02_24"
            Fp거래_품목S.Cells.Get(0, 5).Value = "A02_02_25"
            Fp거래_품목S.Cells.Get(0, 6).Value = "A02_02_26"

            Fp거래_품목S.Cells.Get(2, 0).ForeColor = Color.Red
            Fp거래_품목S.Cells.Get(2, 0).Value = "A02_02_27"

            ' Row 16, column 4 is the fixed totals row of the 15-line grid, as used in Sub_SAMPLE.
            Fp거래_품목S.Cells.Get(16, 4).Value = "A02_02_28"

            Fp거래_품목48S.Cells.Get(0, 1).Value = "A02_02_29"
            Fp거래_품목48S.Cells.Get(0, 3).Value = "A02_02_30"
            Fp거래_품목48S.Cells.Get(0, 4).Value = "A02_02_31"
            Fp거래_품목48S.Cells.Get(0, 5).Value = "A02_02_32"
            Fp거래_품목48S.Cells.Get(0, 6).Value = "A02_02_33"

            ' Where the 15-line grid uses the fixed row 16, the 48-line grid's totals label goes
            ' to its last row, RowCount - 1, matching how Sub_SAMPLE wrote that grid.
            Fp거래_품목48S.Cells.Get(Fp거래_품목48S.RowCount - 1, 4).Value = "A02_02_34"


        End If

    End Sub

End Class
