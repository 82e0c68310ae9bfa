Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds and returns a fixed 88-row table that describes each field of the item stock-movement
    ''' report, one row per field. It takes no arguments and reads only shared config values. Row 0
    ''' holds only the report title. Every later row fills columns 1 to 4 with caption, display
    ''' format, unit and decimal rule, except rows 1 to 4, which pair two captions instead. Format
    ''' strings come from config properties picked by unit family (count, kilogram, box,
    ''' work-in-process), so they reflect config at the moment of the call, and three captions are
    ''' finally taken from configured labels.
    ''' </summary>
    Public Function F048_품목수불현황()
        ' The ReDim below, with upper bounds 87 and 4, gives indexes 0..87 by 0..4, which is 88
        ' rows of 5 cells. Column 0 below row 0 and columns 1 to 4 of row 0 are never assigned and
        ' stay Nothing. Adding a row means raising the first bound, or the new assignment throws
        ' IndexOutOfRangeException.
        Dim arrRData0(,) As Object
        '보고서 아규먼트 개수지정
        ReDim arrRData0(87, 4)

        ' Only cell (0,0) of the title row is set, and it names the report.
        arrRData0(0, 0) = "품목수불현황"

        ' Rows 1 to 4 hold header fields as two captions per row, one in column 1 and one in
        ' column 3. Columns 2 and 4 are empty because these are text fields with no number format
        ' or unit.
        arrRData0(1, 1) = "품목명"
        arrRData0(1, 2) = ""
        arrRData0(1, 3) = "도장명"
        arrRData0(1, 4) = ""

        arrRData0(2, 1) = "품번"
        arrRData0(2, 2) = ""
        arrRData0(2, 3) = "차종"
        arrRData0(2, 4) = ""

        arrRData0(3, 1) = "도면번호"
        arrRData0(3, 2) = ""
        arrRData0(3, 3) = "EO"
        arrRData0(3, 4) = ""

        arrRData0(4, 1) = "조회전체"
        arrRData0(4, 2) = ""
        arrRData0(4, 3) = "기종"
        arrRData0(4, 4) = ""

        ' Each count (EA) row uses the config.xxPICEA format, the unit 개 and the decimal rule "0",
        ' so values show as whole numbers.
        arrRData0(5, 1) = "EA투입량"
        arrRData0(5, 2) = config.xxPICEA
        arrRData0(5, 3) = "개"
        arrRData0(5, 4) = "0"

        arrRData0(6, 1) = "EA완성량"
        arrRData0(6, 2) = config.xxPICEA
        arrRData0(6, 3) = "개"
        arrRData0(6, 4) = "0"

        arrRData0(7, 1) = "EA일반출고"
        arrRData0(7, 2) = config.xxPICEA
        arrRData0(7, 3) = "개"
        arrRData0(7, 4) = "0"

        arrRData0(8, 1) = "EA재고량"
        arrRData0(8, 2) = config.xxPICEA
        arrRData0(8, 3) = "개"
        arrRData0(8, 4) = "0"

        arrRData0(9, 1) = "EA기타출고"
        arrRData0(9, 2) = config.xxPICEA
        arrRData0(9, 3) = "개"
        arrRData0(9, 4) = "0"

        arrRData0(10, 1) = "EA기타입고"
        arrRData0(10, 2) = config.xxPICEA
        arrRData0(10, 3) = "개"
        arrRData0(10, 4) = "0"

        arrRData0(11, 1) = "EA수불재고"
        arrRData0(11, 2) = config.xxPICEA
        arrRData0(11, 3) = "개"
        arrRData0(11, 4) = "0"

        arrRData0(12, 1) = "EA실사재고"
        arrRData0(12, 2) = config.xxPICEA
        arrRData0(12, 3) = "개"
        arrRData0(12, 4) = "0"

        arrRData0(13, 1) = "EA수주량"
        arrRData0(13, 2) = config.xxPICEA
        arrRData0(13, 3) = "개"
        arrRData0(13, 4) = "0"

        arrRData0(14, 1) = "EA수주잔량"
        arrRData0(14, 2) = config.xxPICEA
        arrRData0(14, 3) = "개"
        arrRData0(14, 4) = "0"

        arrRData0(15, 1) = "EA입고량"
        arrRData0(15, 2) = config.xxPICEA
        arrRData0(15, 3) = "개"
        arrRData0(15, 4) = "0"

        arrRData0(16, 1) = "EA이동량"
        arrRData0(16, 2) = config.xxPICEA
        arrRData0(16, 3) = "개"
        arrRData0(16, 4) = "0"

        arrRData0(17, 1) = "EA반품량"
        arrRData0(17, 2) = config.xxPICEA
        arrRData0(17, 3) = "개"
        arrRData0(17, 4) = "0"

        arrRData0(18, 1) = "EA조정량"
        arrRData0(18, 2) = config.xxPICEA
        arrRData0(18, 3) = "개"
        arrRData0(18, 4) = "0"

        ' Kilogram rows switch to config.xxPICGUM, the unit ㎏ and the rule 소수2째 (second decimal
        ' place). Rows 19 to 24 mirror the EA rows 5 to 10 in the same order.
        arrRData0(19, 1) = "KG투입량"
        arrRData0(19, 2) = config.xxPICGUM
        arrRData0(19, 3) = "㎏"
        arrRData0(19, 4) = "소수2째"

        arrRData0(20, 1) = "KG완성량"
        arrRData0(20, 2) = config.xxPICGUM
        arrRData0(20, 3) = "㎏"
        arrRData0(20, 4) = "소수2째"

        arrRData0(21, 1) = "KG일반출고"
        arrRData0(21, 2) = config.xxPICGUM
        arrRData0(21, 3) = "㎏"
        arrRData0(21, 4) = "소수2째"

        arrRData0(22, 1) = "KG재고량"
        arrRData0(22, 2) = config.xxPICGUM
        arrRData0(22, 3) = "㎏"
        arrRData0(22, 4) = "소수2째"

        arrRData0(23, 1) = "KG기타출고"
        arrRData0(23, 2) = config.xxPICGUM
        arrRData0(23, 3) = "㎏"
        arrRData0(23, 4) = "소수2째"

        arrRData0(24, 1) = "KG기타입고"
        arrRData0(24, 2) = config.xxPICGUM
        arrRData0(24, 3) = "㎏"
        arrRData0(24, 4) = "소수2째"

        ' Caption text is not unique. EA수주량 also appears at rows 13 and 44, and KG수주량 at rows 43
        ' and 46, so only the row index tells these apart.
        arrRData0(25, 1) = "EA수주량"
        arrRData0(25, 2) = config.xxPICEA
        arrRData0(25, 3) = "개"
        arrRData0(25, 4) = "0"

        arrRData0(26, 1) = "EA출하량"
        arrRData0(26, 2) = config.xxPICEA
        arrRData0(26, 3) = "개"
        arrRData0(26, 4) = "0"

        ' Row 27 keeps the count format and unit but leaves the decimal rule empty, unlike its
        ' neighbours, which use "0".
        arrRData0(27, 1) = "EA잉여량"
        arrRData0(27, 2) = config.xxPICEA
        arrRData0(27, 3) = "개"
        arrRData0(27, 4) = ""

        ' Box rows 28 to 33 share the config.xxPIC박스 format and count their values in 개.
        arrRData0(28, 1) = "박스투입량"
        arrRData0(28, 2) = config.xxPIC박스
        arrRData0(28, 3) = "개"
        arrRData0(28, 4) = "0"

        arrRData0(29, 1) = "박스완성량"
        arrRData0(29, 2) = config.xxPIC박스
        arrRData0(29, 3) = "개"
        arrRData0(29, 4) = "0"

        arrRData0(30, 1) = "박스일반출고"
        arrRData0(30, 2) = config.xxPIC박스
        arrRData0(30, 3) = "개"
        arrRData0(30, 4) = "0"

        arrRData0(31, 1) = "박스재고량"
        arrRData0(31, 2) = config.xxPIC박스
        arrRData0(31, 3) = "개"
        arrRData0(31, 4) = "0"

        arrRData0(32, 1) = "박스기타출고"
        arrRData0(32, 2) = config.xxPIC박스
        arrRData0(32, 3) = "개"
        arrRData0(32, 4) = "0"

        arrRData0(33, 1) = "박스기타입고"
        arrRData0(33, 2) = config.xxPIC박스
        arrRData0(33, 3) = "개"
        arrRData0(33, 4) = "0"

        ' From row 34 through row 39 the format column is empty, so these rows carry only caption,
        ' unit and, for rows 34 to 37, the decimal rule.
        arrRData0(34, 1) = "박스수불재고"
        arrRData0(34, 2) = ""
        arrRData0(34, 3) = "개"
        arrRData0(34, 4) = "0"

        arrRData0(35, 1) = "박스실사재고"
        arrRData0(35, 2) = ""
        arrRData0(35, 3) = "개"
        arrRData0(35, 4) = "0"

        arrRData0(36, 1) = "박스수주량"
        arrRData0(36, 2) = ""
        arrRData0(36, 3) = "개"
        arrRData0(36, 4) = "0"

        arrRData0(37, 1) = "박스수주잔량"
        arrRData0(37, 2) = ""
        arrRData0(37, 3) = "개"
        arrRData0(37, 4) = "0"

        arrRData0(38, 1) = "제품투입량"
        arrRData0(38, 2) = ""
        arrRData0(38, 3) = "개"
        arrRData0(38, 4) = ""

        arrRData0(39, 1) = "제품완성량"
        arrRData0(39, 2) = ""
        arrRData0(39, 3) = "개"
        arrRData0(39, 4) = ""


        ' Rows 40 to 42 are work-in-process totals formatted with config.xxPICPR and with no
        ' decimal rule.
        arrRData0(40, 1) = "전공정재고량"
        arrRData0(40, 2) = config.xxPICPR
        arrRData0(40, 3) = "개"
        arrRData0(40, 4) = ""


        ' This default caption survives only when config.cfgFPHANG1 is blank or whitespace;
        ' otherwise the check near the end replaces it.
        arrRData0(41, 1) = "전공정재고량(순재고)"
        arrRData0(41, 2) = config.xxPICPR
        arrRData0(41, 3) = "개"
        arrRData0(41, 4) = ""


        arrRData0(42, 1) = "전공정재공량"
        arrRData0(42, 2) = config.xxPICPR
        arrRData0(42, 3) = "개"
        arrRData0(42, 4) = ""

        arrRData0(43, 1) = "KG수주량"
        arrRData0(43, 2) = config.xxPICGUM
        arrRData0(43, 3) = "㎏"
        arrRData0(43, 4) = "소수2째"

        arrRData0(44, 1) = "EA수주량" '수주량미표시된것을 수주량추가
        arrRData0(44, 2) = config.xxPICEA
        arrRData0(44, 3) = "개"
        arrRData0(44, 4) = "0"

        arrRData0(45, 1) = "수주잔량(KG)"
        arrRData0(45, 2) = config.xxPICGUM
        arrRData0(45, 3) = "㎏"
        arrRData0(45, 4) = "소수2째"

        arrRData0(46, 1) = "KG수주량" '수주량미표시된것을 수주량추가2
        arrRData0(46, 2) = config.xxPICGUM
        arrRData0(46, 3) = "㎏"
        arrRData0(46, 4) = "소수2째"

        arrRData0(47, 1) = "EA수주잔량"
        arrRData0(47, 2) = config.xxPICEA
        arrRData0(47, 3) = "개"
        arrRData0(47, 4) = "0"

        arrRData0(48, 1) = "KG수주잔량"
        arrRData0(48, 2) = config.xxPICGUM
        arrRData0(48, 3) = "㎏"
        arrRData0(48, 4) = "소수2째"

        ' Rows 49 and 50 take their captions straight from config. A blank setting therefore
        ' leaves a blank caption here, unlike row 41, which keeps a fixed fallback.
        arrRData0(49, 1) = config.cfgFPHANG3
        arrRData0(49, 2) = ""
        arrRData0(49, 3) = "개"
        arrRData0(49, 4) = ""

        arrRData0(50, 1) = config.cfgFPHANG2
        arrRData0(50, 2) = config.xxPICPR
        arrRData0(50, 3) = "개"
        arrRData0(50, 4) = ""

        ' Row 51 has a single-space caption, the unit 개 and no format.
        arrRData0(51, 1) = " "
        arrRData0(51, 2) = ""
        arrRData0(51, 3) = "개"
        arrRData0(51, 4) = ""


        ' Defect rows 52 to 58 follow the same count pattern as rows 5 to 18: config.xxPICEA
        ' format, unit 개 and rule "0".
        arrRData0(52, 1) = "EA불량투입"
        arrRData0(52, 2) = config.xxPICEA
        arrRData0(52, 3) = "개"
        arrRData0(52, 4) = "0"

        arrRData0(53, 1) = "EA불량유출"
        arrRData0(53, 2) = config.xxPICEA
        arrRData0(53, 3) = "개"
        arrRData0(53, 4) = "0"

        arrRData0(54, 1) = "EA불량재고"
        arrRData0(54, 2) = config.xxPICEA
        arrRData0(54, 3) = "개"
        arrRData0(54, 4) = "0"

        arrRData0(55, 1) = "EA불량입고"
        arrRData0(55, 2) = config.xxPICEA
        arrRData0(55, 3) = "개"
        arrRData0(55, 4) = "0"

        arrRData0(56, 1) = "EA불량불용"
        arrRData0(56, 2) = config.xxPICEA
        arrRData0(56, 3) = "개"
        arrRData0(56, 4) = "0"

        arrRData0(57, 1) = "EA불량출하"
        arrRData0(57, 2) = config.xxPICEA
        arrRData0(57, 3) = "개"
        arrRData0(57, 4) = "0"

        arrRData0(58, 1) = "EA불량잉여"
        arrRData0(58, 2) = config.xxPICEA
        arrRData0(58, 3) = "개"
        arrRData0(58, 4) = "0"

        ' Rows 59 to 62 are filled with empty strings in every column, so they hold "" rather than
        ' Nothing.
        arrRData0(59, 1) = ""
        arrRData0(59, 2) = ""
        arrRData0(59, 3) = ""
        arrRData0(59, 4) = ""

        arrRData0(60, 1) = ""
        arrRData0(60, 2) = ""
        arrRData0(60, 3) = ""
        arrRData0(60, 4) = ""

        arrRData0(61, 1) = ""
        arrRData0(61, 2) = ""
        arrRData0(61, 3) = ""
        arrRData0(61, 4) = ""

        arrRData0(62, 1) = ""
        arrRData0(62, 2) = ""
        arrRData0(62, 3) = ""
        arrRData0(62, 4) = ""

        ' Rows 63 to 86 come in pairs for processes P1 to P12. The odd row holds the opening (기초)
        ' total and the even row holds the period total. All use config.xxPICPR except row 86,
        ' whose format is empty. For example, P3's opening row is 63 + 2×(3−1) = 67 and its total
        ' is at row 68.
        arrRData0(63, 1) = "P1총합(기초)"
        arrRData0(63, 2) = config.xxPICPR
        arrRData0(63, 3) = "개"
        arrRData0(63, 4) = ""

        arrRData0(64, 1) = "p1총합"
        arrRData0(64, 2) = config.xxPICPR
        arrRData0(64, 3) = "개"
        arrRData0(64, 4) = ""

        arrRData0(65, 1) = "P2총합(기초)"
        arrRData0(65, 2) = config.xxPICPR
        arrRData0(65, 3) = "개"
        arrRData0(65, 4) = ""

        arrRData0(66, 1) = "P2총합"
        arrRData0(66, 2) = config.xxPICPR
        arrRData0(66, 3) = "개"
        arrRData0(66, 4) = ""

        arrRData0(67, 1) = "P3총합(기초)"
        arrRData0(67, 2) = config.xxPICPR
        arrRData0(67, 3) = "개"
        arrRData0(67, 4) = ""

        arrRData0(68, 1) = "P3총합"
        arrRData0(68, 2) = config.xxPICPR
        arrRData0(68, 3) = "개"
        arrRData0(68, 4) = ""

        arrRData0(69, 1) = "P4총합(기초)"
        arrRData0(69, 2) = config.xxPICPR
        arrRData0(69, 3) = "개"
        arrRData0(69, 4) = ""

        arrRData0(70, 1) = "P4총합"
        arrRData0(70, 2) = config.xxPICPR
        arrRData0(70, 3) = "개"
        arrRData0(70, 4) = ""

        arrRData0(71, 1) = "P5총합(기초)"
        arrRData0(71, 2) = config.xxPICPR
        arrRData0(71, 3) = "개"
        arrRData0(71, 4) = ""

        arrRData0(72, 1) = "P5총합"
        arrRData0(72, 2) = config.xxPICPR
        arrRData0(72, 3) = "개"
        arrRData0(72, 4) = ""

        arrRData0(73, 1) = "P6총합(기초)"
        arrRData0(73, 2) = config.xxPICPR
        arrRData0(73, 3) = "개"
        arrRData0(73, 4) = ""

        arrRData0(74, 1) = "P6총합"
        arrRData0(74, 2) = config.xxPICPR
        arrRData0(74, 3) = "개"
        arrRData0(74, 4) = ""

        arrRData0(75, 1) = "P7총합(기초)"
        arrRData0(75, 2) = config.xxPICPR
        arrRData0(75, 3) = "개"
        arrRData0(75, 4) = ""

        arrRData0(76, 1) = "P7총합"
        arrRData0(76, 2) = config.xxPICPR
        arrRData0(76, 3) = "개"
        arrRData0(76, 4) = ""

        arrRData0(77, 1) = "P8총합(기초)"
        arrRData0(77, 2) = config.xxPICPR
        arrRData0(77, 3) = "개"
        arrRData0(77, 4) = ""

        arrRData0(78, 1) = "P8총합"
        arrRData0(78, 2) = config.xxPICPR
        arrRData0(78, 3) = "개"
        arrRData0(78, 4) = ""

        arrRData0(79, 1) = "P9총합(기초)"
        arrRData0(79, 2) = config.xxPICPR
        arrRData0(79, 3) = "개"
        arrRData0(79, 4) = ""

        arrRData0(80, 1) = "P9총합"
        arrRData0(80, 2) = config.xxPICPR
        arrRData0(80, 3) = "개"
        arrRData0(80, 4) = ""

        arrRData0(81, 1) = "P10총합(기초)"
        arrRData0(81, 2) = config.xxPICPR
        arrRData0(81, 3) = "개"
        arrRData0(81, 4) = ""

        arrRData0(82, 1) = "P10총합"
        arrRData0(82, 2) = config.xxPICPR
        arrRData0(82, 3) = "개"
        arrRData0(82, 4) = ""

        arrRData0(83, 1) = "p11총합(기초)"
        arrRData0(83, 2) = config.xxPICPR
        arrRData0(83, 3) = "개"
        arrRData0(83, 4) = ""

        arrRData0(84, 1) = "p11총합"
        arrRData0(84, 2) = config.xxPICPR
        arrRData0(84, 3) = "개"
        arrRData0(84, 4) = ""

        arrRData0(85, 1) = "p12총합(기초)"
        arrRData0(85, 2) = config.xxPICPR
        arrRData0(85, 3) = "개"
        arrRData0(85, 4) = ""

        arrRData0(86, 1) = "p12총합"
        arrRData0(86, 2) = ""
        arrRData0(86, 3) = "개"
        arrRData0(86, 4) = ""

        ' Index 87 equals the first upper bound given to ReDim, so this is the last slot in the
        ' table.
        arrRData0(87, 1) = "기초재공총합과소(+), 기말재공총합과대(-)"
        arrRData0(87, 2) = ""
        arrRData0(87, 3) = "개"
        arrRData0(87, 4) = ""

        ' Because of Trim, a label made only of spaces counts as unset and leaves the default in
        ' place. Only row 41 has a different default to fall back on. Rows 49 and 50 were already
        ' set to these same config values above, so for them this assignment leaves the caption as
        ' it was.
        If config.cfgFPHANG1.Trim() <> "" Then
            arrRData0(41, 1) = config.cfgFPHANG1
        End If
        If config.cfgFPHANG2.Trim() <> "" Then
            arrRData0(50, 1) = config.cfgFPHANG2
        End If
        If config.cfgFPHANG3.Trim() <> "" Then
            arrRData0(49, 1) = config.cfgFPHANG3
        End If
        ' The function has no As clause, so the Object(,) array comes back typed as Object, and
        ' callers must cast it before indexing rows and columns.
        Return arrRData0

    End Function


End Module
