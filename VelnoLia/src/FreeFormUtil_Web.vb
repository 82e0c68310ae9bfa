''' <summary>
''' Each builder fills a two-dimensional Object array with System.Array.SetValue(value, row,
''' column), so the value comes first and the indices after. Row 0, column 0 holds a range header,
''' and rows 1 upward hold one field each, addressed by row number. Every function here first tests
''' the module-level flag CancelSW and, when it is set, leaves through Exit Function. The Object
''' builders and NewFreeForm then return Nothing and CHK_FORM returns False, so callers must check
''' for that before indexing the result. The builders are Shared members of a class, reached as
''' FreeFormUtil_Web.X, so that their names do not clash with FreeFormUtil's.
''' </summary>
NotInheritable Class FreeFormUtil_Web

    ' Set to stop the builders: each then leaves before building its table.
    Public Shared CancelSW As Boolean = False

    '-------------------------------------------------------------------
    Public Shared Function F016_청구서견적서(ByVal oDr As Dr_Web, ByVal nForm As Integer) As Object

        ' Visual Basic bounds are inclusive, so this is a 52 by 6 table: rows 0 to 51 and columns
        ' 0 to 5. Row 0 uses only column 0. For rows 1 to 51, column 1 starts as a two-space
        ' placeholder, column 2 a cell, column 3 a width, column 4 a picture or fixed text, and
        ' column 5 stays empty. Column 0 of rows 1 to 51 is never written and stays Nothing.
        Dim FormF16(51, 5) As Object
        ' Row counter for the copy from column 1 to column 2 that runs after all rows are written.
        Dim N As Integer

        ' Cancelling here happens before any row is written, so a cancelled call never hands back
        ' a partly filled table.
        If CancelSW Then Exit Function

        '구     5   배열수
        With FormF16
            ' Form 16 gets the D-column header. Every other nForm value falls to the C-column
            ' header, and nothing else in this table depends on nForm.
            If nForm = 16 Then
                .SetValue("D15:D53(34)", 0, 0)
            Else
                .SetValue("C15:C53(39)", 0, 0)
            End If

            '1
            .SetValue("  ", 1, 1)
            ' Rows 1 to 9 have fixed widths and empty strings in columns 4 and 5, so every column
            ' of these rows holds a String rather than Nothing.
            .SetValue("A15", 1, 2)
            ' Widths in this table run from 4 to 30, apart from the rows that take their width
            ' from util.LEN of a picture.
            .SetValue(8, 1, 3)
            .SetValue("", 1, 4)
            .SetValue("", 1, 5)
            '2
            .SetValue("  ", 2, 1)
            .SetValue("B23", 2, 2)
            .SetValue(6, 2, 3)
            .SetValue("", 2, 4)
            .SetValue("", 2, 5)
            '3
            .SetValue("  ", 3, 1)
            .SetValue("F14", 3, 2)
            .SetValue(8, 3, 3)
            .SetValue("", 3, 4)
            .SetValue("", 3, 5)
            '4
            .SetValue("  ", 4, 1)
            .SetValue("C47", 4, 2)
            .SetValue(15, 4, 3)
            .SetValue("", 4, 4)
            .SetValue("", 4, 5)
            '5
            .SetValue("  ", 5, 1)
            .SetValue("E47", 5, 2)
            ' Rows 5 and 6 at E47 and E49 are 30 wide, but row 7 at E51 in the same column is only
            ' 24.
            .SetValue(30, 5, 3)
            .SetValue("", 5, 4)
            .SetValue("", 5, 5)
            '6
            .SetValue("  ", 6, 1)
            .SetValue("E49", 6, 2)
            .SetValue(30, 6, 3)
            .SetValue("", 6, 4)
            .SetValue("", 6, 5)
            '7
            .SetValue("  ", 7, 1)
            .SetValue("E51", 7, 2)
            .SetValue(24, 7, 3)
            .SetValue("", 7, 4)
            .SetValue("", 7, 5)
            '8
            .SetValue("  ", 8, 1)
            .SetValue("C27", 8, 2)
            .SetValue(15, 8, 3)
            .SetValue("", 8, 4)
            .SetValue("", 8, 5)
            '9
            .SetValue("  ", 9, 1)
            .SetValue("B24", 9, 2)
            .SetValue(8, 9, 3)
            .SetValue("", 9, 4)
            .SetValue("", 9, 5)
            '10
            .SetValue("  ", 10, 1)
            .SetValue("A8", 10, 2)
            ' Width and picture for this row both come from oDr.xxPICEA, so changing that picture
            ' changes the field width with no separate edit.
            .SetValue(util.LEN(oDr.xxPICEA), 10, 3)
            .SetValue(oDr.xxPICEA, 10, 4)
            .SetValue("", 10, 5)
            '11
            .SetValue("  ", 11, 1)
            .SetValue("I47", 11, 2)
            .SetValue(util.LEN(oDr.xxPICPR), 11, 3)
            .SetValue(oDr.xxPICPR, 11, 4)
            .SetValue("", 11, 5)
            '12
            .SetValue("  ", 12, 1)
            .SetValue("B25", 12, 2)
            .SetValue(13, 12, 3)
            ' The picture comes from oDr.GUMPIC with a cell name (T47) that differs from the
            ' position in column 2 (B25). Rows 13 and 14 follow with keys T49 and T51 while their
            ' positions step B26 and B27, so the key does not follow the position.
            .SetValue(oDr.GUMPIC("T47"), 12, 4)
            .SetValue("", 12, 5)
            '13
            .SetValue("  ", 13, 1)
            .SetValue("B26", 13, 2)
            .SetValue(13, 13, 3)
            .SetValue(oDr.GUMPIC("T49"), 13, 4)
            .SetValue("", 13, 5)
            '14
            .SetValue("  ", 14, 1)
            .SetValue("B27", 14, 2)
            .SetValue(14, 14, 3)
            .SetValue(oDr.GUMPIC("T51"), 14, 4)
            .SetValue("", 14, 5)
            '15
            .SetValue("  ", 15, 1)
            .SetValue("G16", 15, 2)
            .SetValue(22, 15, 3)
            .SetValue("", 15, 4)
            .SetValue("", 15, 5)
            '16
            .SetValue("  ", 16, 1)
            .SetValue("G17", 16, 2)
            .SetValue(22, 16, 3)
            .SetValue("", 16, 4)
            .SetValue("", 16, 5)
            '17
            .SetValue("  ", 17, 1)
            .SetValue("B22", 17, 2)
            .SetValue(8, 17, 3)
            .SetValue("", 17, 4)
            .SetValue("", 17, 5)
            '18
            .SetValue("  ", 18, 1)
            .SetValue("C22", 18, 2)
            .SetValue(13, 18, 3)
            .SetValue("", 18, 4)
            .SetValue("", 18, 5)
            '19
            .SetValue("  ", 19, 1)
            .SetValue("C14", 19, 2)
            .SetValue(4, 19, 3)
            ' Column 4 can hold fixed text instead of a picture. This row stores the literal "견 적"
            ' at width 4, and row 51 does the same with "부 터 " at width 5.
            .SetValue("견 적", 19, 4)
            .SetValue("", 19, 5)
            '20
            .SetValue("  ", 20, 1)
            .SetValue("A31", 20, 2)
            .SetValue(22, 20, 3)
            .SetValue("", 20, 4)
            .SetValue("", 20, 5)
            '21
            .SetValue("  ", 21, 1)
            .SetValue("C36", 21, 2)
            .SetValue(6, 21, 3)
            .SetValue("", 21, 4)
            .SetValue("", 21, 5)
            '22
            .SetValue("  ", 22, 1)
            .SetValue("B25", 22, 2)
            .SetValue(22, 22, 3)
            ' Rows 22 to 25 reuse positions B25 to B28, which rows 12 to 14 and 32 also name, but
            ' with width 22 and the xxPICPR picture. The row number, not the cell, tells the
            ' fields apart. Rows 22 and 23 are also the rows whose column 1 the configuration may
            ' replace after the table is built.
            .SetValue(oDr.xxPICPR, 22, 4)
            .SetValue("", 22, 5)
            '23
            .SetValue("  ", 23, 1)
            .SetValue("B26", 23, 2)
            .SetValue(22, 23, 3)
            .SetValue(oDr.xxPICPR, 23, 4)
            .SetValue("", 23, 5)
            '24
            .SetValue("  ", 24, 1)
            .SetValue("B27", 24, 2)
            .SetValue(22, 24, 3)
            .SetValue(oDr.xxPICPR, 24, 4)
            .SetValue("", 24, 5)
            '25
            .SetValue("  ", 25, 1)
            .SetValue("B28", 25, 2)
            .SetValue(22, 25, 3)
            .SetValue(oDr.xxPICPR, 25, 4)
            .SetValue("", 25, 5)
            '26
            .SetValue("  ", 26, 1)
            .SetValue("A29", 26, 2)
            .SetValue(15, 26, 3)
            .SetValue("", 26, 4)
            .SetValue("", 26, 5)
            '27
            .SetValue("  ", 27, 1)
            ' Row 27 is the only row in this table with no position, just a width of 15.
            .SetValue("", 27, 2)
            .SetValue(15, 27, 3)
            .SetValue("", 27, 4)
            .SetValue("", 27, 5)
            '28
            .SetValue("  ", 28, 1)
            .SetValue("A8", 28, 2)
            .SetValue(8, 28, 3)
            .SetValue("", 28, 4)
            .SetValue("", 28, 5)
            '29
            .SetValue("  ", 29, 1)
            .SetValue("B24", 29, 2)
            ' Rows 29 to 34 and 46 size themselves from util.LEN(oDr.xxPICPR) and carry that same
            ' picture, so all of them change together when xxPICPR changes.
            .SetValue(util.LEN(oDr.xxPICPR), 29, 3)
            .SetValue(oDr.xxPICPR, 29, 4)
            .SetValue("", 29, 5)
            '30
            .SetValue("  ", 30, 1)
            .SetValue("B2", 30, 2)
            .SetValue(util.LEN(oDr.xxPICPR), 30, 3)
            .SetValue(oDr.xxPICPR, 30, 4)
            .SetValue("", 30, 5)
            '31
            .SetValue("  ", 31, 1)
            .SetValue("I2", 31, 2)
            .SetValue(util.LEN(oDr.xxPICPR), 31, 3)
            .SetValue(oDr.xxPICPR, 31, 4)
            .SetValue("", 31, 5)
            '32
            .SetValue("  ", 32, 1)
            .SetValue("B28", 32, 2)
            .SetValue(util.LEN(oDr.xxPICPR), 32, 3)
            .SetValue(oDr.xxPICPR, 32, 4)
            .SetValue("", 32, 5)
            '33
            .SetValue("  ", 33, 1)
            .SetValue("B29", 33, 2)
            .SetValue(util.LEN(oDr.xxPICPR), 33, 3)
            .SetValue(oDr.xxPICPR, 33, 4)
            .SetValue("", 33, 5)
            '34
            .SetValue("  ", 34, 1)
            .SetValue("I3", 34, 2)
            .SetValue(util.LEN(oDr.xxPICPR), 34, 3)
            .SetValue(oDr.xxPICPR, 34, 4)
            .SetValue("", 34, 5)
            '35
            .SetValue("  ", 35, 1)
            .SetValue("A4", 35, 2)
            .SetValue(15, 35, 3)
            .SetValue("", 35, 4)
            .SetValue("", 35, 5)
            '36
            .SetValue("  ", 36, 1)
            .SetValue("A5", 36, 2)
            .SetValue(30, 36, 3)
            .SetValue("", 36, 4)
            .SetValue("", 36, 5)
            '37
            .SetValue("  ", 37, 1)
            .SetValue("A6", 37, 2)
            .SetValue(30, 37, 3)
            .SetValue("", 37, 4)
            .SetValue("", 37, 5)
            '38
            .SetValue("  ", 38, 1)
            .SetValue("A7", 38, 2)
            .SetValue(30, 38, 3)
            .SetValue("", 38, 4)
            .SetValue("", 38, 5)
            '39
            .SetValue("  ", 39, 1)
            .SetValue("B8", 39, 2)
            .SetValue(util.LEN(oDr.xxPICEA), 39, 3)
            .SetValue(oDr.xxPICEA, 39, 4)
            .SetValue("", 39, 5)
            '40
            .SetValue(oDr.SaName("SANAM2"), 40, 1)
            .SetValue(oDr.SaName("SANAM1"), 40, 2)
            .SetValue(30, 40, 3)
            .SetValue("", 40, 4)
            .SetValue("", 40, 5)
            '41
            .SetValue("  ", 41, 1)
            .SetValue("B4", 41, 2)
            .SetValue(30, 41, 3)
            .SetValue("", 41, 4)
            .SetValue("", 41, 5)
            '42
            .SetValue("  ", 42, 1)
            .SetValue("B9", 42, 2)
            .SetValue(30, 42, 3)
            .SetValue("", 42, 4)
            .SetValue("", 42, 5)
            '43
            .SetValue("  ", 43, 1)
            .SetValue("B7", 43, 2)
            .SetValue(30, 43, 3)
            .SetValue("", 43, 4)
            .SetValue("", 43, 5)
            '44
            .SetValue("  ", 44, 1)
            .SetValue("B2", 44, 2)
            .SetValue(30, 44, 3)
            .SetValue("", 44, 4)
            .SetValue("", 44, 5)
            '45
            .SetValue("  ", 45, 1)
            .SetValue("B3", 45, 2)
            ' Rows 39, 45, 48 and 50 repeat the xxPICEA sizing of row 10. Rows 39, 48 and 50 also
            ' share position B8.
            .SetValue(util.LEN(oDr.xxPICEA), 45, 3)
            .SetValue(oDr.xxPICEA, 45, 4)
            .SetValue("", 45, 5)
            '46
            .SetValue("  ", 46, 1)
            .SetValue("I7", 46, 2)
            .SetValue(util.LEN(oDr.xxPICPR), 46, 3)
            .SetValue(oDr.xxPICPR, 46, 4)
            .SetValue("", 46, 5)
            '47
            .SetValue("  ", 47, 1)
            .SetValue("B5", 47, 2)
            .SetValue(30, 47, 3)
            .SetValue("", 47, 4)
            .SetValue("", 47, 5)
            '48
            .SetValue("  ", 48, 1)
            .SetValue("B8", 48, 2)
            .SetValue(util.LEN(oDr.xxPICEA), 48, 3)
            .SetValue(oDr.xxPICEA, 48, 4)
            .SetValue("", 48, 5)
            '49
            .SetValue("  ", 49, 1)
            .SetValue("B6", 49, 2)
            .SetValue(30, 49, 3)
            .SetValue("", 49, 4)
            .SetValue("", 49, 5)
            '50
            .SetValue("  ", 50, 1)
            .SetValue("B8", 50, 2)
            .SetValue(util.LEN(oDr.xxPICEA), 50, 3)
            .SetValue(oDr.xxPICEA, 50, 4)
            .SetValue("", 50, 5)
            '51
            .SetValue("  ", 51, 1)
            .SetValue("J15", 51, 2)
            ' The last row index here must equal the first bound in the Dim (51). Adding a row
            ' means raising both, or SetValue throws IndexOutOfRangeException.
            .SetValue(5, 51, 3)
            .SetValue("부 터 ", 51, 4)
            .SetValue("", 51, 5)
        End With

        ' For every row from 1 to 51, column 2 takes the value of column 1. The positions written
        ' above are therefore replaced by the two-space placeholder, and in row 40 by the SANAM2
        ' name. GetUpperBound(0) keeps the loop in step with the declared row count.
        For N = 1 To FormF16.GetUpperBound(0)
            FormF16(N, 2) = FormF16(N, 1)
        Next N

        ' The overrides run after the copy, so a non-blank cfgFPHANG value lands only in column 1
        ' while column 2 keeps the copied placeholder. A blank or all-space setting leaves the row
        ' as built. Calling Trim on Nothing would throw NullReferenceException, so each setting
        ' must be a String.
        If oDr.cfgFPHANG1.Trim <> "" Then
            FormF16(22, 1) = oDr.cfgFPHANG1
        End If

        If oDr.cfgFPHANG2.Trim <> "" Then
            FormF16(23, 1) = oDr.cfgFPHANG2
        End If

        If oDr.cfgFPHANG3.Trim <> "" Then
            ' Setting 3 goes to row 15 (G16), while settings 1 and 2 go to rows 22 and 23.
            FormF16(15, 1) = oDr.cfgFPHANG3
        End If

        ' The array is returned boxed as Object, so it has to be cast back to a two-dimensional
        ' array before it can be indexed.
        Return FormF16

    End Function

    '---------------------------------------------------------------
    Public Shared Function F024_거래명세표날짜란(ByVal oDr As Dr_Web) As Object  '5페이지용
        ' This is a 53 by 4 table: rows 0 to 52 and columns 0 to 3. Column 1 holds a placeholder
        ' or a name, column 2 a cell and column 3 a width. There is no picture column and no copy
        ' step, so the positions are returned exactly as written.
        Dim FormF24(52, 3) As Object

        If CancelSW Then Exit Function

        With FormF24

            ' The row number that ends the header, 52, equals the table's last row. Keep the two
            ' equal when rows are added or removed.
            .SetValue("A00:C52", 0, 0)
            '1
            .SetValue("  ", 1, 1)
            .SetValue("G7", 1, 2)
            .SetValue(13, 1, 3)
            '2
            .SetValue("  ", 2, 1)
            .SetValue("G9", 2, 2)
            .SetValue(13, 2, 3)
            '3
            .SetValue("  ", 3, 1)
            .SetValue("G6", 3, 2)
            .SetValue(13, 3, 3)
            '4
            .SetValue("  ", 4, 1)
            .SetValue("F6", 4, 2)
            .SetValue(15, 4, 3)
            '5
            .SetValue("  ", 5, 1)
            .SetValue("P6", 5, 2)
            .SetValue(30, 5, 3)
            '6
            .SetValue(oDr.SaName("SANAM2"), 6, 1)
            .SetValue("O23", 6, 2)
            .SetValue(20, 6, 3)
            '7
            .SetValue("  ", 7, 1)
            .SetValue("O17", 7, 2)
            ' Rows 7 to 13 are one character wide. They run down column O from O17 to O20 and then
            ' back up column Q from Q20 to Q18, so the row order does not follow the cell order.
            .SetValue(1, 7, 3)
            '8
            .SetValue("  ", 8, 1)
            .SetValue("O18", 8, 2)
            .SetValue(1, 8, 3)
            '9
            .SetValue("  ", 9, 1)
            .SetValue("O19", 9, 2)
            .SetValue(1, 9, 3)
            '10
            .SetValue("  ", 10, 1)
            .SetValue("O20", 10, 2)
            .SetValue(1, 10, 3)
            '11
            .SetValue("  ", 11, 1)
            .SetValue("Q20", 11, 2)
            .SetValue(1, 11, 3)
            '12
            .SetValue("  ", 12, 1)
            .SetValue("Q19", 12, 2)
            .SetValue(1, 12, 3)
            '13
            .SetValue("  ", 13, 1)
            .SetValue("Q18", 13, 2)
            .SetValue(1, 13, 3)
            '14
            .SetValue("  ", 14, 1)
            .SetValue("R23", 14, 2)
            .SetValue(9, 14, 3)
            '15
            .SetValue(oDr.SaName("SANAM1") & "  ", 15, 1)
            .SetValue("O4", 15, 2)
            .SetValue(4, 15, 3)
            '16
            .SetValue(oDr.SaName("SANAM1") & "  ", 16, 1)
            .SetValue("P3", 16, 2)
            .SetValue(13, 16, 3)
            '17
            .SetValue("  ", 17, 1)
            .SetValue("B1", 17, 2)
            .SetValue(8, 17, 3)
            '18
            .SetValue("  ", 18, 1)
            .SetValue("B40", 18, 2)
            .SetValue(30, 18, 3)
            '19
            .SetValue("  ", 19, 1)
            .SetValue("B8", 19, 2)
            ' Rows 19 to 21 are two characters wide at B8, B9 and B7. Row 39 at H9 has the same
            ' width.
            .SetValue(2, 19, 3)
            '20
            .SetValue("  ", 20, 1)
            .SetValue("B9", 20, 2)
            .SetValue(2, 20, 3)
            '21
            .SetValue("  ", 21, 1)
            .SetValue("B7", 21, 2)
            .SetValue(2, 21, 3)
            '22
            .SetValue("  ", 22, 1)
            .SetValue("C1", 22, 2)
            ' Rows 22 to 25 are four wide at C1, B2, B3 and B6, and rows 32 to 34 down column P
            ' and rows 48 to 50 down column H repeat that width.
            .SetValue(4, 22, 3)
            '23
            .SetValue("  ", 23, 1)
            .SetValue("B2", 23, 2)
            .SetValue(4, 23, 3)
            '24
            .SetValue("  ", 24, 1)
            .SetValue("B3", 24, 2)
            .SetValue(4, 24, 3)
            '25
            .SetValue("  ", 25, 1)
            .SetValue("B6", 25, 2)
            .SetValue(4, 25, 3)
            '26
            .SetValue("  ", 26, 1)
            .SetValue("B5", 26, 2)
            .SetValue(32, 26, 3)
            '27
            .SetValue("  ", 27, 1)
            .SetValue("I5", 27, 2)
            .SetValue(15, 27, 3)
            '28
            .SetValue("  ", 28, 1)
            ' Rows 28 to 30, 42, 44, 45, 51 and 52 have a width but no position.
            .SetValue("", 28, 2)
            .SetValue(14, 28, 3)
            '29
            .SetValue("  ", 29, 1)
            .SetValue("", 29, 2)
            .SetValue(10, 29, 3)
            '30
            .SetValue("  ", 30, 1)
            .SetValue("", 30, 2)
            .SetValue(10, 30, 3)
            '31
            .SetValue("  ", 31, 1)
            .SetValue("G15", 31, 2)
            .SetValue(13, 31, 3)
            '32
            .SetValue("  ", 32, 1)
            .SetValue("P16", 32, 2)
            .SetValue(4, 32, 3)
            '33
            .SetValue("  ", 33, 1)
            .SetValue("P17", 33, 2)
            .SetValue(4, 33, 3)
            '34
            .SetValue("  ", 34, 1)
            .SetValue("P18", 34, 2)
            .SetValue(4, 34, 3)
            '35
            .SetValue("  ", 35, 1)
            .SetValue("G21", 35, 2)
            .SetValue(15, 35, 3)
            '--------------------------------------
            '36
            .SetValue("  ", 36, 1)
            .SetValue("D23", 36, 2)
            .SetValue(10, 36, 3)
            '37
            .SetValue("  ", 37, 1)
            .SetValue("D30", 37, 2)
            .SetValue(13, 37, 3)
            '38
            .SetValue("  ", 38, 1)
            .SetValue("D31", 38, 2)
            .SetValue(13, 38, 3)
            '39
            .SetValue("  ", 39, 1)
            .SetValue("H9", 39, 2)
            .SetValue(2, 39, 3)
            '40
            .SetValue("  ", 40, 1)
            .SetValue("D33", 40, 2)
            .SetValue(4, 40, 3)
            '41
            .SetValue("  ", 41, 1)
            .SetValue("D34", 41, 2)
            .SetValue(13, 41, 3)
            '42
            .SetValue("  ", 42, 1)
            .SetValue("", 42, 2)
            .SetValue(10, 42, 3)
            '43
            .SetValue("  ", 43, 1)
            .SetValue("D41", 43, 2)
            .SetValue(15, 43, 3)
            '44
            .SetValue("  ", 44, 1)
            .SetValue("", 44, 2)
            .SetValue(15, 44, 3)
            '45
            .SetValue("  ", 45, 1)
            .SetValue("", 45, 2)
            .SetValue(15, 45, 3)
            '46
            .SetValue(oDr.SaName("SANAM1") & "  ", 46, 1)
            .SetValue("G5", 46, 2)
            .SetValue(13, 46, 3)
            '47
            .SetValue(oDr.SaName("SANAM2") & "  ", 47, 1)
            .SetValue("G8", 47, 2)
            .SetValue(15, 47, 3)
            '48
            .SetValue("  ", 48, 1)
            .SetValue("H11", 48, 2)
            .SetValue(4, 48, 3)
            '49
            .SetValue("  ", 49, 1)
            .SetValue("H12", 49, 2)
            .SetValue(4, 49, 3)
            '50
            .SetValue("  ", 50, 1)
            .SetValue("H13", 50, 2)
            .SetValue(4, 50, 3)
            '51
            .SetValue("  ", 51, 1)
            .SetValue("", 51, 2)
            ' Rows 51 and 52 are the widest fields in this table at 50 characters.
            .SetValue(50, 51, 3)
            '52
            .SetValue("  ", 52, 1)
            .SetValue("", 52, 2)
            .SetValue(50, 52, 3)

        End With

        Return FormF24

    End Function

    '---------------------------------------------------------------
    Public Shared Function F022_거래명세표품목란_단위란(ByVal oDr As Dr_Web) As Object '5페이지용
        ' This table has 86 rows (0 to 85) and 5 columns (0 to 4), laid out like the quote table
        ' without its fifth column. It has no copy step, so column 2 keeps the positions.
        Dim FormF22(85, 4) As Object

        If CancelSW Then Exit Function

        With FormF22

            ' The header ends on row 85, the same as the declared row bound.
            .SetValue("A00:D85", 0, 0)
            '1
            .SetValue("  ", 1, 1)
            .SetValue("A10", 1, 2)
            .SetValue(6, 1, 3)
            .SetValue("", 1, 4)
            '2
            .SetValue("  ", 2, 1)
            .SetValue("A11", 2, 2)
            .SetValue(3, 2, 3)
            .SetValue("", 2, 4)
            '3
            .SetValue("  ", 3, 1)
            .SetValue("H15", 3, 2)
            .SetValue(13, 3, 3)
            .SetValue("", 3, 4)
            '4
            .SetValue("  ", 4, 1)
            .SetValue("H12", 4, 2)
            .SetValue(15, 4, 3)
            .SetValue("", 4, 4)
            '5
            .SetValue("  ", 5, 1)
            .SetValue("H6", 5, 2)
            .SetValue(20, 5, 3)
            .SetValue("", 5, 4)
            '6
            .SetValue("  ", 6, 1)
            .SetValue("G16", 6, 2)
            .SetValue(20, 6, 3)
            .SetValue("", 6, 4)
            '7
            .SetValue("  ", 7, 1)
            .SetValue("I32", 7, 2)
            .SetValue(1, 7, 3)
            .SetValue("", 7, 4)
            '8
            .SetValue("  ", 8, 1)
            .SetValue("I33", 8, 2)
            .SetValue(1, 8, 3)
            .SetValue("", 8, 4)
            '9
            .SetValue("  ", 9, 1)
            .SetValue("I34", 9, 2)
            .SetValue(1, 9, 3)
            .SetValue("", 9, 4)
            '10
            .SetValue("  ", 10, 1)
            .SetValue("I35", 10, 2)
            .SetValue(1, 10, 3)
            .SetValue("", 10, 4)
            '11
            .SetValue("  ", 11, 1)
            .SetValue("I36", 11, 2)
            .SetValue(1, 11, 3)
            .SetValue("", 11, 4)
            '12
            .SetValue("  ", 12, 1)
            .SetValue("I37", 12, 2)
            .SetValue(1, 12, 3)
            .SetValue("", 12, 4)
            '13
            .SetValue("  ", 13, 1)
            .SetValue("H38", 13, 2)
            .SetValue(15, 13, 3)
            .SetValue("", 13, 4)
            '14
            .SetValue("  ", 14, 1)
            .SetValue("B18", 14, 2)
            .SetValue(10, 14, 3)
            .SetValue("", 14, 4)
            '15
            .SetValue("  ", 15, 1)
            .SetValue("B8", 15, 2)
            ' Row 15 takes its width from util.LEN(oDr.xxPICEA), but column 4 holds the fixed
            ' picture "01.%s" rather than xxPICEA itself. The width therefore follows xxPICEA
            ' while the picture does not.
            .SetValue(util.LEN(oDr.xxPICEA), 15, 3)
            .SetValue("01.%s", 15, 4)
            '16
            .SetValue("  ", 16, 1)
            .SetValue("I8", 16, 2)
            .SetValue(16, 16, 3)
            .SetValue("", 16, 4)
            '17
            .SetValue("  ", 17, 1)
            .SetValue("", 17, 2)
            .SetValue(16, 17, 3)
            .SetValue("", 17, 4)
            '18
            .SetValue("  ", 18, 1)
            .SetValue("", 18, 2)
            .SetValue(10, 18, 3)
            .SetValue("", 18, 4)
            '19
            .SetValue("  ", 19, 1)
            .SetValue("", 19, 2)
            .SetValue(10, 19, 3)
            .SetValue("", 19, 4)
            '20
            .SetValue("  ", 20, 1)
            .SetValue("", 20, 2)
            .SetValue(10, 20, 3)
            .SetValue("", 20, 4)
            '21
            .SetValue("  ", 21, 1)
            .SetValue("M7", 21, 2)
            .SetValue(15, 21, 3)
            .SetValue("", 21, 4)
            '22
            .SetValue("  ", 22, 1)
            .SetValue("H33", 22, 2)
            .SetValue(8, 22, 3)
            .SetValue("", 22, 4)
            '23
            .SetValue("  ", 23, 1)
            .SetValue("D30", 23, 2)
            .SetValue(15, 23, 3)
            .SetValue("", 23, 4)
            '24
            .SetValue(oDr.SaName("SANAM1") & "  ", 24, 1)
            ' Row 24 is the only row in this table with a name in column 1: SANAM1 plus two
            ' spaces.
            .SetValue("I30", 24, 2)
            .SetValue(15, 24, 3)
            .SetValue("", 24, 4)
            '25
            .SetValue("  ", 25, 1)
            .SetValue("", 25, 2)
            .SetValue(10, 25, 3)
            .SetValue("", 25, 4)

            ' '+상품_제품

            '26
            .SetValue("  ", 26, 1)
            .SetValue("", 26, 2)
            .SetValue(10, 26, 3)
            .SetValue("", 26, 4)
            '27
            .SetValue("  ", 27, 1)
            .SetValue("", 27, 2)
            .SetValue(15, 27, 3)
            .SetValue("", 27, 4)
            '28
            .SetValue("  ", 28, 1)
            .SetValue("", 28, 2)
            .SetValue(15, 28, 3)
            .SetValue("", 28, 4)
            '29
            .SetValue("  ", 29, 1)
            .SetValue("H29", 29, 2)
            .SetValue(1, 29, 3)
            .SetValue("", 29, 4)
            '30
            .SetValue("  ", 30, 1)
            ' Rows 30 to 33 all point at I32, which row 7 also uses. Row 33 is ten characters
            ' wide, while the others are one.
            .SetValue("I32", 30, 2)
            .SetValue(1, 30, 3)
            .SetValue("", 30, 4)
            '31
            .SetValue("  ", 31, 1)
            .SetValue("I32", 31, 2)
            .SetValue(1, 31, 3)
            .SetValue("", 31, 4)
            '32
            .SetValue("  ", 32, 1)
            .SetValue("I32", 32, 2)
            .SetValue(1, 32, 3)
            .SetValue("", 32, 4)
            '33
            .SetValue("  ", 33, 1)
            .SetValue("I32", 33, 2)
            .SetValue(10, 33, 3)
            .SetValue("", 33, 4)
            '34
            .SetValue("  ", 34, 1)
            .SetValue("M18", 34, 2)
            .SetValue(10, 34, 3)
            .SetValue("", 34, 4)
            '35
            .SetValue("  ", 35, 1)
            .SetValue("M14", 35, 2)
            .SetValue(10, 35, 3)
            .SetValue("", 35, 4)
            '36
            .SetValue("  ", 36, 1)
            .SetValue("H34", 36, 2)
            .SetValue(10, 36, 3)
            .SetValue("", 36, 4)
            '37
            .SetValue("  ", 37, 1)
            .SetValue("", 37, 2)
            .SetValue(10, 37, 3)
            .SetValue("", 37, 4)
            '38
            .SetValue("  ", 38, 1)
            .SetValue("", 38, 2)
            .SetValue(3, 38, 3)
            .SetValue("", 38, 4)
            '39
            .SetValue("  ", 39, 1)
            .SetValue("", 39, 2)
            .SetValue(10, 39, 3)
            .SetValue("", 39, 4)
            '40
            .SetValue("  ", 40, 1)
            .SetValue("", 40, 2)
            .SetValue(10, 40, 3)
            .SetValue("", 40, 4)
            '41
            .SetValue("  ", 41, 1)
            .SetValue("", 41, 2)
            .SetValue(15, 41, 3)
            .SetValue("", 41, 4)
            '42
            .SetValue("  ", 42, 1)
            .SetValue("", 42, 2)
            .SetValue(15, 42, 3)
            .SetValue("", 42, 4)
            '43
            .SetValue("  ", 43, 1)
            .SetValue("", 43, 2)
            .SetValue(15, 43, 3)
            .SetValue("", 43, 4)
            '44
            .SetValue("  ", 44, 1)
            .SetValue("", 44, 2)
            .SetValue(15, 44, 3)
            .SetValue("", 44, 4)
            '45
            .SetValue("  ", 45, 1)
            .SetValue("", 45, 2)
            .SetValue(15, 45, 3)
            .SetValue("", 45, 4)
            '46
            .SetValue("  ", 46, 1)
            .SetValue("", 46, 2)
            .SetValue(15, 46, 3)
            .SetValue("", 46, 4)
            '47
            .SetValue("  ", 47, 1)
            ' Row 47 at I14 is the last row in this table with a position; every row after it has
            ' only a width.
            .SetValue("I14", 47, 2)
            .SetValue(10, 47, 3)
            .SetValue("", 47, 4)
            '48
            .SetValue("  ", 48, 1)
            .SetValue("", 48, 2)
            .SetValue(16, 48, 3)
            .SetValue("", 48, 4)
            '49
            .SetValue("  ", 49, 1)
            .SetValue("", 49, 2)
            .SetValue(16, 49, 3)
            .SetValue("", 49, 4)
            '50
            .SetValue("  ", 50, 1)
            .SetValue("", 50, 2)
            .SetValue(16, 50, 3)
            .SetValue("", 50, 4)
            '51
            .SetValue("  ", 51, 1)
            .SetValue("", 51, 2)
            .SetValue(16, 51, 3)
            .SetValue("", 51, 4)
            '52
            .SetValue("  ", 52, 1)
            .SetValue("", 52, 2)
            .SetValue(16, 52, 3)
            .SetValue("", 52, 4)
            '53
            .SetValue("  ", 53, 1)
            .SetValue("", 53, 2)
            .SetValue(10, 53, 3)
            .SetValue("", 53, 4)
            '54
            .SetValue("  ", 54, 1)
            .SetValue("", 54, 2)
            .SetValue(15, 54, 3)
            .SetValue("", 54, 4)
            '55
            .SetValue("  ", 55, 1)
            .SetValue("", 55, 2)
            .SetValue(10, 55, 3)
            .SetValue("", 55, 4)
            '56
            .SetValue("  ", 56, 1)
            .SetValue("", 56, 2)
            .SetValue(10, 56, 3)
            .SetValue("", 56, 4)
            '57
            .SetValue("  ", 57, 1)
            .SetValue("", 57, 2)
            .SetValue(10, 57, 3)
            .SetValue("", 57, 4)
            '58
            .SetValue("  ", 58, 1)
            .SetValue("", 58, 2)
            .SetValue(8, 58, 3)
            .SetValue("", 58, 4)
            '59
            .SetValue("  ", 59, 1)
            .SetValue("", 59, 2)
            .SetValue(8, 59, 3)
            .SetValue("", 59, 4)
            '60
            .SetValue("  ", 60, 1)
            .SetValue("", 60, 2)
            .SetValue(8, 60, 3)
            .SetValue("", 60, 4)
            '61
            .SetValue("  ", 61, 1)
            .SetValue("", 61, 2)
            .SetValue(8, 61, 3)
            .SetValue("", 61, 4)
            '62
            .SetValue("  ", 62, 1)
            .SetValue("", 62, 2)
            .SetValue(8, 62, 3)
            .SetValue("", 62, 4)
            '63
            .SetValue("  ", 63, 1)
            .SetValue("", 63, 2)
            .SetValue(6, 63, 3)
            .SetValue("", 63, 4)
            '64
            .SetValue("  ", 64, 1)
            .SetValue("", 64, 2)
            .SetValue(6, 64, 3)
            .SetValue("", 64, 4)
            '65
            .SetValue("  ", 65, 1)
            .SetValue("", 65, 2)
            .SetValue(10, 65, 3)
            .SetValue("", 65, 4)
            '66
            .SetValue("  ", 66, 1)
            .SetValue("", 66, 2)
            .SetValue(10, 66, 3)
            .SetValue("", 66, 4)
            '67
            .SetValue("  ", 67, 1)
            .SetValue("", 67, 2)
            .SetValue(10, 67, 3)
            ' Row 67 is the only row here with a picture, "0,000", and it is also the row that
            ' cfgFPHANG2 may relabel below.
            .SetValue("0,000", 67, 4)
            '68
            .SetValue("  ", 68, 1)
            .SetValue("", 68, 2)
            .SetValue(10, 68, 3)
            .SetValue("", 68, 4)
            '69
            .SetValue("  ", 69, 1)
            .SetValue("", 69, 2)
            .SetValue(10, 69, 3)
            .SetValue("", 69, 4)
            '70
            .SetValue("  ", 70, 1)
            .SetValue("", 70, 2)
            .SetValue(10, 70, 3)
            .SetValue("", 70, 4)
            '71
            .SetValue("  ", 71, 1)
            .SetValue("", 71, 2)
            .SetValue(10, 71, 3)
            .SetValue("", 71, 4)
            '72
            .SetValue("  ", 72, 1)
            .SetValue("", 72, 2)
            .SetValue(10, 72, 3)
            .SetValue("", 72, 4)
            '73
            .SetValue("  ", 73, 1)
            .SetValue("", 73, 2)
            .SetValue(10, 73, 3)
            .SetValue("", 73, 4)
            '74
            .SetValue("  ", 74, 1)
            .SetValue("", 74, 2)
            .SetValue(10, 74, 3)
            .SetValue("", 74, 4)
            '75
            .SetValue("  ", 75, 1)
            .SetValue("", 75, 2)
            .SetValue(10, 75, 3)
            .SetValue("", 75, 4)
            '76
            .SetValue("  ", 76, 1)
            .SetValue("", 76, 2)
            .SetValue(10, 76, 3)
            .SetValue("", 76, 4)
            '77
            .SetValue("  ", 77, 1)
            .SetValue("", 77, 2)
            .SetValue(10, 77, 3)
            .SetValue("", 77, 4)
            '78
            .SetValue("  ", 78, 1)
            .SetValue("", 78, 2)
            .SetValue(10, 78, 3)
            .SetValue("", 78, 4)
            '79
            .SetValue("  ", 79, 1)
            .SetValue("", 79, 2)
            .SetValue(10, 79, 3)
            .SetValue("", 79, 4)
            '80
            .SetValue("  ", 80, 1)
            .SetValue("", 80, 2)
            .SetValue(10, 80, 3)
            .SetValue("", 80, 4)
            '81
            .SetValue("  ", 81, 1)
            .SetValue("", 81, 2)
            .SetValue(10, 81, 3)
            .SetValue("", 81, 4)
            '82
            .SetValue("  ", 82, 1)
            .SetValue("", 82, 2)
            .SetValue(10, 82, 3)
            .SetValue("", 82, 4)
            '83
            .SetValue("  ", 83, 1)
            .SetValue("", 83, 2)
            .SetValue(16, 83, 3)
            .SetValue("", 83, 4)
            '84
            .SetValue("  ", 84, 1)
            .SetValue("", 84, 2)
            .SetValue(16, 84, 3)
            .SetValue("", 84, 4)
            '85
            .SetValue("  ", 85, 1)
            .SetValue("", 85, 2)
            .SetValue(16, 85, 3)
            .SetValue("", 85, 4)
        End With

        ' Settings 1 and 2 land in column 1 of rows 66 and 67, and blank or all-space settings
        ' keep the placeholder. This table has no third setting and no copy into column 2.
        If oDr.cfgFPHANG1.Trim <> "" Then
            FormF22(66, 1) = oDr.cfgFPHANG1
        End If

        If oDr.cfgFPHANG2.Trim <> "" Then
            FormF22(67, 1) = oDr.cfgFPHANG2
        End If

        Return FormF22
    End Function

    '-----------------------------------------------------------
    Public Shared Function F002_미수미지급현황(ByVal oDr As Dr_Web) As Object
        ' This is the largest table, 131 rows by 6 columns (rows 0 to 130, columns 0 to 5). Column
        ' 5 is a second format slot, used only in rows 32, 47 and 48.
        Dim FormF02(130, 5) As Object

        If CancelSW Then Exit Function

        With FormF02

            ' The header ends on row 130, the table's last row.
            .SetValue("A00:D130", 0, 0)

            '1
            .SetValue("  ", 1, 1)
            .SetValue("E61", 1, 2)
            .SetValue(5, 1, 3)
            .SetValue("", 1, 4)
            .SetValue("", 1, 5)
            '2
            .SetValue("  ", 2, 1)
            .SetValue("N48", 2, 2)
            .SetValue(20, 2, 3)
            .SetValue("", 2, 4)
            .SetValue("", 2, 5)
            '3
            .SetValue("  ", 3, 1)
            .SetValue("A14", 3, 2)
            .SetValue(14, 3, 3)
            ' The GUMPIC key is the cell two columns right of the position: A14 gives C14, and
            ' rows 4 to 9 step down from A16/C16 to A26/C26 by two rows. Most GUMPIC rows below
            ' keep that offset, for example C8 with E8, N15 with P15 and K15 with M15.
            .SetValue(oDr.GUMPIC("C14"), 3, 4)
            .SetValue("", 3, 5)
            '4
            .SetValue("  ", 4, 1)
            .SetValue("A16", 4, 2)
            .SetValue(14, 4, 3)
            .SetValue(oDr.GUMPIC("C16"), 4, 4)
            .SetValue("", 4, 5)
            '5
            .SetValue("  ", 5, 1)
            .SetValue("A18", 5, 2)
            .SetValue(14, 5, 3)
            .SetValue(oDr.GUMPIC("C18"), 5, 4)
            .SetValue("", 5, 5)
            '6
            .SetValue("  ", 6, 1)
            .SetValue("A20", 6, 2)
            .SetValue(14, 6, 3)
            .SetValue(oDr.GUMPIC("C20"), 6, 4)
            .SetValue("", 6, 5)
            '7
            .SetValue("  ", 7, 1)
            .SetValue("A22", 7, 2)
            .SetValue(14, 7, 3)
            .SetValue(oDr.GUMPIC("C22"), 7, 4)
            .SetValue("", 7, 5)
            '8
            .SetValue("  ", 8, 1)
            .SetValue("A24", 8, 2)
            .SetValue(14, 8, 3)
            .SetValue(oDr.GUMPIC("C24"), 8, 4)
            .SetValue("", 8, 5)
            '9
            .SetValue("  ", 9, 1)
            .SetValue("A26", 9, 2)
            .SetValue(14, 9, 3)
            .SetValue(oDr.GUMPIC("C26"), 9, 4)
            .SetValue("", 9, 5)
            '10
            .SetValue("  ", 10, 1)
            .SetValue("B29", 10, 2)
            .SetValue(22, 10, 3)
            .SetValue("", 10, 4)
            .SetValue("", 10, 5)
            '11
            .SetValue("  ", 11, 1)
            .SetValue("R8", 11, 2)
            ' Rows 11 and 12 are eight wide at R8 and S8, and row 67 at S6 takes its picture from
            ' the S8 key.
            .SetValue(8, 11, 3)
            .SetValue("", 11, 4)
            .SetValue("", 11, 5)
            '12
            .SetValue("  ", 12, 1)
            .SetValue("S8", 12, 2)
            .SetValue(8, 12, 3)
            .SetValue("", 12, 4)
            .SetValue("", 12, 5)
            '13
            .SetValue("  ", 13, 1)
            .SetValue("C29", 13, 2)
            .SetValue(14, 13, 3)
            .SetValue("", 13, 4)
            .SetValue("", 13, 5)
            '14
            .SetValue("  ", 14, 1)
            .SetValue("B30", 14, 2)
            .SetValue(12, 14, 3)
            .SetValue("", 14, 4)
            .SetValue("", 14, 5)
            '15
            .SetValue("  ", 15, 1)
            .SetValue("G29", 15, 2)
            .SetValue(13, 15, 3)
            .SetValue("", 15, 4)
            .SetValue("", 15, 5)
            '16
            .SetValue("  ", 16, 1)
            .SetValue("G30", 16, 2)
            .SetValue(30, 16, 3)
            .SetValue("", 16, 4)
            .SetValue("", 16, 5)
            '17
            .SetValue("  ", 17, 1)
            .SetValue("K29", 17, 2)
            .SetValue(13, 17, 3)
            .SetValue("", 17, 4)
            .SetValue("", 17, 5)
            '18
            .SetValue("  ", 18, 1)
            .SetValue("K30", 18, 2)
            .SetValue(24, 18, 3)
            .SetValue("", 18, 4)
            .SetValue("", 18, 5)
            '19
            .SetValue("  ", 19, 1)
            .SetValue("G30", 19, 2)
            .SetValue(24, 19, 3)
            .SetValue("", 19, 4)
            .SetValue("", 19, 5)
            '20
            .SetValue("  ", 20, 1)
            .SetValue("O29", 20, 2)
            ' Row 20 at O29 (45 wide) and row 22 at G31 (43 wide) are the widest fields in this
            ' table.
            .SetValue(45, 20, 3)
            .SetValue("", 20, 4)
            .SetValue("", 20, 5)
            '21
            .SetValue("  ", 21, 1)
            .SetValue("R29", 21, 2)
            .SetValue(12, 21, 3)
            .SetValue("", 21, 4)
            .SetValue("", 21, 5)
            '22
            .SetValue("  ", 22, 1)
            .SetValue("G31", 22, 2)
            .SetValue(43, 22, 3)
            .SetValue("", 22, 4)
            .SetValue("", 22, 5)
            '23
            .SetValue("  ", 23, 1)
            .SetValue("K31", 23, 2)
            .SetValue(10, 23, 3)
            .SetValue("", 23, 4)
            .SetValue("", 23, 5)
            '24
            .SetValue("  ", 24, 1)
            .SetValue("O31", 24, 2)
            .SetValue(8, 24, 3)
            .SetValue("", 24, 4)
            .SetValue("", 24, 5)
            '25
            .SetValue("  ", 25, 1)
            .SetValue("D32", 25, 2)
            .SetValue(18, 25, 3)
            .SetValue("", 25, 4)
            .SetValue("", 25, 5)
            '26
            .SetValue("  ", 26, 1)
            .SetValue("K32", 26, 2)
            .SetValue(8, 26, 3)
            .SetValue("", 26, 4)
            .SetValue("", 26, 5)
            '27
            .SetValue("  ", 27, 1)
            .SetValue("O32", 27, 2)
            .SetValue(9, 27, 3)
            .SetValue("", 27, 4)
            .SetValue("", 27, 5)
            '28
            .SetValue("  ", 28, 1)
            .SetValue("R32", 28, 2)
            .SetValue(9, 28, 3)
            .SetValue("", 28, 4)
            .SetValue("", 28, 5)
            '29
            .SetValue("  ", 29, 1)
            .SetValue("C33", 29, 2)
            .SetValue(7, 29, 3)
            .SetValue("", 29, 4)
            .SetValue("", 29, 5)
            '30
            .SetValue("  ", 30, 1)
            .SetValue("C34", 30, 2)
            .SetValue(7, 30, 3)
            .SetValue("", 30, 4)
            .SetValue("", 30, 5)
            '31
            .SetValue("  ", 31, 1)
            .SetValue("C35", 31, 2)
            .SetValue(6, 31, 3)
            ' Row 31 puts the five-character picture "0,000" into a six-character field.
            .SetValue("0,000", 31, 4)
            .SetValue("", 31, 5)

            ' 품
            '32
            .SetValue("  ", 32, 1)
            .SetValue("C99", 32, 2)
            .SetValue(15, 32, 3)
            .SetValue("0,000", 32, 4)
            ' Row 32 is the only row with a format in both column 4 and column 5.
            .SetValue("000", 32, 5)
            '33
            .SetValue("  ", 33, 1)
            .SetValue("C100", 33, 2)
            .SetValue(15, 33, 3)
            .SetValue("0,000", 33, 4)
            .SetValue("", 33, 5)
            '34
            .SetValue("  ", 34, 1)
            .SetValue("F36", 34, 2)
            .SetValue(10, 34, 3)
            .SetValue("", 34, 4)
            .SetValue("", 34, 5)
            '35
            .SetValue("  ", 35, 1)
            .SetValue("B37", 35, 2)
            .SetValue(17, 35, 3)
            .SetValue("", 35, 4)
            .SetValue("", 35, 5)
            '36
            .SetValue("  ", 36, 1)
            .SetValue("B38", 36, 2)
            .SetValue(20, 36, 3)
            .SetValue("", 36, 4)
            .SetValue("", 36, 5)
            '37
            .SetValue("  ", 37, 1)
            .SetValue("E37", 37, 2)
            .SetValue(14, 37, 3)
            .SetValue("", 37, 4)
            .SetValue("", 37, 5)

            '------------------------------------------------------------------------------
            '38
            .SetValue("  ", 38, 1)
            .SetValue("J37", 38, 2)
            .SetValue(14, 38, 3)
            .SetValue("", 38, 4)
            .SetValue("", 38, 5)
            '39
            .SetValue("  ", 39, 1)
            .SetValue("F41", 39, 2)
            .SetValue(15, 39, 3)
            .SetValue("", 39, 4)
            .SetValue("", 39, 5)
            '40
            .SetValue("  ", 40, 1)
            .SetValue("J41", 40, 2)
            .SetValue(15, 40, 3)
            .SetValue("", 40, 4)
            .SetValue("", 40, 5)
            '41
            .SetValue("  ", 41, 1)
            .SetValue("C8", 41, 2)
            .SetValue(13, 41, 3)
            ' Rows 41 to 46 mostly sit in sheet rows 8 and 9, but row 42 uses G15 with key I15.
            ' Rows 43 and 46 are identical at J9 with key L9, and row 54 names J9 again at width
            ' 14.
            .SetValue(oDr.GUMPIC("E8"), 41, 4)
            .SetValue("", 41, 5)
            '42
            .SetValue("  ", 42, 1)
            .SetValue("G15", 42, 2)
            .SetValue(13, 42, 3)
            .SetValue(oDr.GUMPIC("I15"), 42, 4)
            .SetValue("", 42, 5)
            '43
            .SetValue("  ", 43, 1)
            .SetValue("J9", 43, 2)
            .SetValue(13, 43, 3)
            .SetValue(oDr.GUMPIC("L9"), 43, 4)
            .SetValue("", 43, 5)
            '44
            .SetValue("  ", 44, 1)
            .SetValue("C9", 44, 2)
            .SetValue(13, 44, 3)
            .SetValue(oDr.GUMPIC("E9"), 44, 4)
            .SetValue("", 44, 5)
            '45
            .SetValue("  ", 45, 1)
            .SetValue("G9", 45, 2)
            .SetValue(13, 45, 3)
            .SetValue(oDr.GUMPIC("I9"), 45, 4)
            .SetValue("", 45, 5)
            '46
            .SetValue("  ", 46, 1)
            .SetValue("J9", 46, 2)
            .SetValue(13, 46, 3)
            .SetValue(oDr.GUMPIC("L9"), 46, 4)
            .SetValue("", 46, 5)
            '47
            .SetValue("  ", 47, 1)
            .SetValue("F11", 47, 2)
            ' Rows 47 and 48 size to util.LEN(oDr.xxPICEA) plus one and put the fixed text ".판 "
            ' in front of that picture, with "%s" in column 5. For an eight-character xxPICEA the
            ' width is 9.
            .SetValue(util.LEN(oDr.xxPICEA) + 1, 47, 3)
            .SetValue(".판 " & oDr.xxPICEA, 47, 4)
            .SetValue("%s", 47, 5)
            '48
            .SetValue("  ", 48, 1)
            .SetValue("J11", 48, 2)
            .SetValue(util.LEN(oDr.xxPICEA) + 1, 48, 3)
            .SetValue(".판 " & oDr.xxPICEA, 48, 4)
            .SetValue("%s", 48, 5)
            '49
            .SetValue("  ", 49, 1)
            .SetValue("M13", 49, 2)
            .SetValue(10, 49, 3)
            .SetValue("", 49, 4)
            .SetValue("", 49, 5)
            '50
            .SetValue("  ", 50, 1)
            .SetValue("L13", 50, 2)
            .SetValue(10, 50, 3)
            .SetValue("", 50, 4)
            .SetValue("", 50, 5)
            '51
            .SetValue("  ", 51, 1)
            .SetValue("D13", 51, 2)
            .SetValue(10, 51, 3)
            .SetValue("", 51, 4)
            .SetValue("", 51, 5)
            '52
            .SetValue("  ", 52, 1)
            .SetValue("H13", 52, 2)
            .SetValue(10, 52, 3)
            .SetValue("", 52, 4)
            .SetValue("", 52, 5)
            '53
            .SetValue("  ", 53, 1)
            .SetValue("", 53, 2)
            .SetValue(10, 53, 3)
            .SetValue("", 53, 4)
            .SetValue("", 53, 5)
            '54
            .SetValue("  ", 54, 1)
            .SetValue("J9", 54, 2)
            .SetValue(14, 54, 3)
            .SetValue(oDr.GUMPIC("L9"), 54, 4)
            .SetValue("", 54, 5)
            '55
            .SetValue("  ", 55, 1)
            .SetValue("C10", 55, 2)
            .SetValue(14, 55, 3)
            .SetValue(oDr.GUMPIC("E10"), 55, 4)
            .SetValue("", 55, 5)
            '56
            .SetValue("  ", 56, 1)
            .SetValue("G10", 56, 2)
            .SetValue(14, 56, 3)
            .SetValue(oDr.GUMPIC("I10"), 56, 4)
            .SetValue("", 56, 5)
            '57
            .SetValue("  ", 57, 1)
            .SetValue("J10", 57, 2)
            .SetValue(14, 57, 3)
            .SetValue(oDr.GUMPIC("L10"), 57, 4)
            .SetValue("", 57, 5)
            '58
            .SetValue("  ", 58, 1)
            .SetValue("C12", 58, 2)
            .SetValue(14, 58, 3)
            .SetValue(oDr.GUMPIC("E12"), 58, 4)
            .SetValue("", 58, 5)
            '59
            .SetValue("  ", 59, 1)
            .SetValue("G12", 59, 2)
            .SetValue(14, 59, 3)
            .SetValue(oDr.GUMPIC("I12"), 59, 4)
            .SetValue("", 59, 5)
            '60
            .SetValue("  ", 60, 1)
            .SetValue("J12", 60, 2)
            .SetValue(14, 60, 3)
            .SetValue(oDr.GUMPIC("L12"), 60, 4)
            .SetValue("", 60, 5)
            '61
            .SetValue("  ", 61, 1)
            .SetValue("K11", 61, 2)
            .SetValue(8, 61, 3)
            .SetValue("", 61, 4)
            .SetValue("", 61, 5)
            '62
            .SetValue("  ", 62, 1)
            .SetValue("C13", 62, 2)
            .SetValue(14, 62, 3)
            .SetValue(oDr.GUMPIC("E13"), 62, 4)
            .SetValue("", 62, 5)
            '63
            .SetValue("  ", 63, 1)
            .SetValue("G13", 63, 2)
            .SetValue(14, 63, 3)
            .SetValue(oDr.GUMPIC("I13"), 63, 4)
            .SetValue("", 63, 5)
            '64
            .SetValue("  ", 64, 1)
            .SetValue("J13", 64, 2)
            .SetValue(14, 64, 3)
            .SetValue(oDr.GUMPIC("L13"), 64, 4)
            .SetValue("", 64, 5)
            '65
            .SetValue("  ", 65, 1)
            .SetValue("", 65, 2)
            .SetValue(14, 65, 3)
            ' Row 65, like row 122, calls GUMPIC with an empty key and has no position.
            .SetValue(oDr.GUMPIC(""), 65, 4)
            .SetValue("", 65, 5)
            '66
            .SetValue("  ", 66, 1)
            .SetValue("C41", 66, 2)
            .SetValue(30, 66, 3)
            .SetValue("", 66, 4)
            .SetValue("", 66, 5)
            '67
            .SetValue(oDr.SaName("SANAM1") & "  ", 67, 1)
            .SetValue("S6", 67, 2)
            .SetValue(13, 67, 3)
            ' Keys in column S run two rows down instead of two columns across: S6 uses S8, S30
            ' uses S32, S31 uses S33 and S34 uses S36.
            .SetValue(oDr.GUMPIC("S8"), 67, 4)
            .SetValue("", 67, 5)
            '68
            .SetValue("  ", 68, 1)
            .SetValue("S30", 68, 2)
            .SetValue(13, 68, 3)
            .SetValue(oDr.GUMPIC("S32"), 68, 4)
            .SetValue("", 68, 5)
            '69
            .SetValue("  ", 69, 1)
            .SetValue("B32", 69, 2)
            .SetValue(13, 69, 3)
            .SetValue(oDr.GUMPIC("D32"), 69, 4)
            .SetValue("", 69, 5)
            '70
            .SetValue("  ", 70, 1)
            .SetValue("B36", 70, 2)
            .SetValue(7, 70, 3)
            ' Row 70 stores "%s" alone as its column 4 format, at width 7.
            .SetValue("%s", 70, 4)
            .SetValue("", 70, 5)
            '71
            .SetValue("  ", 71, 1)
            .SetValue("H36", 71, 2)
            .SetValue(10, 71, 3)
            .SetValue("", 71, 4)
            .SetValue("", 71, 5)
            '72
            .SetValue("  ", 72, 1)
            .SetValue("E38", 72, 2)
            .SetValue(12, 72, 3)
            .SetValue(oDr.GUMPIC("G38"), 72, 4)
            .SetValue("", 72, 5)
            '73
            .SetValue("  ", 73, 1)
            .SetValue("D16", 73, 2)
            .SetValue(20, 73, 3)
            .SetValue("", 73, 4)
            .SetValue("", 73, 5)
            '74
            .SetValue("  ", 74, 1)
            .SetValue("D17", 74, 2)
            .SetValue(20, 74, 3)
            .SetValue("", 74, 4)
            .SetValue("", 74, 5)
            '75
            .SetValue("  ", 75, 1)
            .SetValue("N15", 75, 2)
            .SetValue(14, 75, 3)
            .SetValue(oDr.GUMPIC("P15"), 75, 4)
            .SetValue("", 75, 5)
            '76
            .SetValue("  ", 76, 1)
            .SetValue("N16", 76, 2)
            .SetValue(14, 76, 3)
            .SetValue(oDr.GUMPIC("P16"), 76, 4)
            .SetValue("", 76, 5)
            '77
            .SetValue("  ", 77, 1)
            .SetValue("N17", 77, 2)
            .SetValue(14, 77, 3)
            .SetValue(oDr.GUMPIC("P17"), 77, 4)
            .SetValue("", 77, 5)
            '78
            .SetValue("  ", 78, 1)
            .SetValue("N12", 78, 2)
            .SetValue(13, 78, 3)
            .SetValue(oDr.GUMPIC("P12"), 78, 4)
            .SetValue("", 78, 5)
            '79
            .SetValue("  ", 79, 1)
            .SetValue("N6", 79, 2)
            .SetValue(13, 79, 3)
            .SetValue(oDr.GUMPIC("P6"), 79, 4)
            .SetValue("", 79, 5)
            '80
            .SetValue("  ", 80, 1)
            .SetValue("N7", 80, 2)
            .SetValue(13, 80, 3)
            .SetValue(oDr.GUMPIC("P7"), 80, 4)
            .SetValue("", 80, 5)
            '81
            .SetValue("  ", 81, 1)
            .SetValue("N8", 81, 2)
            .SetValue(13, 81, 3)
            .SetValue(oDr.GUMPIC("P8"), 81, 4)
            .SetValue("", 81, 5)
            '82
            .SetValue("  ", 82, 1)
            .SetValue("N9", 82, 2)
            .SetValue(13, 82, 3)
            ' Rows 82 and 83 at N9 and N10 are the only rows in the N6 to N19 run without a GUMPIC
            ' picture.
            .SetValue("", 82, 4)
            .SetValue("", 82, 5)
            '83
            .SetValue("  ", 83, 1)
            .SetValue("N10", 83, 2)
            .SetValue(13, 83, 3)
            .SetValue("", 83, 4)
            .SetValue("", 83, 5)
            '84
            .SetValue("  ", 84, 1)
            .SetValue("N11", 84, 2)
            .SetValue(13, 84, 3)
            .SetValue(oDr.GUMPIC("P11"), 84, 4)
            .SetValue("", 84, 5)
            '85
            .SetValue("  ", 85, 1)
            .SetValue("N18", 85, 2)
            .SetValue(13, 85, 3)
            .SetValue(oDr.GUMPIC("P18"), 85, 4)
            .SetValue("", 85, 5)
            '86
            .SetValue("  ", 86, 1)
            .SetValue("N19", 86, 2)
            .SetValue(13, 86, 3)
            .SetValue(oDr.GUMPIC("P19"), 86, 4)
            .SetValue("", 86, 5)
            '87
            .SetValue("  ", 87, 1)
            .SetValue("N24", 87, 2)
            .SetValue(5, 87, 3)
            .SetValue("", 87, 4)
            .SetValue("", 87, 5)
            '88
            .SetValue("  ", 88, 1)
            .SetValue("N25", 88, 2)
            .SetValue(14, 88, 3)
            .SetValue(oDr.GUMPIC("P25"), 88, 4)
            .SetValue("", 88, 5)
            '89
            .SetValue("  ", 89, 1)
            .SetValue("N26", 89, 2)
            .SetValue(14, 89, 3)
            .SetValue(oDr.GUMPIC("P26"), 89, 4)
            .SetValue("", 89, 5)
            '90
            .SetValue("  ", 90, 1)
            .SetValue("N27", 90, 2)
            .SetValue(14, 90, 3)
            .SetValue(oDr.GUMPIC("P27"), 90, 4)
            .SetValue("", 90, 5)
            '91
            .SetValue("  ", 91, 1)
            .SetValue("N28", 91, 2)
            .SetValue(13, 91, 3)
            .SetValue(oDr.GUMPIC("P28"), 91, 4)
            .SetValue("", 91, 5)
            '92
            .SetValue("  ", 92, 1)
            .SetValue("K15", 92, 2)
            .SetValue(13, 92, 3)
            .SetValue(oDr.GUMPIC("M15"), 92, 4)
            .SetValue("", 92, 5)
            '93
            .SetValue("  ", 93, 1)
            .SetValue("K16", 93, 2)
            ' Rows 93, 94, 99 and 107 (K16, K17, K9, K23) have a width of 10 and no picture, among
            ' K-column rows keyed to column M.
            .SetValue(10, 93, 3)
            .SetValue("", 93, 4)
            .SetValue("", 93, 5)
            '94
            .SetValue("  ", 94, 1)
            .SetValue("K17", 94, 2)
            .SetValue(10, 94, 3)
            .SetValue("", 94, 4)
            .SetValue("", 94, 5)
            '95
            .SetValue("  ", 95, 1)
            .SetValue("", 95, 2)
            ' Rows 95 to 98, 105 and 106 have width 0 and no position but still carry a GUMPIC
            ' picture (keys M12, M6, M7, M8, M21, M22).
            .SetValue(0, 95, 3)
            .SetValue(oDr.GUMPIC("M12"), 95, 4)
            .SetValue("", 95, 5)
            '96
            .SetValue("  ", 96, 1)
            .SetValue("", 96, 2)
            .SetValue(0, 96, 3)
            .SetValue(oDr.GUMPIC("M6"), 96, 4)
            .SetValue("", 96, 5)
            '97
            .SetValue("  ", 97, 1)
            .SetValue("", 97, 2)
            .SetValue(0, 97, 3)
            .SetValue(oDr.GUMPIC("M7"), 97, 4)
            .SetValue("", 97, 5)
            '98
            .SetValue("  ", 98, 1)
            .SetValue("", 98, 2)
            .SetValue(0, 98, 3)
            .SetValue(oDr.GUMPIC("M8"), 98, 4)
            .SetValue("", 98, 5)
            '99
            .SetValue("  ", 99, 1)
            .SetValue("K9", 99, 2)
            .SetValue(10, 99, 3)
            .SetValue("", 99, 4)
            .SetValue("", 99, 5)
            '100
            .SetValue("  ", 100, 1)
            .SetValue("K10", 100, 2)
            .SetValue(14, 100, 3)
            .SetValue(oDr.GUMPIC("M10"), 100, 4)
            .SetValue("", 100, 5)
            '101
            .SetValue("  ", 101, 1)
            .SetValue("K11", 101, 2)
            .SetValue(14, 101, 3)
            .SetValue(oDr.GUMPIC("M11"), 101, 4)
            .SetValue("", 101, 5)
            '102
            .SetValue("  ", 102, 1)
            .SetValue("K18", 102, 2)
            .SetValue(14, 102, 3)
            .SetValue(oDr.GUMPIC("M18"), 102, 4)
            .SetValue("", 102, 5)
            '103
            .SetValue("  ", 103, 1)
            .SetValue("K19", 103, 2)
            .SetValue(14, 103, 3)
            .SetValue(oDr.GUMPIC("M19"), 103, 4)
            .SetValue("", 103, 5)
            '104
            .SetValue("  ", 104, 1)
            .SetValue("K20", 104, 2)
            .SetValue(13, 104, 3)
            .SetValue(oDr.GUMPIC("M20"), 104, 4)
            .SetValue("", 104, 5)
            '105
            .SetValue("  ", 105, 1)
            .SetValue("", 105, 2)
            .SetValue(0, 105, 3)
            .SetValue(oDr.GUMPIC("M21"), 105, 4)
            .SetValue("", 105, 5)
            '106
            .SetValue("  ", 106, 1)
            .SetValue("", 106, 2)
            .SetValue(0, 106, 3)
            .SetValue(oDr.GUMPIC("M22"), 106, 4)
            .SetValue("", 106, 5)
            '107
            .SetValue("  ", 107, 1)
            .SetValue("K23", 107, 2)
            .SetValue(10, 107, 3)
            .SetValue("", 107, 4)
            .SetValue("", 107, 5)
            '108
            .SetValue("  ", 108, 1)
            .SetValue("", 108, 2)
            ' Rows 108 to 114 carry pictures keyed M24 to M30 but have no position. Their widths
            ' are 14, except row 114 at 13.
            .SetValue(14, 108, 3)
            .SetValue(oDr.GUMPIC("M24"), 108, 4)
            .SetValue("", 108, 5)
            '109
            .SetValue("  ", 109, 1)
            .SetValue("", 109, 2)
            .SetValue(14, 109, 3)
            .SetValue(oDr.GUMPIC("M25"), 109, 4)
            .SetValue("", 109, 5)
            '110
            .SetValue("  ", 110, 1)
            .SetValue("", 110, 2)
            .SetValue(14, 110, 3)
            .SetValue(oDr.GUMPIC("M26"), 110, 4)
            .SetValue("", 110, 5)
            '111
            .SetValue("  ", 111, 1)
            .SetValue("", 111, 2)
            .SetValue(14, 111, 3)
            .SetValue(oDr.GUMPIC("M27"), 111, 4)
            .SetValue("", 111, 5)
            '112
            .SetValue("  ", 112, 1)
            .SetValue("", 112, 2)
            .SetValue(14, 112, 3)
            .SetValue(oDr.GUMPIC("M28"), 112, 4)
            .SetValue("", 112, 5)
            '113
            .SetValue("  ", 113, 1)
            .SetValue("", 113, 2)
            .SetValue(14, 113, 3)
            .SetValue(oDr.GUMPIC("M29"), 113, 4)
            .SetValue("", 113, 5)
            '114
            .SetValue("  ", 114, 1)
            .SetValue("", 114, 2)
            .SetValue(13, 114, 3)
            .SetValue(oDr.GUMPIC("M30"), 114, 4)
            .SetValue("", 114, 5)
            '115
            .SetValue("  ", 115, 1)
            .SetValue("K31", 115, 2)
            .SetValue(12, 115, 3)
            .SetValue("", 115, 4)
            ' Row 115 at K31 has no picture, while rows 116 and 117 at K32 and K33 use M32 and
            ' M33.
            .SetValue("", 115, 5)
            '116
            .SetValue("  ", 116, 1)
            .SetValue("K32", 116, 2)
            .SetValue(13, 116, 3)
            .SetValue(oDr.GUMPIC("M32"), 116, 4)
            .SetValue("", 116, 5)
            '117
            .SetValue("  ", 117, 1)
            .SetValue("K33", 117, 2)
            .SetValue(13, 117, 3)
            .SetValue(oDr.GUMPIC("M33"), 117, 4)
            .SetValue("", 117, 5)
            '118
            .SetValue("  ", 118, 1)
            .SetValue("N13", 118, 2)
            .SetValue(13, 118, 3)
            .SetValue(oDr.GUMPIC("P13"), 118, 4)
            .SetValue("", 118, 5)
            '119
            .SetValue("  ", 119, 1)
            .SetValue("S31", 119, 2)
            .SetValue(13, 119, 3)
            .SetValue(oDr.GUMPIC("S33"), 119, 4)
            .SetValue("", 119, 5)
            '120
            .SetValue("  ", 120, 1)
            .SetValue("S34", 120, 2)
            .SetValue(13, 120, 3)
            .SetValue(oDr.GUMPIC("S36"), 120, 4)
            .SetValue("", 120, 5)
            '121
            .SetValue("  ", 121, 1)
            .SetValue("P41", 121, 2)
            .SetValue(13, 121, 3)
            .SetValue(oDr.GUMPIC("R41"), 121, 4)
            .SetValue("", 121, 5)
            '122
            .SetValue("  ", 122, 1)
            .SetValue("", 122, 2)
            .SetValue(13, 122, 3)
            .SetValue(oDr.GUMPIC(""), 122, 4)
            .SetValue("", 122, 5)
            '123
            .SetValue("  ", 123, 1)
            .SetValue("", 123, 2)
            .SetValue(13, 123, 3)
            .SetValue("", 123, 4)
            .SetValue("", 123, 5)
            '124
            .SetValue("  ", 124, 1)
            .SetValue("B47", 124, 2)
            ' Rows 124 to 129 are all eight wide. Only rows 124 and 126 have positions (B47, E48),
            ' and only rows 127 and 128 have pictures (D49, G49).
            .SetValue(8, 124, 3)
            .SetValue("", 124, 4)
            .SetValue("", 124, 5)
            '125
            .SetValue("  ", 125, 1)
            .SetValue("", 125, 2)
            .SetValue(8, 125, 3)
            .SetValue("", 125, 4)
            .SetValue("", 125, 5)
            '126
            .SetValue("  ", 126, 1)
            .SetValue("E48", 126, 2)
            .SetValue(8, 126, 3)
            .SetValue("", 126, 4)
            .SetValue("", 126, 5)
            '127
            .SetValue("  ", 127, 1)
            .SetValue("", 127, 2)
            .SetValue(8, 127, 3)
            .SetValue(oDr.GUMPIC("D49"), 127, 4)
            .SetValue("", 127, 5)
            '128
            .SetValue("  ", 128, 1)
            .SetValue("", 128, 2)
            .SetValue(8, 128, 3)
            .SetValue(oDr.GUMPIC("G49"), 128, 4)
            .SetValue("", 128, 5)
            '129
            .SetValue("  ", 129, 1)
            .SetValue("", 129, 2)
            .SetValue(8, 129, 3)
            .SetValue("", 129, 4)
            .SetValue("", 129, 5)
            '130
            .SetValue("  ", 130, 1)
            .SetValue("", 130, 2)
            .SetValue(13, 130, 3)
            .SetValue(oDr.GUMPIC("G50"), 130, 4)
            .SetValue("", 130, 5)

        End With

        ' When svFPANVAT equals 2, rows 4, 6 and 57 to 60 get a grouped decimal picture in column
        ' 1, replacing the two-space placeholder. These rows keep their GUMPIC picture in column
        ' 4, so both columns then hold a format. Any other value leaves column 1 untouched.
        If oDr.svFPANVAT = 2 Then
            FormF02.SetValue("##,###.#", 4, 1)
            ' Row 6 is the only row here given two places after the point; the other five get one.
            FormF02.SetValue("##,###.##", 6, 1)
            FormF02.SetValue("####,###.#", 57, 1)
            FormF02.SetValue("#,###,##0.#", 58, 1)
            FormF02.SetValue("#,###,##0.#", 59, 1)
            FormF02.SetValue("####,###.#", 60, 1)
        End If

        Return FormF02

    End Function

    '---------------------------------------------------------------
    Public Shared Function F045_품목매출순위표(ByVal oDr As Dr_Web) As Object     '2페이지용
        ' This table has 23 rows by 5 columns. Column 2 holds a picture from oDr (xxPICPR,
        ' xxPICGUM, xxPICEA, xxPIC박스 or xxPICVAT) instead of a cell, column 3 a width, and column
        ' 4 a format that mostly ends in %s. Rows 1 to 5, 11 and 16 have neither picture nor
        ' format.
        Dim Form45(22, 4) As Object

        If CancelSW Then Exit Function

        With Form45

            ' The header ends on row 22, the table's last row.
            .SetValue("A00:E22", 0, 0)

            '1
            .SetValue("  ", 1, 1)
            .SetValue("", 1, 2)
            .SetValue(5, 1, 3)
            .SetValue("", 1, 4)

            '2
            .SetValue("  ", 2, 1)
            .SetValue("", 2, 2)
            .SetValue(20, 2, 3)
            .SetValue("", 2, 4)

            '3
            .SetValue("  ", 3, 1)
            .SetValue("", 3, 2)
            .SetValue(22, 3, 3)
            .SetValue("", 3, 4)

            '4
            .SetValue("  ", 4, 1)
            .SetValue("", 4, 2)
            .SetValue(14, 4, 3)
            .SetValue("", 4, 4)

            '5
            .SetValue("  ", 5, 1)
            .SetValue("", 5, 2)
            .SetValue(13, 5, 3)
            .SetValue("", 5, 4)

            '6
            .SetValue("  ", 6, 1)
            .SetValue(oDr.xxPICPR, 6, 2)
            .SetValue(8, 6, 3)
            .SetValue("", 6, 4)

            '7
            .SetValue("  ", 7, 1)
            ' Rows 7 to 10 share oDr.xxPICGUM. Row 7 is 45 wide with "##,##0%s", and rows 8 to 10
            ' are six wide with "##%s".
            .SetValue(oDr.xxPICGUM, 7, 2)
            .SetValue(45, 7, 3)
            .SetValue("##,##0%s", 7, 4)

            '8
            .SetValue("  ", 8, 1)
            .SetValue(oDr.xxPICGUM, 8, 2)
            .SetValue(6, 8, 3)
            .SetValue("##%s", 8, 4)

            '9
            .SetValue("  ", 9, 1)
            .SetValue(oDr.xxPICGUM, 9, 2)
            .SetValue(6, 9, 3)
            .SetValue("##%s", 9, 4)

            '10
            .SetValue("  ", 10, 1)
            .SetValue(oDr.xxPICGUM, 10, 2)
            .SetValue(6, 10, 3)
            .SetValue("##%s", 10, 4)

            '11
            .SetValue("  ", 11, 1)
            .SetValue("", 11, 2)
            .SetValue(8, 11, 3)
            .SetValue("", 11, 4)

            '----------------------------------------------------------------------
            '12
            .SetValue("  ", 12, 1)
            .SetValue(oDr.xxPICEA, 12, 2)
            .SetValue(8, 12, 3)
            ' Rows 12 to 15 share xxPICEA but differ in format. Rows 12 and 13 use "##,##0a%s",
            ' row 14 has one decimal place, and row 15 is a grouped number with no %s.
            .SetValue("##,##0a%s", 12, 4)

            '13
            .SetValue("  ", 13, 1)
            .SetValue(oDr.xxPICEA, 13, 2)
            .SetValue(8, 13, 3)
            .SetValue("##,##0a%s", 13, 4)

            '14
            .SetValue("  ", 14, 1)
            .SetValue(oDr.xxPICEA, 14, 2)
            .SetValue(10, 14, 3)
            .SetValue("##,##0.0%s", 14, 4)

            '15
            .SetValue("  ", 15, 1)
            .SetValue(oDr.xxPICEA, 15, 2)
            .SetValue(8, 15, 3)
            .SetValue("#,###,##0", 15, 4)

            '16
            .SetValue("  ", 16, 1)
            .SetValue("", 16, 2)
            .SetValue(22, 16, 3)
            .SetValue("", 16, 4)

            '17
            .SetValue("  ", 17, 1)
            ' Rows 17 to 20 share oDr.xxPIC박스, each eight wide, with four different formats ending
            ' in %s.
            .SetValue(oDr.xxPIC박스, 17, 2)
            .SetValue(8, 17, 3)
            .SetValue("990%s", 17, 4)

            '18
            .SetValue("  ", 18, 1)
            .SetValue(oDr.xxPIC박스, 18, 2)
            .SetValue(8, 18, 3)
            .SetValue("#%s", 18, 4)

            '19
            .SetValue("  ", 19, 1)
            .SetValue(oDr.xxPIC박스, 19, 2)
            .SetValue(8, 19, 3)
            .SetValue("%s", 19, 4)

            '20
            .SetValue("  ", 20, 1)
            .SetValue(oDr.xxPIC박스, 20, 2)
            .SetValue(8, 20, 3)
            .SetValue("###,##%s", 20, 4)

            '21
            .SetValue("  ", 21, 1)
            .SetValue(oDr.xxPICVAT, 21, 2)
            .SetValue(45, 21, 3)
            ' Row 21 ends in a doubled percent sign rather than %s, and like row 7 it is 45 wide.
            .SetValue("##,##0.0%%", 21, 4)

            '22
            .SetValue("  ", 22, 1)
            .SetValue(oDr.xxPICPR, 22, 2)
            .SetValue(8, 22, 3)
            .SetValue("", 22, 4)

        End With

        Return Form45

    End Function

    '--------------------------------------------------------------------
    Public Shared Function F037_거래처원장세부(ByVal oDr As Dr_Web, ByVal nForm As Integer) As Object
        ' This table has 62 rows by 4 columns. Column 2 holds a picture (oDr.xxPICEA, oDr.xxPICPR,
        ' oDr.GUMPIC) or an empty string. Column 3 holds either a one-character string or, in rows
        ' 52 to 57, the integer 10, so it mixes String and Integer and must be read as Object.
        Dim Form37(61, 3) As Object

        If CancelSW Then Exit Function

        With Form37

            Select Case nForm
                Case 37
                    ' The header ends on row 61, the table's last row.
                    .SetValue("D17:D61(44)", 0, 0)
                Case 39
                    .SetValue("D17:D61(44)", 0, 0)
                Case Else
                    .SetValue("D17:D61(44)", 0, 0)
            End Select

            '1
            .SetValue("  ", 1, 1)
            ' Rows 1 to 5 hold only the placeholder and empty strings, with no picture, mark or
            ' width.
            .SetValue("", 1, 2)
            .SetValue("", 1, 3)

            '2
            .SetValue("  ", 2, 1)
            .SetValue("", 2, 2)
            .SetValue("", 2, 3)

            '3
            .SetValue("  ", 3, 1)
            .SetValue("", 3, 2)
            .SetValue("", 3, 3)

            '4
            .SetValue("  ", 4, 1)
            .SetValue("", 4, 2)
            .SetValue("", 4, 3)

            '5
            .SetValue("  ", 5, 1)
            .SetValue("", 5, 2)
            .SetValue("", 5, 3)

            '6
            .SetValue("  ", 6, 1)
            .SetValue(oDr.xxPICEA, 6, 2)
            ' Row 6 pairs xxPICEA with a single quote in column 3. Row 7 has xxPICPR with an empty
            ' column 3.
            .SetValue("'", 6, 3)

            '7
            .SetValue("  ", 7, 1)
            .SetValue(oDr.xxPICPR, 7, 2)
            .SetValue("", 7, 3)
            '8
            .SetValue("  ", 8, 1)
            .SetValue(oDr.GUMPIC("O10"), 8, 2)
            ' Rows 8 to 15 take pictures keyed O10 to O17 in step with the row number (row 8 uses
            ' O10, row 15 uses O17), each marked with "|".
            .SetValue("|", 8, 3)
            '9
            .SetValue("  ", 9, 1)
            .SetValue(oDr.GUMPIC("O11"), 9, 2)
            .SetValue("|", 9, 3)
            '10
            .SetValue("  ", 10, 1)
            .SetValue(oDr.GUMPIC("O12"), 10, 2)
            .SetValue("|", 10, 3)
            '11
            .SetValue("  ", 11, 1)
            .SetValue(oDr.GUMPIC("O13"), 11, 2)
            .SetValue("|", 11, 3)
            '12
            .SetValue("  ", 12, 1)
            .SetValue(oDr.GUMPIC("O14"), 12, 2)
            .SetValue("|", 12, 3)
            '13
            .SetValue("  ", 13, 1)
            .SetValue(oDr.GUMPIC("O15"), 13, 2)
            .SetValue("|", 13, 3)
            '14
            .SetValue("  ", 14, 1)
            .SetValue(oDr.GUMPIC("O16"), 14, 2)
            .SetValue("|", 14, 3)
            '15
            .SetValue("  ", 15, 1)
            .SetValue(oDr.GUMPIC("O17"), 15, 2)
            .SetValue("|", 15, 3)

            '16
            .SetValue("  ", 16, 1)
            .SetValue("", 16, 2)
            .SetValue("", 16, 3)

            '17
            .SetValue(oDr.SaName("SANAM1"), 17, 1)
            .SetValue("", 17, 2)
            .SetValue("", 17, 3)

            '18
            .SetValue("  ", 18, 1)
            .SetValue("", 18, 2)
            .SetValue("", 18, 3)

            '19
            .SetValue("  ", 19, 1)
            .SetValue("", 19, 2)
            .SetValue("", 19, 3)

            '20
            .SetValue("  ", 20, 1)
            .SetValue("", 20, 2)
            .SetValue("", 20, 3)

            '21
            .SetValue("  ", 21, 1)
            .SetValue("", 21, 2)
            .SetValue("", 21, 3)

            '22
            .SetValue("  ", 22, 1)
            .SetValue("", 22, 2)
            .SetValue("", 22, 3)

            '23
            .SetValue("  ", 23, 1)
            .SetValue("", 23, 2)
            .SetValue("", 23, 3)

            '24
            .SetValue("  ", 24, 1)
            .SetValue(oDr.xxPICEA, 24, 2)
            .SetValue("", 24, 3)

            '25
            .SetValue("  ", 25, 1)
            .SetValue("", 25, 2)
            .SetValue("", 25, 3)

            '26
            .SetValue("  ", 26, 1)
            ' Rows 26 and 29 both use the F27 key. Row 27 has the quote mark but an empty picture.
            .SetValue(oDr.GUMPIC("F27"), 26, 2)
            .SetValue("'", 26, 3)

            '27
            .SetValue("  ", 27, 1)
            .SetValue("", 27, 2)
            .SetValue("'", 27, 3)

            '-----------------------------
            '28
            .SetValue("  ", 28, 1)
            .SetValue("", 28, 2)
            .SetValue("", 28, 3)

            '29
            .SetValue("  ", 29, 1)
            .SetValue(oDr.GUMPIC("F27"), 29, 2)
            .SetValue("'", 29, 3)

            '30
            .SetValue("  ", 30, 1)
            .SetValue(oDr.GUMPIC("F30"), 30, 2)
            .SetValue("'", 30, 3)

        End With

        '31
        Form37.SetValue("  ", 31, 1)
        ' Rows 31 and 32 are written through the array name outside the With block; the effect is
        ' the same as the .SetValue calls around them.
        Form37.SetValue(oDr.GUMPIC("I30"), 31, 2)
        Form37.SetValue("'", 31, 3)

        '32
        Form37.SetValue("  ", 32, 1)
        Form37.SetValue(oDr.GUMPIC("C30"), 32, 2)
        Form37.SetValue("'", 32, 3)

        With Form37

            '33
            .SetValue("  ", 33, 1)
            ' Rows 33 to 35 all use the C36 key.
            .SetValue(oDr.GUMPIC("C36"), 33, 2)
            .SetValue("'", 33, 3)

            '34
            .SetValue("  ", 34, 1)
            .SetValue(oDr.GUMPIC("C36"), 34, 2)
            .SetValue("'", 34, 3)

            '35
            .SetValue("  ", 35, 1)
            .SetValue(oDr.GUMPIC("C36"), 35, 2)
            .SetValue("'", 35, 3)

            '36
            .SetValue("  ", 36, 1)
            ' Rows 36 to 41 call GUMPIC with an empty key, each with a quote in column 3.
            .SetValue(oDr.GUMPIC(""), 36, 2)
            .SetValue("'", 36, 3)

            '37
            .SetValue("  ", 37, 1)
            .SetValue(oDr.GUMPIC(""), 37, 2)
            .SetValue("'", 37, 3)

            '38
            .SetValue("  ", 38, 1)
            .SetValue(oDr.GUMPIC(""), 38, 2)
            .SetValue("'", 38, 3)

            '39
            .SetValue("  ", 39, 1)
            .SetValue(oDr.GUMPIC(""), 39, 2)
            .SetValue("'", 39, 3)

            '40
            .SetValue("  ", 40, 1)
            .SetValue(oDr.GUMPIC(""), 40, 2)
            .SetValue("'", 40, 3)

            '41
            .SetValue("  ", 41, 1)
            .SetValue(oDr.GUMPIC(""), 41, 2)
            .SetValue("'", 41, 3)

            '42
            .SetValue("  ", 42, 1)
            .SetValue("", 42, 2)
            .SetValue("", 42, 3)

            '43
            .SetValue("  ", 43, 1)
            .SetValue("", 43, 2)
            .SetValue("", 43, 3)

            '44
            .SetValue("  ", 44, 1)
            .SetValue("", 44, 2)
            .SetValue("", 44, 3)

            '45
            .SetValue("  ", 45, 1)
            .SetValue("", 45, 2)
            .SetValue("", 45, 3)

            '46
            .SetValue("  ", 46, 1)
            .SetValue("", 46, 2)
            .SetValue("", 46, 3)

            '47
            .SetValue("  ", 47, 1)
            .SetValue("", 47, 2)
            .SetValue("", 47, 3)

            '48
            .SetValue("  ", 48, 1)
            .SetValue("", 48, 2)
            .SetValue("", 48, 3)

            '49
            .SetValue("  ", 49, 1)
            .SetValue("", 49, 2)
            .SetValue("", 49, 3)

            '50
            .SetValue("  ", 50, 1)
            .SetValue("", 50, 2)
            .SetValue("", 50, 3)

            '51
            .SetValue("  ", 51, 1)
            .SetValue("", 51, 2)
            .SetValue("", 51, 3)

            '-----------------------------
            '52
            .SetValue("  ", 52, 1)
            .SetValue(oDr.xxPICEA, 52, 2)
            ' Rows 52 to 57 are the only rows here whose column 3 is a number (10). Rows 54 and 56
            ' have no picture.
            .SetValue(10, 52, 3)

            '53
            .SetValue("  ", 53, 1)
            .SetValue(oDr.xxPICPR, 53, 2)
            .SetValue(10, 53, 3)

            '54
            .SetValue("  ", 54, 1)
            .SetValue("", 54, 2)
            .SetValue(10, 54, 3)

            '55
            .SetValue("  ", 55, 1)
            .SetValue(oDr.xxPICEA, 55, 2)
            .SetValue(10, 55, 3)

            '56
            .SetValue("  ", 56, 1)
            .SetValue("", 56, 2)
            .SetValue(10, 56, 3)

            '57
            .SetValue("  ", 57, 1)
            .SetValue(oDr.xxPICEA, 57, 2)
            .SetValue(10, 57, 3)

            '-----------------------------
            '58
            .SetValue("  ", 58, 1)
            .SetValue("", 58, 2)
            .SetValue("", 58, 3)

            '59
            .SetValue("  ", 59, 1)
            .SetValue("", 59, 2)
            .SetValue("", 59, 3)

            '60
            .SetValue("  ", 60, 1)
            .SetValue("", 60, 2)
            .SetValue("", 60, 3)

            '61
            .SetValue("  ", 61, 1)
            ' Row 61 closes the table with xxPICPR and an empty column 3.
            .SetValue(oDr.xxPICPR, 61, 2)
            .SetValue("", 61, 3)

        End With

        Return Form37

    End Function
    '-------------------------------------------------------------------------
    Public Shared Function CHK_FORM(ByVal PR_EA As Integer, ByVal FORM_EA As Integer, ByVal PR_LOAD As String, Optional ByRef cErrMsg As String = "") As Boolean

        Dim FORM_NO, I As Integer

        ' A cancelled call returns False before cErrMsg is cleared, so the caller's earlier
        ' message stays in place.
        If CancelSW Then Exit Function

        ' The message is cleared first, so a True result always leaves it empty.
        cErrMsg = ""

        ' The third character of PR_LOAD picks the layout. "1" means three-character form numbers
        ' starting at character 4. Anything else means two-character numbers read every four
        ' characters from character 3. NewFreeForm writes this "1" when it converts the second
        ' layout into the first.
        If util.SUBS(PR_LOAD, 3, 1) = "1" Then
            ' PR_EA entries are checked. If PR_EA is 0 or negative the loop runs no times and the
            ' function returns True.
            For I = 1 To PR_EA
                FORM_NO = Val(util.SUBS(PR_LOAD, (I - 1) * 3 + 4, 3))
                ' Valid numbers run from 1 to FORM_EA inclusive. The first entry out of range ends
                ' the check, so later entries are never examined.
                If FORM_NO < 1 Or FORM_NO > FORM_EA Then
                    PR_EA = 0
                    ' For example, with FORM_EA 40 and the field "045", Val gives 45 and the
                    ' message becomes "[FORM:45".
                    cErrMsg = "[FORM:" & FORM_NO
                    Return False
                End If
            Next
        Else
            For I = 1 To PR_EA
                FORM_NO = Val(util.SUBS(PR_LOAD, (I * 4) - 1, 2))
                If FORM_NO < 1 Or FORM_NO > FORM_EA Then
                    PR_EA = 0
                    ' This layout reports with the prefix "[FOAMNO:" and the number, for example
                    ' "[FOAMNO:0" for a field that is not numeric.
                    cErrMsg = "[FOAMNO:" & FORM_NO
                    Return False
                End If
            Next
        End If
        ' This is reached only when every one of the PR_EA entries lies in 1 to FORM_EA.
        Return True

    End Function

    '---------------------------------------------------------------------------
    Public Shared Function NewFreeForm(ByVal PR_EA As Integer, ByVal PR_LOAD As String) As String
        ' FORM_NO carries each number read from the two-character layout.
        Dim FORM_NO As Integer
        ' PP_LOAD accumulates the converted string, starting from an empty string.
        Dim PP_LOAD As String
        Dim I As Integer

        ' A cancelled call returns Nothing rather than the input.
        If CancelSW Then Exit Function
        PP_LOAD = ""

        ' Input already marked with "1" at character 3 is returned untouched and PR_EA is ignored,
        ' so calling this on its own output changes nothing.
        If util.SUBS(PR_LOAD, 3, 1) = "1" Then
            Return PR_LOAD
        End If

        ' The first two characters are kept and "1" becomes the third, which is the mark CHK_FORM
        ' tests to choose the three-character layout.
        PP_LOAD = util.SUBS(PR_LOAD, 1, 2) & "1"

        For I = 1 To PR_EA
            ' These are the same offsets as CHK_FORM's second branch: entry 1 at character 3,
            ' entry 2 at 7. The two characters after each field and anything past entry PR_EA are
            ' not carried over. A non-numeric field becomes 0 through Val.
            FORM_NO = Val(util.SUBS(PR_LOAD, (I * 4) - 1, 2))
            PP_LOAD = PP_LOAD & util.drSTR(FORM_NO, 3)
        Next

        ' PR_LOAD is ByVal, so this assignment does not reach the caller; only the return value
        ' carries the converted string.
        PR_LOAD = PP_LOAD

        Return PR_LOAD

    End Function

End Class
