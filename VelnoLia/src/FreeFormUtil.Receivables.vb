Partial Module FreeFormUtil

    ''' <summary>
    ''' Fills a 135-by-6 Object table that the report layout reads row by row. Row 0 holds only the
    ''' title, in column 0, and the title is chosen by nForm. Every other row holds a caption in
    ''' column 1, a font name in column 2 and a numeric size in column 3. Column 4 holds an
    ''' alignment word, a GUMPIC result, a literal or a font name, and column 5 holds a string flag.
    ''' Captions built from FPANVAT매출판매, FPANVAT매입구매, SaName and xxPICEA, and every GUMPIC value,
    ''' are worked out again on each call. The finished array is returned typed as Object, so
    ''' callers must cast it back to a two-dimensional Object array before indexing it.
    ''' </summary>
    Public Function F002_미수미지급현황(ByVal nForm As Integer) As Object
        Dim FreeFormItem(,) As Object
        ' ReDim gives bounds 0 to 134 and 0 to 5: 135 rows of 6 cells, all starting as Nothing.
        ' Writing past either bound throws IndexOutOfRangeException, so a new item needs the first
        ' bound raised. Cells that no line sets stay Nothing in the result, such as column 0 of
        ' rows 1 to 134 and columns 1 to 5 of row 0.
        ReDim FreeFormItem(134, 5)
        ' Only column 0 of row 0 depends on nForm. For example, nForm = 56 gives the 기간 0 title
        ' and 61 gives the 세금계산서 title, while 57, 0 or any negative value falls to Case Else and
        ' gets the plain receivables title.
        Select Case nForm
            Case 56
                FreeFormItem(0, 0) = "■ 거래처별 미수금 현황(기간 0)"
            Case 61
                FreeFormItem(0, 0) = "■ 거래처별 매출세금계산서 적용"
            Case Else
                FreeFormItem(0, 0) = "■ 거래처별 미수금 현황"
        End Select
        ' Row 1 stores the pattern text itself, not a formatted date, so the date must be
        ' substituted where the row is rendered. Row 1 is the only row whose column 4 holds an
        ' alignment word, LEFT, and its size 5 is among the smallest in the table.
        FreeFormItem(1, 1) = "yyyy년mm월dd일"
        FreeFormItem(1, 2) = "Times New Roman"
        FreeFormItem(1, 3) = 5
        FreeFormItem(1, 4) = "LEFT"
        FreeFormItem(1, 5) = ""

        ' Row 2 is a fixed literal caption in Cambria at size 20 with no alignment, picture or
        ' flag. Changing the printed text means editing this literal.
        FreeFormItem(2, 1) = "FAX 02-1234-1234"
        FreeFormItem(2, 2) = "Cambria"
        FreeFormItem(2, 3) = 20
        FreeFormItem(2, 4) = ""
        FreeFormItem(2, 5) = ""

        FreeFormItem(3, 1) = "우측상단 그림"
        FreeFormItem(3, 2) = ""
        FreeFormItem(3, 3) = 14
        ' Column 4 takes whatever GUMPIC returns for this argument. The call runs every time the
        ' table is built, so any cost or side effect of GUMPIC is repeated for each of the many
        ' rows that use it.
        FreeFormItem(3, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(3, 5) = ""

        ' The caption is joined when the table is built, so it carries the label FPANVAT매출판매
        ' returns at that moment. A later change to that label only appears after this function is
        ' called again.
        FreeFormItem(4, 1) = FPANVAT매출판매() + " 거래처별 대장"
        FreeFormItem(4, 2) = ""
        FreeFormItem(4, 3) = 14
        FreeFormItem(4, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(4, 5) = ""

        FreeFormItem(5, 1) = "●거래처별 수금"
        FreeFormItem(5, 2) = ""
        FreeFormItem(5, 3) = 14
        FreeFormItem(5, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(5, 5) = ""

        ' Row 6 mirrors row 4 except that its label comes from FPANVAT매입구매. The same pairing of
        ' the two label functions recurs in rows 78 and 79, 84 to 86, 100 to 103 and 108 to 113.
        FreeFormItem(6, 1) = FPANVAT매입구매() + " 거래처별 대장"
        FreeFormItem(6, 2) = ""
        FreeFormItem(6, 3) = 14
        FreeFormItem(6, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(6, 5) = ""

        FreeFormItem(7, 1) = "●거래처별 지급"
        FreeFormItem(7, 2) = ""
        FreeFormItem(7, 3) = 14
        FreeFormItem(7, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(7, 5) = ""

        FreeFormItem(8, 1) = "●거래처별 수금내역"
        FreeFormItem(8, 2) = ""
        FreeFormItem(8, 3) = 14
        FreeFormItem(8, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(8, 5) = ""

        FreeFormItem(9, 1) = "●거래처별 지급내역"
        FreeFormItem(9, 2) = ""
        FreeFormItem(9, 3) = 14
        FreeFormItem(9, 4) = GUMPIC("头顶头顶头顶")
        ' Row 9 is the first row with column 5 set to the string "1". Every row from 1 to 134
        ' stores this flag as a string, either "1" or empty, so a reader must compare it as a
        ' string and not as the number 1.
        FreeFormItem(9, 5) = "1"

        ' Rows 10 to 30 are column headings in 굴림 with column 4 empty. Only their sizes differ,
        ' from 7 up to 45, and rows 10 and 25 repeat the caption 거래처 at different sizes, 22 and
        ' 18.
        FreeFormItem(10, 1) = "거래처"
        FreeFormItem(10, 2) = "굴림"
        FreeFormItem(10, 3) = 22
        FreeFormItem(10, 4) = ""
        FreeFormItem(10, 5) = ""

        FreeFormItem(11, 1) = "품번"
        FreeFormItem(11, 2) = "굴림"
        FreeFormItem(11, 3) = 8
        FreeFormItem(11, 4) = ""
        FreeFormItem(11, 5) = ""

        FreeFormItem(12, 1) = "적요"
        FreeFormItem(12, 2) = "굴림"
        FreeFormItem(12, 3) = 8
        FreeFormItem(12, 4) = ""
        FreeFormItem(12, 5) = ""

        FreeFormItem(13, 1) = "판매금액"
        FreeFormItem(13, 2) = "굴림"
        FreeFormItem(13, 3) = 14
        FreeFormItem(13, 4) = ""
        FreeFormItem(13, 5) = ""

        FreeFormItem(14, 1) = "수금금액"
        FreeFormItem(14, 2) = "굴림"
        FreeFormItem(14, 3) = 12
        FreeFormItem(14, 4) = ""
        FreeFormItem(14, 5) = ""

        FreeFormItem(15, 1) = "참조번호"
        FreeFormItem(15, 2) = "굴림"
        FreeFormItem(15, 3) = 13
        FreeFormItem(15, 4) = ""
        FreeFormItem(15, 5) = ""

        FreeFormItem(16, 1) = "담당자"
        FreeFormItem(16, 2) = "굴림"
        FreeFormItem(16, 3) = 30
        FreeFormItem(16, 4) = ""
        FreeFormItem(16, 5) = ""

        FreeFormItem(17, 1) = "전표"
        FreeFormItem(17, 2) = "굴림"
        FreeFormItem(17, 3) = 13
        FreeFormItem(17, 4) = ""
        FreeFormItem(17, 5) = ""

        FreeFormItem(18, 1) = "미결시수금"
        FreeFormItem(18, 2) = "굴림"
        FreeFormItem(18, 3) = 24
        FreeFormItem(18, 4) = ""
        FreeFormItem(18, 5) = ""

        FreeFormItem(19, 1) = "매출적요"
        FreeFormItem(19, 2) = "굴림"
        FreeFormItem(19, 3) = 24
        FreeFormItem(19, 4) = ""
        FreeFormItem(19, 5) = ""

        FreeFormItem(20, 1) = "확인"
        FreeFormItem(20, 2) = "굴림"
        FreeFormItem(20, 3) = 45
        FreeFormItem(20, 4) = ""
        FreeFormItem(20, 5) = ""

        FreeFormItem(21, 1) = "영업"
        FreeFormItem(21, 2) = "굴림"
        FreeFormItem(21, 3) = 12
        FreeFormItem(21, 4) = ""
        FreeFormItem(21, 5) = ""

        FreeFormItem(22, 1) = "생산"
        FreeFormItem(22, 2) = "굴림"
        FreeFormItem(22, 3) = 43
        FreeFormItem(22, 4) = ""
        FreeFormItem(22, 5) = ""

        FreeFormItem(23, 1) = "배송"
        FreeFormItem(23, 2) = "굴림"
        FreeFormItem(23, 3) = 10
        FreeFormItem(23, 4) = ""
        FreeFormItem(23, 5) = ""

        FreeFormItem(24, 1) = "금액"
        FreeFormItem(24, 2) = "굴림"
        FreeFormItem(24, 3) = 8
        FreeFormItem(24, 4) = ""
        FreeFormItem(24, 5) = ""

        FreeFormItem(25, 1) = "거래처"
        FreeFormItem(25, 2) = "굴림"
        FreeFormItem(25, 3) = 18
        FreeFormItem(25, 4) = ""
        FreeFormItem(25, 5) = ""

        FreeFormItem(26, 1) = "적요"
        FreeFormItem(26, 2) = "굴림"
        FreeFormItem(26, 3) = 8
        FreeFormItem(26, 4) = ""
        FreeFormItem(26, 5) = ""

        FreeFormItem(27, 1) = "입금계좌"
        FreeFormItem(27, 2) = "굴림"
        FreeFormItem(27, 3) = 9
        FreeFormItem(27, 4) = ""
        FreeFormItem(27, 5) = ""

        FreeFormItem(28, 1) = "출력계좌"
        FreeFormItem(28, 2) = "굴림"
        FreeFormItem(28, 3) = 9
        FreeFormItem(28, 4) = ""
        FreeFormItem(28, 5) = ""

        FreeFormItem(29, 1) = "수금방법"
        FreeFormItem(29, 2) = "굴림"
        FreeFormItem(29, 3) = 7
        FreeFormItem(29, 4) = ""
        FreeFormItem(29, 5) = ""

        FreeFormItem(30, 1) = "작업계좌"
        FreeFormItem(30, 2) = "굴림"
        FreeFormItem(30, 3) = 7
        FreeFormItem(30, 4) = ""
        FreeFormItem(30, 5) = ""

        ' In rows 31 to 40, column 4 carries a font name rather than a picture or alignment. In
        ' rows 31 and 37 to 40, column 2 is left empty. Any code reading column 4 therefore has to
        ' accept a plain font name there as well.
        FreeFormItem(31, 1) = "은행"
        FreeFormItem(31, 2) = ""
        FreeFormItem(31, 3) = 6
        FreeFormItem(31, 4) = "굴림"
        FreeFormItem(31, 5) = ""

        ' Rows 32 and 33 set 굴림 in column 2 and Times New Roman in column 4, both at size 15.
        FreeFormItem(32, 1) = "지급전체수금"
        FreeFormItem(32, 2) = "굴림"
        FreeFormItem(32, 3) = 15
        FreeFormItem(32, 4) = "Times New Roman"
        FreeFormItem(32, 5) = ""

        FreeFormItem(33, 1) = "지급계좌별잔고"
        FreeFormItem(33, 2) = "굴림"
        FreeFormItem(33, 3) = 15
        FreeFormItem(33, 4) = "Times New Roman"
        FreeFormItem(33, 5) = ""

        FreeFormItem(34, 1) = "수금계좌"
        FreeFormItem(34, 2) = "굴림"
        FreeFormItem(34, 3) = 10
        FreeFormItem(34, 4) = ""
        FreeFormItem(34, 5) = ""

        FreeFormItem(35, 1) = "수금계좌 잔고편집란"
        FreeFormItem(35, 2) = "굴림"
        FreeFormItem(35, 3) = 17
        FreeFormItem(35, 4) = ""
        FreeFormItem(35, 5) = ""

        FreeFormItem(36, 1) = "입금예금자"
        FreeFormItem(36, 2) = "굴림"
        FreeFormItem(36, 3) = 20
        FreeFormItem(36, 4) = ""
        FreeFormItem(36, 5) = ""

        FreeFormItem(37, 1) = "미수금합계"
        FreeFormItem(37, 2) = ""
        FreeFormItem(37, 3) = 14
        FreeFormItem(37, 4) = "굴림"
        FreeFormItem(37, 5) = ""

        FreeFormItem(38, 1) = "미지급금합계"
        FreeFormItem(38, 2) = ""
        FreeFormItem(38, 3) = 14
        FreeFormItem(38, 4) = "굴림"
        FreeFormItem(38, 5) = ""

        FreeFormItem(39, 1) = "미수금합계2page"
        FreeFormItem(39, 2) = ""
        FreeFormItem(39, 3) = 15
        FreeFormItem(39, 4) = "굴림"
        FreeFormItem(39, 5) = ""

        FreeFormItem(40, 1) = "미지급금합계2page"
        FreeFormItem(40, 2) = ""
        FreeFormItem(40, 3) = 15
        FreeFormItem(40, 4) = "굴림"
        FreeFormItem(40, 5) = ""

        ' Rows 41, 42 and 43 receive identical values, as do rows 44 and 45. Whichever of these
        ' slots is read yields the same caption, size 13 and picture.
        FreeFormItem(41, 1) = FPANVAT매출판매() + "미수금 계좌별 합계"
        FreeFormItem(41, 2) = ""
        FreeFormItem(41, 3) = 13
        FreeFormItem(41, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(41, 5) = ""

        FreeFormItem(42, 1) = FPANVAT매출판매() + "미수금 계좌별 합계"
        FreeFormItem(42, 2) = ""
        FreeFormItem(42, 3) = 13
        FreeFormItem(42, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(42, 5) = ""

        FreeFormItem(43, 1) = FPANVAT매출판매() + "미수금 계좌별 합계"
        FreeFormItem(43, 2) = ""
        FreeFormItem(43, 3) = 13
        FreeFormItem(43, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(43, 5) = ""

        FreeFormItem(44, 1) = "미지급금 계좌별 합계"
        FreeFormItem(44, 2) = ""
        FreeFormItem(44, 3) = 13
        FreeFormItem(44, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(44, 5) = ""

        FreeFormItem(45, 1) = "미지급금 계좌별 합계"
        FreeFormItem(45, 2) = ""
        FreeFormItem(45, 3) = 13
        FreeFormItem(45, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(45, 5) = ""

        FreeFormItem(46, 1) = FPANVAT매입구매() + "미지급금 계좌별 합계"
        FreeFormItem(46, 2) = ""
        FreeFormItem(46, 3) = 13
        FreeFormItem(46, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(46, 5) = ""

        FreeFormItem(47, 1) = "우측하단그림영업"
        FreeFormItem(47, 2) = ""
        ' Column 3 is derived from xxPICEA as its length plus one. For example, a 4-character
        ' xxPICEA gives size 5. Column 4 is the fixed prefix followed by that same value, and both
        ' are read once when the table is built.
        FreeFormItem(47, 3) = LEN(xxPICEA) + 1
        FreeFormItem(47, 4) = "头顶" + xxPICEA
        FreeFormItem(47, 5) = "1"

        FreeFormItem(48, 1) = "우측하단그림영업"
        FreeFormItem(48, 2) = ""
        ' Row 48 repeats row 47 exactly, including the derived size and the "1" flag, so the two
        ' rows always match for a given xxPICEA.
        FreeFormItem(48, 3) = LEN(xxPICEA) + 1
        FreeFormItem(48, 4) = "头顶" + xxPICEA
        FreeFormItem(48, 5) = "1"

        ' Rows 49 to 53 are five numbered partner captions with no font or picture and size 10.
        ' They differ only in the circled numeral.
        FreeFormItem(49, 1) = "①거래처"
        FreeFormItem(49, 2) = ""
        FreeFormItem(49, 3) = 10
        FreeFormItem(49, 4) = ""
        FreeFormItem(49, 5) = ""

        FreeFormItem(50, 1) = "②거래처"
        FreeFormItem(50, 2) = ""
        FreeFormItem(50, 3) = 10
        FreeFormItem(50, 4) = ""
        FreeFormItem(50, 5) = ""

        FreeFormItem(51, 1) = "③거래처"
        FreeFormItem(51, 2) = ""
        FreeFormItem(51, 3) = 10
        FreeFormItem(51, 4) = ""
        FreeFormItem(51, 5) = ""

        FreeFormItem(52, 1) = "④거래처"
        FreeFormItem(52, 2) = ""
        FreeFormItem(52, 3) = 10
        FreeFormItem(52, 4) = ""
        FreeFormItem(52, 5) = ""

        FreeFormItem(53, 1) = "⑤거래처"
        FreeFormItem(53, 2) = ""
        FreeFormItem(53, 3) = 10
        FreeFormItem(53, 4) = ""
        FreeFormItem(53, 5) = ""

        FreeFormItem(54, 1) = "수금題顶KOR"
        FreeFormItem(54, 2) = ""
        FreeFormItem(54, 3) = 14
        FreeFormItem(54, 4) = GUMPIC("题顶题顶")
        FreeFormItem(54, 5) = ""

        FreeFormItem(55, 1) = "지급계좌별잔고"
        FreeFormItem(55, 2) = ""
        FreeFormItem(55, 3) = 14
        FreeFormItem(55, 4) = GUMPIC("题顶题顶")
        FreeFormItem(55, 5) = ""

        FreeFormItem(56, 1) = "수금自바"
        FreeFormItem(56, 2) = ""
        FreeFormItem(56, 3) = 14
        FreeFormItem(56, 4) = GUMPIC("头顶头顶")
        FreeFormItem(56, 5) = ""

        ' Here the label is appended after the fixed text instead of placed before it, unlike rows
        ' 4 and 41. Rows 57 and 58 hold one shared value, and rows 59 and 60 hold another built
        ' from FPANVAT매입구매.
        FreeFormItem(57, 1) = "미수금합계" + FPANVAT매출판매()
        FreeFormItem(57, 2) = ""
        FreeFormItem(57, 3) = 14
        FreeFormItem(57, 4) = GUMPIC("头顶头顶")
        FreeFormItem(57, 5) = ""

        FreeFormItem(58, 1) = "미수금합계" + FPANVAT매출판매()
        FreeFormItem(58, 2) = ""
        FreeFormItem(58, 3) = 14
        FreeFormItem(58, 4) = GUMPIC("头顶头顶")
        FreeFormItem(58, 5) = ""

        FreeFormItem(59, 1) = "미지급금합계" + FPANVAT매입구매()
        FreeFormItem(59, 2) = ""
        FreeFormItem(59, 3) = 14
        FreeFormItem(59, 4) = GUMPIC("头顶头顶")
        FreeFormItem(59, 5) = ""

        FreeFormItem(60, 1) = "미지급금합계" + FPANVAT매입구매()
        FreeFormItem(60, 2) = ""
        FreeFormItem(60, 3) = 14
        FreeFormItem(60, 4) = GUMPIC("头顶头顶")
        FreeFormItem(60, 5) = ""

        ' Row 61 follows the rows 37 to 40 pattern: column 2 is empty and the 굴림 font name sits in
        ' column 4.
        FreeFormItem(61, 1) = "거래처"
        FreeFormItem(61, 2) = ""
        FreeFormItem(61, 3) = 8
        FreeFormItem(61, 4) = "굴림"
        FreeFormItem(61, 5) = ""

        FreeFormItem(62, 1) = "수금계좌한계"
        FreeFormItem(62, 2) = ""
        FreeFormItem(62, 3) = 14
        FreeFormItem(62, 4) = GUMPIC("头顶头顶")
        FreeFormItem(62, 5) = ""

        FreeFormItem(63, 1) = "계좌소계"
        FreeFormItem(63, 2) = ""
        FreeFormItem(63, 3) = 14
        FreeFormItem(63, 4) = GUMPIC("头顶头顶")
        FreeFormItem(63, 5) = ""

        FreeFormItem(64, 1) = "수금합계"
        FreeFormItem(64, 2) = ""
        FreeFormItem(64, 3) = 14
        FreeFormItem(64, 4) = GUMPIC("头顶头顶")
        FreeFormItem(64, 5) = ""

        FreeFormItem(65, 1) = "전체수금합계"
        FreeFormItem(65, 2) = ""
        FreeFormItem(65, 3) = 14
        FreeFormItem(65, 4) = GUMPIC("头顶头顶")
        FreeFormItem(65, 5) = ""

        ' Row 66 has an empty caption but still sets Times New Roman at size 30, so it carries
        ' formatting only.
        FreeFormItem(66, 1) = ""
        FreeFormItem(66, 2) = "Times New Roman"
        FreeFormItem(66, 3) = 30
        FreeFormItem(66, 4) = ""
        FreeFormItem(66, 5) = ""

        ' The caption joins SaName's return value with one fixed trailing character. Like the
        ' other built captions, it is fixed when the table is built.
        FreeFormItem(67, 1) = SaName("头顶头顶") + "额"
        FreeFormItem(67, 2) = ""
        FreeFormItem(67, 3) = 13
        FreeFormItem(67, 4) = GUMPIC("头顶头顶")
        FreeFormItem(67, 5) = ""

        ' Row 68 has no caption but sets the 바탕 font, a GUMPIC picture and the "1" flag.
        FreeFormItem(68, 1) = ""
        FreeFormItem(68, 2) = "바탕"
        FreeFormItem(68, 3) = 13
        FreeFormItem(68, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(68, 5) = "1"

        FreeFormItem(69, 1) = "수금할인"
        FreeFormItem(69, 2) = ""
        FreeFormItem(69, 3) = 13
        FreeFormItem(69, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(69, 5) = ""

        FreeFormItem(70, 1) = "법-"
        FreeFormItem(70, 2) = ""
        FreeFormItem(70, 3) = 7
        ' Column 4 here holds the literal string itself rather than a GUMPIC result. Rows 71, 82,
        ' 83 and 131 use the same form, so column 4 mixes raw literals and GUMPIC values.
        FreeFormItem(70, 4) = "头顶头顶头顶"
        FreeFormItem(70, 5) = ""

        FreeFormItem(71, 1) = "-자-"
        FreeFormItem(71, 2) = ""
        FreeFormItem(71, 3) = 10
        FreeFormItem(71, 4) = "头顶头顶头顶"
        FreeFormItem(71, 5) = ""

        FreeFormItem(72, 1) = "법인인감"
        FreeFormItem(72, 2) = ""
        FreeFormItem(72, 3) = 12
        FreeFormItem(72, 4) = GUMPIC("头顶头顶")
        FreeFormItem(72, 5) = ""

        FreeFormItem(73, 1) = "[세]-"
        FreeFormItem(73, 2) = ""
        FreeFormItem(73, 3) = 20
        FreeFormItem(73, 4) = ""
        FreeFormItem(73, 5) = ""

        FreeFormItem(74, 1) = "-합-"
        FreeFormItem(74, 2) = ""
        FreeFormItem(74, 3) = 20
        FreeFormItem(74, 4) = ""
        FreeFormItem(74, 5) = ""

        FreeFormItem(75, 1) = "이월잔금그림"
        FreeFormItem(75, 2) = ""
        FreeFormItem(75, 3) = 14
        FreeFormItem(75, 4) = GUMPIC("头顶头顶")
        FreeFormItem(75, 5) = ""

        FreeFormItem(76, 1) = "이행시그림"
        FreeFormItem(76, 2) = ""
        FreeFormItem(76, 3) = 14
        FreeFormItem(76, 4) = GUMPIC("头顶头顶")
        FreeFormItem(76, 5) = ""

        FreeFormItem(77, 1) = "이행총계그림"
        FreeFormItem(77, 2) = ""
        FreeFormItem(77, 3) = 14
        FreeFormItem(77, 4) = GUMPIC("头顶头顶")
        FreeFormItem(77, 5) = ""

        FreeFormItem(78, 1) = FPANVAT매출판매() + " 이월"
        FreeFormItem(78, 2) = ""
        FreeFormItem(78, 3) = 13
        FreeFormItem(78, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(78, 5) = ""

        FreeFormItem(79, 1) = FPANVAT매입구매() + " 이월"
        FreeFormItem(79, 2) = ""
        FreeFormItem(79, 3) = 13
        FreeFormItem(79, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(79, 5) = ""

        FreeFormItem(80, 1) = "전월이월총계그림"
        FreeFormItem(80, 2) = ""
        FreeFormItem(80, 3) = 13
        FreeFormItem(80, 4) = GUMPIC("头顶头顶")
        FreeFormItem(80, 5) = ""

        FreeFormItem(81, 1) = "월수금총계그림"
        FreeFormItem(81, 2) = ""
        FreeFormItem(81, 3) = 13
        FreeFormItem(81, 4) = GUMPIC("头顶头顶")
        FreeFormItem(81, 5) = ""

        FreeFormItem(82, 1) = "대총계그림"
        FreeFormItem(82, 2) = ""
        FreeFormItem(82, 3) = 13
        FreeFormItem(82, 4) = "头顶头顶"
        FreeFormItem(82, 5) = ""

        FreeFormItem(83, 1) = ""
        FreeFormItem(83, 2) = ""
        FreeFormItem(83, 3) = 13
        FreeFormItem(83, 4) = "头顶头顶"
        FreeFormItem(83, 5) = ""

        FreeFormItem(84, 1) = FPANVAT매입구매() + "지급题顶题顶"
        FreeFormItem(84, 2) = ""
        FreeFormItem(84, 3) = 13
        FreeFormItem(84, 4) = GUMPIC("题顶题顶")
        FreeFormItem(84, 5) = ""

        FreeFormItem(85, 1) = FPANVAT매출판매() + "수금题顶题顶"
        FreeFormItem(85, 2) = ""
        FreeFormItem(85, 3) = 13
        FreeFormItem(85, 4) = GUMPIC("题顶题顶")
        FreeFormItem(85, 5) = ""

        FreeFormItem(86, 1) = FPANVAT매입구매() + "지급题顶题顶"
        FreeFormItem(86, 2) = ""
        FreeFormItem(86, 3) = 13
        FreeFormItem(86, 4) = GUMPIC("题顶题顶")
        FreeFormItem(86, 5) = ""

        ' Row 87 uses size 5, the same small size as row 1, and sets no font or picture.
        FreeFormItem(87, 1) = "◆지급 거래처별내역"
        FreeFormItem(87, 2) = ""
        FreeFormItem(87, 3) = 5
        FreeFormItem(87, 4) = ""
        FreeFormItem(87, 5) = ""

        FreeFormItem(88, 1) = "거래처별 지급题顶题顶"
        FreeFormItem(88, 2) = ""
        FreeFormItem(88, 3) = 14
        FreeFormItem(88, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(88, 5) = ""

        FreeFormItem(89, 1) = "거래처별 지급이월题顶题顶"
        FreeFormItem(89, 2) = ""
        FreeFormItem(89, 3) = 14
        FreeFormItem(89, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(89, 5) = ""

        FreeFormItem(90, 1) = "거래처별 지급합계题顶题顶"
        FreeFormItem(90, 2) = ""
        FreeFormItem(90, 3) = 14
        FreeFormItem(90, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(90, 5) = ""

        FreeFormItem(91, 1) = "지급내역题顶题顶"
        FreeFormItem(91, 2) = ""
        FreeFormItem(91, 3) = 13
        FreeFormItem(91, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(91, 5) = ""

        FreeFormItem(92, 1) = "거래처별 수금내역"
        FreeFormItem(92, 2) = ""
        FreeFormItem(92, 3) = 13
        FreeFormItem(92, 4) = GUMPIC("头顶头顶")
        FreeFormItem(92, 5) = ""

        ' Rows 93 and 94 are identical 굴림 headings at size 10.
        FreeFormItem(93, 1) = "거래처별 합계"
        FreeFormItem(93, 2) = "굴림"
        FreeFormItem(93, 3) = 10
        FreeFormItem(93, 4) = ""
        FreeFormItem(93, 5) = ""

        FreeFormItem(94, 1) = "거래처별 합계"
        FreeFormItem(94, 2) = "굴림"
        FreeFormItem(94, 3) = 10
        FreeFormItem(94, 4) = ""
        FreeFormItem(94, 5) = ""

        ' Rows 95 to 98 are identical: no caption, size 0, a GUMPIC picture and the "1" flag. Any
        ' code that divides or scales by column 3 must allow for 0 here and in rows 105 and 106.
        FreeFormItem(95, 1) = ""
        FreeFormItem(95, 2) = ""
        FreeFormItem(95, 3) = 0
        FreeFormItem(95, 4) = GUMPIC("头顶头顶")
        FreeFormItem(95, 5) = "1"

        FreeFormItem(96, 1) = ""
        FreeFormItem(96, 2) = ""
        FreeFormItem(96, 3) = 0
        FreeFormItem(96, 4) = GUMPIC("头顶头顶")
        FreeFormItem(96, 5) = "1"

        FreeFormItem(97, 1) = ""
        FreeFormItem(97, 2) = ""
        FreeFormItem(97, 3) = 0
        FreeFormItem(97, 4) = GUMPIC("头顶头顶")
        FreeFormItem(97, 5) = "1"

        FreeFormItem(98, 1) = ""
        FreeFormItem(98, 2) = ""
        FreeFormItem(98, 3) = 0
        FreeFormItem(98, 4) = GUMPIC("头顶头顶")
        FreeFormItem(98, 5) = "1"

        FreeFormItem(99, 1) = "灯座军"
        FreeFormItem(99, 2) = ""
        FreeFormItem(99, 3) = 10
        FreeFormItem(99, 4) = ""
        FreeFormItem(99, 5) = ""

        ' Rows 100 to 103 each pair a 적요 variant with a plain variant for both label functions.
        ' Their GUMPIC arguments differ from those used everywhere else in the table.
        FreeFormItem(100, 1) = "적요" + FPANVAT매출판매() + "대장题顶题顶"
        FreeFormItem(100, 2) = ""
        FreeFormItem(100, 3) = 14
        FreeFormItem(100, 4) = GUMPIC("－科")
        FreeFormItem(100, 5) = ""

        FreeFormItem(101, 1) = FPANVAT매출판매() + "대장题顶题顶"
        FreeFormItem(101, 2) = ""
        FreeFormItem(101, 3) = 14
        FreeFormItem(101, 4) = GUMPIC("科")
        FreeFormItem(101, 5) = ""

        FreeFormItem(102, 1) = "적요" + FPANVAT매입구매() + "대장题顶题顶"
        FreeFormItem(102, 2) = ""
        FreeFormItem(102, 3) = 14
        FreeFormItem(102, 4) = GUMPIC("－科")
        FreeFormItem(102, 5) = ""

        FreeFormItem(103, 1) = FPANVAT매입구매() + "대장题顶题顶"
        FreeFormItem(103, 2) = ""
        FreeFormItem(103, 3) = 14
        FreeFormItem(103, 4) = GUMPIC("科")
        FreeFormItem(103, 5) = ""

        FreeFormItem(104, 1) = "수금내역题顶题顶"
        FreeFormItem(104, 2) = ""
        FreeFormItem(104, 3) = 13
        FreeFormItem(104, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(104, 5) = ""

        FreeFormItem(105, 1) = "지급수금이월题顶题顶"
        FreeFormItem(105, 2) = ""
        ' Rows 105 and 106 have a caption and a picture but size 0.
        FreeFormItem(105, 3) = 0
        FreeFormItem(105, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(105, 5) = ""

        FreeFormItem(106, 1) = "지급수금합계题顶题顶"
        FreeFormItem(106, 2) = ""
        FreeFormItem(106, 3) = 0
        FreeFormItem(106, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(106, 5) = ""

        ' Row 107 has no caption and only sets 굴림 at size 10.
        FreeFormItem(107, 1) = ""
        FreeFormItem(107, 2) = "굴림"
        FreeFormItem(107, 3) = 10
        FreeFormItem(107, 4) = ""
        FreeFormItem(107, 5) = ""

        ' Rows 108 to 110 share one caption and picture, and rows 111 to 113 repeat the pattern
        ' with the FPANVAT매입구매 label.
        FreeFormItem(108, 1) = FPANVAT매출판매() + "题顶题顶"
        FreeFormItem(108, 2) = ""
        FreeFormItem(108, 3) = 14
        FreeFormItem(108, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(108, 5) = ""

        FreeFormItem(109, 1) = FPANVAT매출판매() + "题顶题顶"
        FreeFormItem(109, 2) = ""
        FreeFormItem(109, 3) = 14
        FreeFormItem(109, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(109, 5) = ""

        FreeFormItem(110, 1) = FPANVAT매출판매() + "题顶题顶"
        FreeFormItem(110, 2) = ""
        FreeFormItem(110, 3) = 14
        FreeFormItem(110, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(110, 5) = ""

        FreeFormItem(111, 1) = FPANVAT매입구매() + "题顶题顶"
        FreeFormItem(111, 2) = ""
        FreeFormItem(111, 3) = 14
        FreeFormItem(111, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(111, 5) = ""

        FreeFormItem(112, 1) = FPANVAT매입구매() + "题顶题顶"
        FreeFormItem(112, 2) = ""
        FreeFormItem(112, 3) = 14
        FreeFormItem(112, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(112, 5) = ""

        FreeFormItem(113, 1) = FPANVAT매입구매() + "题顶题顶"
        FreeFormItem(113, 2) = ""
        FreeFormItem(113, 3) = 14
        FreeFormItem(113, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(113, 5) = ""

        FreeFormItem(114, 1) = "거래처별 대장题顶题顶"
        FreeFormItem(114, 2) = ""
        FreeFormItem(114, 3) = 13
        FreeFormItem(114, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(114, 5) = ""

        FreeFormItem(115, 1) = "거래처题顶"
        FreeFormItem(115, 2) = "굴림"
        FreeFormItem(115, 3) = 12
        FreeFormItem(115, 4) = ""
        FreeFormItem(115, 5) = ""

        ' Rows 116 to 123 are per-bank captions. Rows 116 to 121 use 굴림 with a picture, row 122
        ' has no font, and row 123 has neither font nor picture. Rows 118 and 119 carry the same
        ' caption as row 116.
        FreeFormItem(116, 1) = "A은행题顶题顶"
        FreeFormItem(116, 2) = "굴림"
        FreeFormItem(116, 3) = 13
        FreeFormItem(116, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(116, 5) = ""

        FreeFormItem(117, 1) = "B은행题顶题顶"
        FreeFormItem(117, 2) = "굴림"
        FreeFormItem(117, 3) = 13
        FreeFormItem(117, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(117, 5) = ""

        FreeFormItem(118, 1) = "A은행题顶题顶"
        FreeFormItem(118, 2) = "굴림"
        FreeFormItem(118, 3) = 13
        FreeFormItem(118, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(118, 5) = ""

        FreeFormItem(119, 1) = "A은행题顶题顶"
        FreeFormItem(119, 2) = "굴림"
        FreeFormItem(119, 3) = 13
        FreeFormItem(119, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(119, 5) = ""

        FreeFormItem(120, 1) = "C은행题顶题顶"
        FreeFormItem(120, 2) = "굴림"
        FreeFormItem(120, 3) = 13
        FreeFormItem(120, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(120, 5) = ""

        FreeFormItem(121, 1) = "D은행题顶题顶"
        FreeFormItem(121, 2) = "굴림"
        FreeFormItem(121, 3) = 13
        FreeFormItem(121, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(121, 5) = ""

        FreeFormItem(122, 1) = "E은행题顶题顶"
        FreeFormItem(122, 2) = ""
        FreeFormItem(122, 3) = 13
        FreeFormItem(122, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(122, 5) = ""

        FreeFormItem(123, 1) = "F은행题顶题顶"
        FreeFormItem(123, 2) = ""
        FreeFormItem(123, 3) = 13
        FreeFormItem(123, 4) = ""
        FreeFormItem(123, 5) = ""

        ' Rows 124 to 129 come in 담당 and 직급 pairs at size 8. Rows 124 and 126 set 굴림 in column 2,
        ' and rows 127 and 128 put a GUMPIC picture in column 4 instead. Rows 125 and 129 have no
        ' caption and hold 굴림 in column 4.
        FreeFormItem(124, 1) = "담당"
        FreeFormItem(124, 2) = "굴림"
        FreeFormItem(124, 3) = 8
        FreeFormItem(124, 4) = ""
        FreeFormItem(124, 5) = ""

        FreeFormItem(125, 1) = ""
        FreeFormItem(125, 2) = ""
        FreeFormItem(125, 3) = 8
        FreeFormItem(125, 4) = "굴림"
        FreeFormItem(125, 5) = ""


        FreeFormItem(126, 1) = "직급"
        FreeFormItem(126, 2) = "굴림"
        FreeFormItem(126, 3) = 8
        FreeFormItem(126, 4) = ""
        FreeFormItem(126, 5) = ""

        FreeFormItem(127, 1) = "담당"
        FreeFormItem(127, 2) = ""
        FreeFormItem(127, 3) = 8
        FreeFormItem(127, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(127, 5) = ""

        FreeFormItem(128, 1) = "직급"
        FreeFormItem(128, 2) = ""
        FreeFormItem(128, 3) = 8
        FreeFormItem(128, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(128, 5) = ""

        FreeFormItem(129, 1) = ""
        FreeFormItem(129, 2) = ""
        FreeFormItem(129, 3) = 8
        FreeFormItem(129, 4) = "굴림"
        FreeFormItem(129, 5) = ""

        FreeFormItem(130, 1) = "题顶题顶"
        FreeFormItem(130, 2) = ""
        FreeFormItem(130, 3) = 13
        FreeFormItem(130, 4) = GUMPIC("头顶头顶")
        FreeFormItem(130, 5) = ""

        ' Row 131 stores a literal in column 4 instead of a GUMPIC result, unlike its neighbours
        ' 130, 132 and 133.
        FreeFormItem(131, 1) = "미지급금题顶题顶"
        FreeFormItem(131, 2) = ""
        FreeFormItem(131, 3) = 13
        FreeFormItem(131, 4) = "题顶题顶"
        FreeFormItem(131, 5) = ""

        FreeFormItem(132, 1) = "题顶题顶题顶"
        FreeFormItem(132, 2) = ""
        FreeFormItem(132, 3) = 13
        FreeFormItem(132, 4) = GUMPIC("头顶头顶")
        FreeFormItem(132, 5) = ""

        FreeFormItem(133, 1) = "合计题顶题顶题顶"
        FreeFormItem(133, 2) = ""
        FreeFormItem(133, 3) = 13
        FreeFormItem(133, 4) = GUMPIC("头顶头顶")
        FreeFormItem(133, 5) = ""

        ' Row 134 is the last index the ReDim allows. Any further row needs the first bound raised
        ' above 134 first.
        FreeFormItem(134, 1) = "法-"
        FreeFormItem(134, 2) = ""
        FreeFormItem(134, 3) = 13
        FreeFormItem(134, 4) = GUMPIC("头顶头顶头顶")
        FreeFormItem(134, 5) = ""

        If config.svFPANVAT = 2 Then

        End If

        ' Assigning to the function name sets the value the Function returns on exit. Nothing
        ' before this point exits early, so every row is written on each call whatever nForm is.
        F002_미수미지급현황 = FreeFormItem

    End Function


  End Module
