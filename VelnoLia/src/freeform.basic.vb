Imports VelnoLia.ModuleFreeform
Imports VelnoLia.ModuleFreeformPrint

Partial Module FreeFormUtil

    ''' <summary>
    ''' Returns an Object array of 54 rows by 6 columns. Row 0 holds only the form title, in column
    ''' 0. Rows 1 to 53 each describe one print field: column 1 is the label, column 2 a copy of the
    ''' label, column 3 the display width, column 4 the sample value or picture, and column 5 the
    ''' suffix. Column 0 of rows 1 to 53 is never set and stays Nothing. The result is typed Object,
    ''' so callers must cast it back to a two-dimensional Object array before indexing it.
    ''' </summary>
    Public Function F016_청구서견적서(ByVal nForm As Integer, Optional ByVal is액셀변환견적 As Boolean = False) As Object
        Dim iLoop As Integer
        Dim vntData(,) As Object

        ' VB array bounds are inclusive, so this gives indices 0 to 53 and 0 to 5. The copy loop
        ' near the end reads the row bound through GetUpperBound(0), so it covers any rows added
        ' by raising 53. Each added row needs its own five column assignments.
        ReDim vntData(53, 5)
        ' Only a form number of exactly 16 selects the first title. Every other value, including 0
        ' and negatives, falls through to the second title without an error.
        Select Case nForm
            Case 16
                vntData(0, 0) = StringTable.Read(1209930)
            Case Else

                vntData(0, 0) = StringTable.Read(1210010)
        End Select

        ' Each field is filled as a group of five. The label and its copy come from the string
        ' table, and the width is a fixed count. An empty string in columns 4 and 5 means the
        ' field has no sample and no suffix.
        vntData(1, 1) = StringTable.Read(1210090)
        vntData(1, 2) = StringTable.Read(1210098)
        vntData(1, 3) = 8
        vntData(1, 4) = ""
        vntData(1, 5) = ""

        vntData(2, 1) = StringTable.Read(1210124)
        vntData(2, 2) = StringTable.Read(1210134)
        vntData(2, 3) = 6
        vntData(2, 4) = ""
        vntData(2, 5) = ""

        vntData(3, 1) = StringTable.Read(1210180)
        vntData(3, 2) = StringTable.Read(1210192)
        vntData(3, 3) = 8
        vntData(3, 4) = ""
        vntData(3, 5) = ""

        vntData(4, 1) = StringTable.Read(1210216)
        vntData(4, 2) = StringTable.Read(1210226)
        vntData(4, 3) = 15
        vntData(4, 4) = ""
        vntData(4, 5) = ""

        vntData(5, 1) = StringTable.Read(1210250)
        vntData(5, 2) = StringTable.Read(1210258)
        vntData(5, 3) = 30
        vntData(5, 4) = ""
        vntData(5, 5) = ""

        vntData(6, 1) = StringTable.Read(1210282)
        vntData(6, 2) = StringTable.Read(1210290)
        vntData(6, 3) = 30
        vntData(6, 4) = ""
        vntData(6, 5) = ""

        vntData(7, 1) = StringTable.Read(1210312)
        vntData(7, 2) = StringTable.Read(1210320)
        vntData(7, 3) = 24
        vntData(7, 4) = ""
        vntData(7, 5) = ""

        vntData(8, 1) = StringTable.Read(1210344)
        vntData(8, 2) = StringTable.Read(1210354)
        vntData(8, 3) = 15
        vntData(8, 4) = ""
        vntData(8, 5) = ""

        vntData(9, 1) = StringTable.Read(1210400)
        vntData(9, 2) = StringTable.Read(1210408)
        vntData(9, 3) = 8
        vntData(9, 4) = ""
        vntData(9, 5) = ""

        vntData(10, 1) = StringTable.Read(1210454)
        vntData(10, 2) = StringTable.Read(1210462)
        ' This row's width is not fixed. It is whatever Util.LEN returns for config.xxPICEA, so
        ' changing that setting widens or narrows the field. The same setting is also the sample,
        ' and a string-table suffix is appended after it.
        vntData(10, 3) = Util.LEN(config.xxPICEA)
        vntData(10, 4) = config.xxPICEA
        vntData(10, 5) = StringTable.Read(1210482)


        ' This follows the same derived-width pattern, but with config.xxPICPR and no suffix. Rows
        ' 29 to 34 and 46 repeat this combination.
        vntData(11, 1) = StringTable.Read(1210492)
        vntData(11, 2) = StringTable.Read(1210500)
        vntData(11, 3) = Util.LEN(config.xxPICPR)
        vntData(11, 4) = config.xxPICPR
        vntData(11, 5) = ""

        vntData(12, 1) = StringTable.Read(1210526)
        vntData(12, 2) = StringTable.Read(1210534)
        vntData(12, 3) = 13
        ' The sample is the result of Util.GUMPIC on a string-table value, yet the width stays at
        ' the fixed 13 whatever that result's length is. Rows 13 and 14 follow the same pattern
        ' with widths 13 and 14.
        vntData(12, 4) = Util.GUMPIC(StringTable.Read(1210556))
        vntData(12, 5) = StringTable.Read(1210590)

        vntData(13, 1) = StringTable.Read(1210600)
        vntData(13, 2) = StringTable.Read(1210610)
        vntData(13, 3) = 13
        vntData(13, 4) = Util.GUMPIC(StringTable.Read(1210632))
        vntData(13, 5) = StringTable.Read(1210666)

        vntData(14, 1) = StringTable.Read(1210676)
        vntData(14, 2) = StringTable.Read(1210688)
        vntData(14, 3) = 14
        vntData(14, 4) = Util.GUMPIC(StringTable.Read(1210706))
        vntData(14, 5) = StringTable.Read(1210740)

        vntData(15, 1) = StringTable.Read(1210750)
        vntData(15, 2) = StringTable.Read(1210764)
        ' Row 15 is one of the three rows whose label can be replaced after the table is built.
        ' Its default string-table label survives only when the third heading setting is blank or
        ' the call is a spreadsheet conversion.
        vntData(15, 3) = 22
        vntData(15, 4) = ""
        vntData(15, 5) = ""

        vntData(16, 1) = StringTable.Read(1210788)
        vntData(16, 2) = StringTable.Read(1210802)
        vntData(16, 3) = 22
        vntData(16, 4) = ""
        vntData(16, 5) = ""

        vntData(17, 1) = StringTable.Read(1210828)
        vntData(17, 2) = StringTable.Read(1210836)
        vntData(17, 3) = 8
        vntData(17, 4) = ""
        vntData(17, 5) = ""

        vntData(18, 1) = StringTable.Read(1210862)
        vntData(18, 2) = StringTable.Read(1210874)
        vntData(18, 3) = 13
        vntData(18, 4) = ""
        vntData(18, 5) = ""

        vntData(19, 1) = StringTable.Read(1210900)
        vntData(19, 2) = StringTable.Read(1210910)
        vntData(19, 3) = 4
        ' This short field of width 4 is one of the few rows whose sample is a fixed string-table
        ' value rather than a picture setting.
        vntData(19, 4) = StringTable.Read(1210918)
        vntData(19, 5) = ""

        vntData(20, 1) = StringTable.Read(1210930)
        vntData(20, 2) = StringTable.Read(1210942)
        vntData(20, 3) = 22
        vntData(20, 4) = ""
        vntData(20, 5) = ""

        vntData(21, 1) = StringTable.Read(1210958)
        vntData(21, 2) = StringTable.Read(1210968)
        vntData(21, 3) = 6
        vntData(21, 4) = ""
        vntData(21, 5) = ""

        ' Rows 22 and 23 are the other two replaceable labels, fed by the first and second heading
        ' settings. The rows are not mapped in setting order: the settings go to rows 22, 23 and
        ' 15.
        vntData(22, 1) = StringTable.Read(1211014)
        vntData(22, 2) = StringTable.Read(1211026)
        ' Rows 22 to 25 use config.xxPICPR as the sample but keep a fixed width of 22. Their width
        ' therefore does not follow that setting the way rows 29 to 34 do.
        vntData(22, 3) = 22
        vntData(22, 4) = config.xxPICPR
        vntData(22, 5) = ""

        vntData(23, 1) = StringTable.Read(1211050)
        vntData(23, 2) = StringTable.Read(1211062)
        vntData(23, 3) = 22
        vntData(23, 4) = config.xxPICPR
        vntData(23, 5) = ""

        vntData(24, 1) = StringTable.Read(1211086)
        vntData(24, 2) = StringTable.Read(1211098)
        vntData(24, 3) = 22
        vntData(24, 4) = config.xxPICPR
        vntData(24, 5) = ""

        vntData(25, 1) = StringTable.Read(1211122)
        vntData(25, 2) = StringTable.Read(1211132)
        vntData(25, 3) = 22
        vntData(25, 4) = config.xxPICPR
        vntData(25, 5) = ""

        vntData(26, 1) = StringTable.Read(1211158)
        vntData(26, 2) = StringTable.Read(1211168)
        vntData(26, 3) = 15
        vntData(26, 4) = ""
        vntData(26, 5) = ""

        vntData(27, 1) = StringTable.Read(1211186)
        vntData(27, 2) = StringTable.Read(1211196)
        vntData(27, 3) = 15
        vntData(27, 4) = ""
        vntData(27, 5) = ""

        vntData(28, 1) = StringTable.Read(1211216)
        vntData(28, 2) = StringTable.Read(1211228)
        vntData(28, 3) = 8
        vntData(28, 4) = ""
        vntData(28, 5) = ""

        vntData(29, 1) = StringTable.Read(1211240)
        vntData(29, 2) = StringTable.Read(1211252)
        vntData(29, 3) = Util.LEN(config.xxPICPR)
        vntData(29, 4) = config.xxPICPR
        vntData(29, 5) = ""

        vntData(30, 1) = StringTable.Read(1211276)
        vntData(30, 2) = StringTable.Read(1211288)
        vntData(30, 3) = Util.LEN(config.xxPICPR)
        vntData(30, 4) = config.xxPICPR
        vntData(30, 5) = ""

        vntData(31, 1) = StringTable.Read(1211312)
        vntData(31, 2) = StringTable.Read(1211324)
        vntData(31, 3) = Util.LEN(config.xxPICPR)
        vntData(31, 4) = config.xxPICPR
        vntData(31, 5) = ""

        vntData(32, 1) = StringTable.Read(1211348)
        vntData(32, 2) = StringTable.Read(1211360)
        vntData(32, 3) = Util.LEN(config.xxPICPR)
        vntData(32, 4) = config.xxPICPR
        vntData(32, 5) = ""

        vntData(33, 1) = StringTable.Read(1211384)
        vntData(33, 2) = StringTable.Read(1211396)
        vntData(33, 3) = Util.LEN(config.xxPICPR)
        vntData(33, 4) = config.xxPICPR
        vntData(33, 5) = ""

        vntData(34, 1) = StringTable.Read(1211420)
        vntData(34, 2) = StringTable.Read(1211432)
        vntData(34, 3) = Util.LEN(config.xxPICPR)
        vntData(34, 4) = config.xxPICPR
        vntData(34, 5) = ""

        vntData(35, 1) = StringTable.Read(1211456)
        vntData(35, 2) = StringTable.Read(1211466)
        vntData(35, 3) = 15
        vntData(35, 4) = ""
        vntData(35, 5) = ""

        vntData(36, 1) = StringTable.Read(1211492)
        vntData(36, 2) = StringTable.Read(1211502)
        vntData(36, 3) = 30
        vntData(36, 4) = ""
        vntData(36, 5) = ""

        vntData(37, 1) = StringTable.Read(1211510)
        vntData(37, 2) = StringTable.Read(1211518)
        vntData(37, 3) = 30
        vntData(37, 4) = ""
        vntData(37, 5) = ""

        vntData(38, 1) = StringTable.Read(1211526)
        vntData(38, 2) = StringTable.Read(1211542)
        vntData(38, 3) = 30
        vntData(38, 4) = ""
        vntData(38, 5) = ""

        vntData(39, 1) = StringTable.Read(1211556)
        vntData(39, 2) = StringTable.Read(1211564)
        vntData(39, 3) = Util.LEN(config.xxPICEA)
        vntData(39, 4) = config.xxPICEA
        vntData(39, 5) = StringTable.Read(1211586)

        ' This is the only label passed through config.SaName with a string-table value as its
        ' argument. The copy loop later sets column 2 to this same result.
        vntData(40, 1) = config.SaName(StringTable.Read(1211596))
        vntData(40, 2) = config.SaName(StringTable.Read(1211604))
        vntData(40, 3) = 30
        vntData(40, 4) = ""
        vntData(40, 5) = ""

        vntData(41, 1) = StringTable.Read(1211612)
        vntData(41, 2) = StringTable.Read(1211630)
        vntData(41, 3) = 30
        vntData(41, 4) = ""
        vntData(41, 5) = ""

        vntData(42, 1) = StringTable.Read(1211648)
        vntData(42, 2) = StringTable.Read(1211666)
        vntData(42, 3) = 30
        vntData(42, 4) = ""
        vntData(42, 5) = ""

        vntData(43, 1) = StringTable.Read(1211684)
        vntData(43, 2) = StringTable.Read(1211692)
        vntData(43, 3) = 30
        vntData(43, 4) = ""
        vntData(43, 5) = ""

        vntData(44, 1) = StringTable.Read(1211700)
        vntData(44, 2) = StringTable.Read(1211714)
        vntData(44, 3) = 30
        vntData(44, 4) = ""
        vntData(44, 5) = ""


        vntData(45, 1) = StringTable.Read(1211728)
        vntData(45, 2) = StringTable.Read(1211744)
        vntData(45, 3) = Util.LEN(config.xxPICEA)
        vntData(45, 4) = config.xxPICEA
        vntData(45, 5) = StringTable.Read(1211760)

        vntData(46, 1) = StringTable.Read(1211770)
        vntData(46, 2) = StringTable.Read(1211786)
        vntData(46, 3) = Util.LEN(config.xxPICPR)
        vntData(46, 4) = config.xxPICPR
        vntData(46, 5) = ""

        vntData(47, 1) = StringTable.Read(1211802)
        vntData(47, 2) = StringTable.Read(1211818)
        vntData(47, 3) = 30
        vntData(47, 4) = ""
        vntData(47, 5) = ""

        vntData(48, 1) = StringTable.Read(1211834)
        vntData(48, 2) = StringTable.Read(1211850)
        vntData(48, 3) = Util.LEN(config.xxPICEA)
        vntData(48, 4) = config.xxPICEA
        vntData(48, 5) = StringTable.Read(1211866)

        vntData(49, 1) = StringTable.Read(1211876)
        vntData(49, 2) = StringTable.Read(1211892)
        vntData(49, 3) = 30
        vntData(49, 4) = ""
        vntData(49, 5) = ""

        vntData(50, 1) = StringTable.Read(1211908)
        vntData(50, 2) = StringTable.Read(1211926)
        vntData(50, 3) = Util.LEN(config.xxPICEA)
        vntData(50, 4) = config.xxPICEA
        vntData(50, 5) = StringTable.Read(1211944)

        vntData(51, 1) = StringTable.Read(1211954)
        vntData(51, 2) = StringTable.Read(1211968)
        ' Width 5 is fixed here, and both the sample and the suffix are string-table values,
        ' unlike the picture-driven rows around it.
        vntData(51, 3) = 5
        vntData(51, 4) = StringTable.Read(1211982)
        vntData(51, 5) = StringTable.Read(1211996)

        vntData(52, 1) = StringTable.Read(1212006)
        vntData(52, 2) = StringTable.Read(1212018)
        vntData(52, 3) = Util.LEN(config.xxPICEA)
        vntData(52, 4) = config.xxPICEA
        vntData(52, 5) = ""

        vntData(53, 1) = StringTable.Read(1212030)
        vntData(53, 2) = StringTable.Read(1212050)
        vntData(53, 3) = Util.LEN(config.xxPICPR)
        vntData(53, 4) = config.xxPICPR
        vntData(53, 5) = ""

        ' The loop starts at 1, so the title row's column 2 stays Nothing. It runs before the
        ' heading overrides below. As a result, column 2 of rows 15, 22 and 23 keeps the
        ' string-table label even when column 1 is replaced by a configured heading.
        For iLoop = 1 To vntData.GetUpperBound(0)
            vntData(iLoop, 2) = vntData(iLoop, 1) '항목복제
        Next

        ' The overrides apply whenever the flag is False, which is its default. A
        ' spreadsheet-conversion call must pass True explicitly to keep the string-table labels.
        If Not is액셀변환견적 Then
            ' A setting that is empty or only whitespace leaves the default label in place. A
            ' non-blank setting is stored as is, without trimming, so leading or trailing spaces
            ' appear in the printed label. For example, a value of "  Memo " replaces row 22's
            ' label with exactly that text, while "   " keeps the default.
            If config.cfgFPHANG1.Trim <> "" Then vntData(22, 1) = config.cfgFPHANG1
            If config.cfgFPHANG2.Trim <> "" Then vntData(23, 1) = config.cfgFPHANG2
            If config.cfgFPHANG3.Trim <> "" Then vntData(15, 1) = config.cfgFPHANG3
        End If

        ' The array is returned as built, with no copy kept here. Each call reads the string table
        ' and the config values again, so a changed setting shows up on the next call.
        Return vntData

    End Function
End Module
