' The desktop form table of the customer-ledger detail print (GURMAN's 원장 forms 37 to 39,
' frm양식변경), the same table FreeFormUtil_Web.F037_거래처원장세부 builds for the web service, with
' the desktop's settings (config, util) in place of the Dr_Web ones.
Partial Module FreeFormUtil

    Public Function F037_거래처원장세부(ByVal nForm As Integer) As Object
        ' This table has 62 rows by 4 columns. Column 2 holds a picture (config.xxPICEA, config.xxPICPR,
        ' util.GUMPIC) or an empty string. Column 3 holds either a one-character string or, in rows
        ' 52 to 57, the integer 10, so it mixes String and Integer and must be read as Object.
        Dim Form37(61, 3) As Object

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
            .SetValue(config.xxPICEA, 6, 2)
            ' Row 6 pairs xxPICEA with a single quote in column 3. Row 7 has xxPICPR with an empty
            ' column 3.
            .SetValue("'", 6, 3)

            '7
            .SetValue("  ", 7, 1)
            .SetValue(config.xxPICPR, 7, 2)
            .SetValue("", 7, 3)
            '8
            .SetValue("  ", 8, 1)
            .SetValue(util.GUMPIC("O10"), 8, 2)
            ' Rows 8 to 15 take pictures keyed O10 to O17 in step with the row number (row 8 uses
            ' O10, row 15 uses O17), each marked with "|".
            .SetValue("|", 8, 3)
            '9
            .SetValue("  ", 9, 1)
            .SetValue(util.GUMPIC("O11"), 9, 2)
            .SetValue("|", 9, 3)
            '10
            .SetValue("  ", 10, 1)
            .SetValue(util.GUMPIC("O12"), 10, 2)
            .SetValue("|", 10, 3)
            '11
            .SetValue("  ", 11, 1)
            .SetValue(util.GUMPIC("O13"), 11, 2)
            .SetValue("|", 11, 3)
            '12
            .SetValue("  ", 12, 1)
            .SetValue(util.GUMPIC("O14"), 12, 2)
            .SetValue("|", 12, 3)
            '13
            .SetValue("  ", 13, 1)
            .SetValue(util.GUMPIC("O15"), 13, 2)
            .SetValue("|", 13, 3)
            '14
            .SetValue("  ", 14, 1)
            .SetValue(util.GUMPIC("O16"), 14, 2)
            .SetValue("|", 14, 3)
            '15
            .SetValue("  ", 15, 1)
            .SetValue(util.GUMPIC("O17"), 15, 2)
            .SetValue("|", 15, 3)

            '16
            .SetValue("  ", 16, 1)
            .SetValue("", 16, 2)
            .SetValue("", 16, 3)

            '17
            .SetValue(config.SaName("SANAM1"), 17, 1)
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
            .SetValue(config.xxPICEA, 24, 2)
            .SetValue("", 24, 3)

            '25
            .SetValue("  ", 25, 1)
            .SetValue("", 25, 2)
            .SetValue("", 25, 3)

            '26
            .SetValue("  ", 26, 1)
            ' Rows 26 and 29 both use the F27 key. Row 27 has the quote mark but an empty picture.
            .SetValue(util.GUMPIC("F27"), 26, 2)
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
            .SetValue(util.GUMPIC("F27"), 29, 2)
            .SetValue("'", 29, 3)

            '30
            .SetValue("  ", 30, 1)
            .SetValue(util.GUMPIC("F30"), 30, 2)
            .SetValue("'", 30, 3)

        End With

        '31
        Form37.SetValue("  ", 31, 1)
        ' Rows 31 and 32 are written through the array name outside the With block; the effect is
        ' the same as the .SetValue calls around them.
        Form37.SetValue(util.GUMPIC("I30"), 31, 2)
        Form37.SetValue("'", 31, 3)

        '32
        Form37.SetValue("  ", 32, 1)
        Form37.SetValue(util.GUMPIC("C30"), 32, 2)
        Form37.SetValue("'", 32, 3)

        With Form37

            '33
            .SetValue("  ", 33, 1)
            ' Rows 33 to 35 all use the C36 key.
            .SetValue(util.GUMPIC("C36"), 33, 2)
            .SetValue("'", 33, 3)

            '34
            .SetValue("  ", 34, 1)
            .SetValue(util.GUMPIC("C36"), 34, 2)
            .SetValue("'", 34, 3)

            '35
            .SetValue("  ", 35, 1)
            .SetValue(util.GUMPIC("C36"), 35, 2)
            .SetValue("'", 35, 3)

            '36
            .SetValue("  ", 36, 1)
            ' Rows 36 to 41 call GUMPIC with an empty key, each with a quote in column 3.
            .SetValue(util.GUMPIC(""), 36, 2)
            .SetValue("'", 36, 3)

            '37
            .SetValue("  ", 37, 1)
            .SetValue(util.GUMPIC(""), 37, 2)
            .SetValue("'", 37, 3)

            '38
            .SetValue("  ", 38, 1)
            .SetValue(util.GUMPIC(""), 38, 2)
            .SetValue("'", 38, 3)

            '39
            .SetValue("  ", 39, 1)
            .SetValue(util.GUMPIC(""), 39, 2)
            .SetValue("'", 39, 3)

            '40
            .SetValue("  ", 40, 1)
            .SetValue(util.GUMPIC(""), 40, 2)
            .SetValue("'", 40, 3)

            '41
            .SetValue("  ", 41, 1)
            .SetValue(util.GUMPIC(""), 41, 2)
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
            .SetValue(config.xxPICEA, 52, 2)
            ' Rows 52 to 57 are the only rows here whose column 3 is a number (10). Rows 54 and 56
            ' have no picture.
            .SetValue(10, 52, 3)

            '53
            .SetValue("  ", 53, 1)
            .SetValue(config.xxPICPR, 53, 2)
            .SetValue(10, 53, 3)

            '54
            .SetValue("  ", 54, 1)
            .SetValue("", 54, 2)
            .SetValue(10, 54, 3)

            '55
            .SetValue("  ", 55, 1)
            .SetValue(config.xxPICEA, 55, 2)
            .SetValue(10, 55, 3)

            '56
            .SetValue("  ", 56, 1)
            .SetValue("", 56, 2)
            .SetValue(10, 56, 3)

            '57
            .SetValue("  ", 57, 1)
            .SetValue(config.xxPICEA, 57, 2)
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
            .SetValue(config.xxPICPR, 61, 2)
            .SetValue("", 61, 3)

        End With

        Return Form37

    End Function
End Module
