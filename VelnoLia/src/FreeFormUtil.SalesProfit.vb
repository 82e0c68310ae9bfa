Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds and returns a fresh two-dimensional grid on every call: row 0 carries only the title,
    ''' and rows 1 to 18 hold the company in column 1, the contact in column 2, a number in column
    ''' 3, the staff member in column 4 and a note in column 5.
    ''' </summary>
    Public Function F017_매출이익리스트() As Object

        Dim arrData(,) = Nothing

        ' The bounds are inclusive, so this makes 19 rows (0 to 18) by 6 columns (0 to 5); adding
        ' a row means raising 18 here first, or the next assignment goes out of range.
        ReDim arrData(18, 5)
        ' Column 0 is never filled on the data rows, and the rest of row 0 stays Nothing, while
        ' data rows with no staff or note get empty strings instead.
        arrData(0, 0) = "매출이익리스트"

        arrData(1, 1) = "galmevan"
        arrData(1, 2) = "조은방소연"
        arrData(1, 3) = 3
        arrData(1, 4) = ""
        arrData(1, 5) = ""

        arrData(2, 1) = "(주)cyvonia"
        arrData(2, 2) = "박예경 대리"
        arrData(2, 3) = 4
        arrData(2, 4) = ""
        arrData(2, 5) = ""

        arrData(3, 1) = "cylezo"
        arrData(3, 2) = "김현태 대리"
        arrData(3, 3) = 15
        arrData(3, 4) = ""
        arrData(3, 5) = ""

        arrData(4, 1) = "norteren"
        arrData(4, 2) = "박대영 대표"
        arrData(4, 3) = 10
        arrData(4, 4) = ""
        arrData(4, 5) = ""

        arrData(5, 1) = "prinolin"
        arrData(5, 2) = "이수해 이사"
        arrData(5, 3) = 20
        arrData(5, 4) = ""
        arrData(5, 5) = ""

        arrData(6, 1) = "alnoto"
        arrData(6, 2) = "김희철 대표"
        arrData(6, 3) = 11
        arrData(6, 4) = ""
        arrData(6, 5) = ""

        arrData(7, 1) = "(주)잉크젯"
        arrData(7, 2) = "클라라 실장"
        ' Here column 3 is not a fixed number but is computed from the same configured value that
        ' column 4 shows, so it follows that setting.
        arrData(7, 3) = util.LEN(config.xxPICEA)
        arrData(7, 4) = config.xxPICEA
        arrData(7, 5) = "(팀체제)"

        arrData(8, 1) = "TALLEZO"
        arrData(8, 2) = "김준호 과장"
        arrData(8, 3) = util.LEN(config.xxPICPR)
        arrData(8, 4) = config.xxPICPR
        arrData(8, 5) = ""

        arrData(9, 1) = "obravia"
        arrData(9, 2) = "송호영 대리"
        arrData(9, 3) = 13
        ' Rows 9, 10, 14 and 15 all take their staff member from config.xxPICGUM, so changing that
        ' setting moves all four together.
        arrData(9, 4) = config.xxPICGUM
        arrData(9, 5) = "(재택)"

        arrData(10, 1) = "garnolia"
        arrData(10, 2) = "전미경"
        arrData(10, 3) = 13
        arrData(10, 4) = config.xxPICGUM
        arrData(10, 5) = "(020-477-4073)"

        ' This company name is looked up through config.SaName instead of being written as a
        ' literal.
        arrData(11, 1) = config.SaName("velvetra")
        arrData(11, 2) = "김주현 경리 "
        arrData(11, 3) = 12
        arrData(11, 4) = ""
        arrData(11, 5) = ""

        arrData(12, 1) = "SYLETO Korea"
        arrData(12, 2) = "정유석 대리"
        arrData(12, 3) = 3
        arrData(12, 4) = "PELTAVEL(KR)"
        arrData(12, 5) = ""

        arrData(13, 1) = "telsavo"
        arrData(13, 2) = "김승연 과장"
        arrData(13, 3) = 10
        arrData(13, 4) = config.xxPICPR
        arrData(13, 5) = ""

        arrData(14, 1) = "BRABENO"
        arrData(14, 2) = "김현우 주임 "
        arrData(14, 3) = 13
        arrData(14, 4) = config.xxPICGUM
        arrData(14, 5) = "(청담지점)"

        arrData(15, 1) = "torvotro"
        arrData(15, 2) = "이명선 차장"
        arrData(15, 3) = 14
        arrData(15, 4) = config.xxPICGUM
        arrData(15, 5) = "(031-345-8040)"

        arrData(16, 1) = "주식회사 zenneza"
        arrData(16, 2) = "김종식 대리"
        arrData(16, 3) = 6
        arrData(16, 4) = "RALVOTIA Korea → 예치"
        arrData(16, 5) = ""

        arrData(17, 1) = "dornevio"
        arrData(17, 2) = "박훈일 대리"
        arrData(17, 3) = 11
        arrData(17, 4) = ""
        arrData(17, 5) = ""

        arrData(18, 1) = "talvetix"
        arrData(18, 2) = "임지수 주임"
        arrData(18, 3) = 11
        arrData(18, 4) = ""
        arrData(18, 5) = ""

        ' The grid is returned typed as Object, so a caller must cast it back to a two-dimensional
        ' array before indexing rows.
        Return arrData
    End Function


End Module
