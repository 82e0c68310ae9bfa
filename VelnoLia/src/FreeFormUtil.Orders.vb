Imports System.Data.SqlClient

Partial Module FreeFormUtil

#Region "COMMON"


#End Region

#Region "기타양식"
    ''' <summary>
    ''' Builds and returns, typed as Object, a 53-by-6 table describing the columns of this print
    ''' form; nForm matters only when it is 6, and config supplies widths, defaults and optional
    ''' labels, so config must be loaded before the call.
    ''' </summary>
    Public Function F006_발주현황(ByVal nForm As Integer)
        Dim vList(,) As Object
        ' Bounds are inclusive, so rows 0 to 52 and columns 0 to 5 exist; rows 1 to 52 each
        ' describe one column, while column 0 of those rows is never set and stays Nothing. Adding
        ' a row means raising the first bound and filling columns 1 to 5 for it.
        ReDim vList(52, 5)

        ' Row 0 carries only this one cell; the rest of row 0 stays Nothing.
        vList(0, 0) = bWS ' 라인
        ' Every row fills its columns in the same order: 1 the label, 2 the field code, 3 the
        ' width, 4 the default value and 5 the format mask; most rows keep an empty default and an
        ' empty mask.
        vList(1, 1) = bR1 ' LOGO 40
        vList(1, 2) = "l" ' 일련번호
        vList(1, 3) = 6
        vList(1, 4) = ""
        vList(1, 5) = ""
        vList(2, 1) = bR1 ' 발주처 40
        vList(2, 2) = "m" ' 일련번호
        vList(2, 3) = 15
        vList(2, 4) = ""
        vList(2, 5) = ""
        vList(3, 1) = bR1 ' 메시지 40
        vList(3, 2) = "n" ' 일련번호
        vList(3, 3) = 47
        vList(3, 4) = ""
        vList(3, 5) = ""
        vList(4, 1) = bR1 ' 결재 40
        vList(4, 2) = "o" ' 일련번호
        vList(4, 3) = 15
        vList(4, 4) = ""
        vList(4, 5) = ""
        vList(5, 1) = bR1 ' 계약번호 20
        vList(5, 2) = "p" ' 일련번호
        vList(5, 3) = 7
        vList(5, 4) = ""
        vList(5, 5) = ""
        vList(6, 1) = bR1 ' 주관업체명 20
        vList(6, 2) = "q" ' 일련번호
        vList(6, 3) = 20
        vList(6, 4) = ""
        vList(6, 5) = ""
        vList(7, 1) = bR1 ' 전화/F.A.X 20
        vList(7, 2) = "r" ' 일련번호
        vList(7, 3) = 20
        vList(7, 4) = ""
        vList(7, 5) = ""
        vList(8, 1) = bR1 ' 건명 20
        vList(8, 2) = "s" ' 일련번호
        vList(8, 3) = 15
        vList(8, 4) = ""
        vList(8, 5) = ""
        vList(9, 1) = bR1 ' 발주번호 20
        vList(9, 2) = "t" ' 일련번호
        vList(9, 3) = 10
        vList(9, 4) = ""
        vList(9, 5) = ""

        ' Rows whose default comes from a config setting take their width from the length of that
        ' same setting, so the width always matches the default; a 7-character setting gives width
        ' 7, and changing the setting changes the width with no edit here.
        vList(10, 1) = bR1 ' %DB(xxPICEA:v)% 30
        vList(10, 2) = "u" ' 일련번호
        vList(10, 3) = util.LEN(config.xxPICEA)
        vList(10, 4) = config.xxPICEA
        vList(10, 5) = "*"

        vList(11, 1) = bR1 ' 항목 30
        vList(11, 2) = "v" ' 일련번호
        vList(11, 3) = 8
        vList(11, 4) = ""
        vList(11, 5) = ""
        vList(12, 1) = bR1 ' 내역 30
        vList(12, 2) = "w" ' 일련번호
        vList(12, 3) = 8
        vList(12, 4) = ""
        vList(12, 5) = ""
        vList(13, 1) = bR1 ' %DB(xxPICEA:v)% 30
        vList(13, 2) = "x" ' 일련번호
        vList(13, 3) = util.LEN(config.xxPICEA)
        vList(13, 4) = config.xxPICEA
        vList(13, 5) = "*"

        vList(14, 1) = bR1 ' %DB(xxPICPR:v)% 30
        vList(14, 2) = "y" ' 일련번호
        vList(14, 3) = util.LEN(config.xxPICPR)
        vList(14, 4) = config.xxPICPR
        vList(14, 5) = ""

        vList(15, 1) = bR1 ' 설계 30
        vList(15, 2) = "z" ' 일련번호
        vList(15, 3) = util.LEN(config.xxPICEA)
        vList(15, 4) = config.xxPICEA
        vList(15, 5) = "*"
        vList(16, 1) = bR1 ' 유의사항 30
        vList(16, 2) = "aa" ' 일련번호
        vList(16, 3) = 8
        vList(16, 4) = ""
        vList(16, 5) = ""

        vList(17, 1) = bR1 ' %DB(xxPICEA:v)% 40
        vList(17, 2) = "ab" ' 일련번호
        vList(17, 3) = util.LEN(config.xxPICEA)
        vList(17, 4) = config.xxPICEA
        vList(17, 5) = "*"

        vList(18, 1) = bR1 ' 설계내용(내역) 40
        vList(18, 2) = "ac" ' 일련번호
        vList(18, 3) = 14
        ' Unlike the other default-bearing rows, rows 18, 34 and 35 keep a fixed width of 14 while
        ' their default comes from util.GUMPIC with keys FPHANG1 to FPHANG3, each paired with a
        ' mask of ten asterisks.
        vList(18, 4) = util.GUMPIC("FPHANG1")
        vList(18, 5) = "**********"

        vList(19, 1) = bR1 ' 비     고 30
        vList(19, 2) = "ad" ' 일련번호
        vList(19, 3) = 10
        vList(19, 4) = ""
        vList(19, 5) = ""

        vList(20, 1) = bR1 ' %DB(xxPICEA:v)% 20
        vList(20, 2) = "ae" ' 일련번호
        vList(20, 3) = util.LEN(config.xxPICEA)
        vList(20, 4) = config.xxPICEA
        vList(20, 5) = ""
        vList(21, 1) = bR1 ' %DB(xxPICPR:v)% 20
        vList(21, 2) = "af" ' 일련번호
        vList(21, 3) = util.LEN(config.xxPICPR)
        vList(21, 4) = config.xxPICPR
        vList(21, 5) = ""
        vList(22, 1) = bR1 ' %DB(xxPICPR:v)% 20
        vList(22, 2) = "ag" ' 일련번호
        vList(22, 3) = util.LEN(config.xxPICPR)
        vList(22, 4) = config.xxPICPR
        vList(22, 5) = ""
        vList(23, 1) = bR1 ' %DB(xxPICPR:v)% 20
        vList(23, 2) = "ah" ' 일련번호
        vList(23, 3) = util.LEN(config.xxPICPR)
        vList(23, 4) = config.xxPICPR
        vList(23, 5) = ""
        vList(24, 1) = bR1 ' %DB(xxPICPR:v)% 20
        vList(24, 2) = "ai" ' 일련번호
        vList(24, 3) = util.LEN(config.xxPICPR)
        vList(24, 4) = config.xxPICPR
        vList(24, 5) = ""
        vList(25, 1) = bR1 ' 도학 40
        ' Field codes do not run without gaps (aj, al, an, then the ba series), so callers must
        ' find a row by its code and cannot work out the code from the row number.
        vList(25, 2) = "aj" ' 일련번호
        vList(25, 3) = 13
        vList(25, 4) = ""
        vList(25, 5) = ""
        vList(26, 1) = bR1 ' 도학 40
        vList(26, 2) = "al" ' 일련번호
        vList(26, 3) = 16
        vList(26, 4) = ""
        vList(26, 5) = ""
        vList(27, 1) = bR1 ' 도학 40
        vList(27, 2) = "an" ' 일련번호
        vList(27, 3) = 16
        vList(27, 4) = ""
        vList(27, 5) = ""
        vList(28, 1) = bR1 ' %DB(xxPICPR:v)% 40
        vList(28, 2) = "ap" ' 일련번호
        vList(28, 3) = util.LEN(config.xxPICPR)
        vList(28, 4) = config.xxPICPR
        vList(28, 5) = ""
        vList(29, 1) = bR1 ' %DB(xxPICPR:v)% 40
        vList(29, 2) = "aq" ' 일련번호
        vList(29, 3) = util.LEN(config.xxPICPR)
        vList(29, 4) = config.xxPICPR
        vList(29, 5) = ""
        vList(30, 1) = bR1 ' 비       고 30
        vList(30, 2) = "ar" ' 일련번호
        vList(30, 3) = 10
        vList(30, 4) = ""
        vList(30, 5) = ""
        vList(31, 1) = bR1 ' LOGO 40
        vList(31, 2) = "ba" ' 일련번호
        vList(31, 3) = 31
        vList(31, 4) = ""
        vList(31, 5) = ""
        vList(32, 1) = bR1 ' 발주처 40
        vList(32, 2) = "bb" ' 일련번호
        vList(32, 3) = 4
        vList(32, 4) = ""
        vList(32, 5) = ""
        vList(33, 1) = bR1 ' 메시지 40
        vList(33, 2) = "bc" ' 일련번호
        vList(33, 3) = 8
        vList(33, 4) = ""
        vList(33, 5) = ""
        vList(34, 1) = bR1 ' 결재 30
        vList(34, 2) = "bd" ' 일련번호
        vList(34, 3) = 14
        vList(34, 4) = util.GUMPIC("FPHANG2")
        vList(34, 5) = "**********"
        vList(35, 1) = bR1 ' 계약번호 30
        vList(35, 2) = "be" ' 일련번호
        vList(35, 3) = 14
        vList(35, 4) = util.GUMPIC("FPHANG3")
        vList(35, 5) = "**********"
        vList(36, 1) = bR1 ' 계약번호 30
        vList(36, 2) = "bf" ' 일련번호
        vList(36, 3) = 8
        vList(36, 4) = ""
        vList(36, 5) = ""
        vList(37, 1) = bR1 ' 계약번호 30
        vList(37, 2) = "bg" ' 일련번호
        vList(37, 3) = 15
        vList(37, 4) = ""
        vList(37, 5) = ""
        vList(38, 1) = bR1 ' %DB(xxPICPR:v)% 30
        vList(38, 2) = "bh" ' 일련번호
        vList(38, 3) = 15
        vList(38, 4) = ""
        vList(38, 5) = ""
        ' This is the only row whose label comes from config.SaName rather than the bare value,
        ' and the form-6 pass below skips row 39, so that result is kept as it is.
        vList(39, 1) = config.SaName(bR1) ' %DB(xx:v)% 30
        vList(39, 2) = "bi" ' 일련번호
        vList(39, 3) = 15
        vList(39, 4) = ""
        vList(39, 5) = ""
        vList(40, 1) = bR1 ' 계약금액 30
        vList(40, 2) = "bj" ' 일련번호
        ' Row 40 is the only row in the ba to bv series whose width and default come from xxPICPR,
        ' so its width follows that setting too.
        vList(40, 3) = util.LEN(config.xxPICPR)
        vList(40, 4) = config.xxPICPR
        vList(40, 5) = ""
        vList(41, 1) = bR1 ' 주     소 30
        vList(41, 2) = "bk" ' 일련번호
        vList(41, 3) = 8
        vList(41, 4) = ""
        vList(41, 5) = ""
        vList(42, 1) = bR1 ' 주     소 30
        vList(42, 2) = "bl" ' 일련번호
        vList(42, 3) = util.LEN(config.xxPICEA)
        vList(42, 4) = config.xxPICEA
        vList(42, 5) = "*"

        vList(43, 1) = bR1 ' 대표자 40
        vList(43, 2) = "bm" ' 일련번호
        vList(43, 3) = 16
        vList(43, 4) = ""
        vList(43, 5) = ""
        vList(44, 1) = bR1 ' 도학 40
        vList(44, 2) = "bn" ' 일련번호
        vList(44, 3) = 16
        vList(44, 4) = ""
        vList(44, 5) = ""
        vList(45, 1) = bR1 ' 도학 40
        vList(45, 2) = "bo" ' 일련번호
        vList(45, 3) = 16
        vList(45, 4) = ""
        vList(45, 5) = ""
        vList(46, 1) = bR1 ' 도학 40
        vList(46, 2) = "bp" ' 일련번호
        vList(46, 3) = 16
        vList(46, 4) = ""
        vList(46, 5) = ""
        vList(47, 1) = bR1 ' 도학 40
        vList(47, 2) = "bq" ' 일련번호
        vList(47, 3) = 16
        vList(47, 4) = ""
        vList(47, 5) = ""
        vList(48, 1) = bR1 ' 도학 40
        vList(48, 2) = "br" ' 일련번호
        vList(48, 3) = 16
        vList(48, 4) = ""
        vList(48, 5) = ""
        vList(49, 1) = bR1 ' 도학 40
        vList(49, 2) = "bs" ' 일련번호
        vList(49, 3) = 16
        vList(49, 4) = ""
        vList(49, 5) = ""
        vList(50, 1) = bR1 ' 도학 40
        vList(50, 2) = "bt" ' 일련번호
        vList(50, 3) = 16
        vList(50, 4) = ""
        vList(50, 5) = ""
        vList(51, 1) = bR1 ' 도학 40
        vList(51, 2) = "bu" ' 일련번호
        vList(51, 3) = 16
        vList(51, 4) = ""
        vList(51, 5) = ""
        vList(52, 1) = bR1 ' 도학 40
        vList(52, 2) = "bv" ' 일련번호
        vList(52, 3) = 16
        vList(52, 4) = ""
        vList(52, 5) = ""

        ' Non-blank settings replace the labels of rows 22, 23 and 26; a value holding only spaces
        ' trims to empty and leaves the label set above. These three rows are also skipped by the
        ' form-6 pass, so a label taken from settings reaches the form unchanged.
        If config.cfgFPHANG1.Trim <> "" Then
            vList(22, 1) = config.cfgFPHANG1
        End If
        If config.cfgFPHANG2.Trim <> "" Then
            vList(23, 1) = config.cfgFPHANG2
        End If
        If config.cfgFPHANG3.Trim <> "" Then
            vList(26, 1) = config.cfgFPHANG3
        End If

        ' Form variant 6 reworks labels of rows 1 to 41 only; rows 42 to 52 keep their labels in
        ' every variant.
        If nForm = 6 Then
            For ii As Integer = 1 To 41
                Select Case ii
                    ' Rows listed here keep their label as set above: 21, 22, 23 and 26, three of
                    ' which may hold settings text, and 39, which holds the SaName result.
                    Case 21, 22, 23, 26, 39
                    Case Else
                        ' Two calls in sequence, the first with the marker "bR1" and "/", the
                        ' second with "bR2" and an empty string; the second call receives the
                        ' first call's result, so it works on the label already changed by the
                        ' "bR1" pass.
                        vList(ii, 1) = util.STRT(vList(ii, 1), "bR1", "/")
                        vList(ii, 1) = util.STRT(vList(ii, 1), "bR2", "")
                End Select
            Next
        End If

        ' Work mode 51 runs after the form-6 pass, so its four fixed labels for rows 12, 13, 15
        ' and 19 never go through util.STRT and override any label set above, whatever the form
        ' variant.
        If config.cfgFWORK = 51 Then
            vList(12, 1) = "요청년월일" ' 항목 30
            vList(13, 1) = "요청번호" ' 내역 30
            vList(15, 1) = "S/S" ' 설계 30
            vList(19, 1) = "요청자" ' 유의사항 40
        End If

        ' Rows untouched by the steps above are returned exactly as first filled, and cells never
        ' assigned come back as Nothing, so callers must allow for empty cells.
        Return vList
    End Function


#End Region


End Module
