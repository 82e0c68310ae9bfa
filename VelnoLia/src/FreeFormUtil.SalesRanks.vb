Option Strict Off
Option Explicit On

Partial Module FreeFormUtil

    '33) 세금계산서등록화면
    Function F043_세금계산서등록화면()

        ' The layout is a two-dimensional Object array. With no declared return type and Option
        ' Strict Off, the function returns it as Object, so callers use it late-bound.
        Dim d(,) As Object

        ' Upper bounds are inclusive, so ReDim d(57, 4) makes 58 rows by 5 columns. Row 0 holds
        ' the layout name and rows 1 to 57 hold report columns; column 0 of those rows and columns
        ' 1 to 4 of row 0 stay Nothing.
        ReDim d(57, 4)

        ' Row 0 stores the function's own name, so the returned array carries a tag saying which
        ' layout it is.
        d(0, 0) = "F043_세금계산서등록화면"

        ' Each row sets column 1 to the caption, column 2 to an empty sub-caption, column 3 to the
        ' width and column 4 to a format constant or an empty string. Adding up column 3 over rows
        ' 1 to 57 gives 5+20+22+14+13+8+45+… = 616 width units for this layout.
        d(1, 1) = "순번" : d(1, 2) = "" : d(1, 3) = 5 : d(1, 4) = ""
        d(2, 1) = "년도" : d(2, 2) = "" : d(2, 3) = 20 : d(2, 4) = ""
        d(3, 1) = "세금계산서번호" : d(3, 2) = "" : d(3, 3) = 22 : d(3, 4) = ""
        d(4, 1) = "세금계산서일자" : d(4, 2) = "" : d(4, 3) = 14 : d(4, 4) = ""
        d(5, 1) = "등록일자" : d(5, 2) = "" : d(5, 3) = 13 : d(5, 4) = ""
        d(6, 1) = "구분" : d(6, 2) = "" : d(6, 3) = 8 : d(6, 4) = ""
        d(7, 1) = "거래처명" : d(7, 2) = "" : d(7, 3) = 45 : d(7, 4) = ""
        d(8, 1) = "품목명" : d(8, 2) = "" : d(8, 3) = 6 : d(8, 4) = ""
        d(9, 1) = "수량" : d(9, 2) = "" : d(9, 3) = 6 : d(9, 4) = ""
        d(10, 1) = "단가(A)" : d(10, 2) = "" : d(10, 3) = 6 : d(10, 4) = ""
        ' Rows 11 to 13 and a few rows from 25 onward take a format constant in column 4; every
        ' other row gets an empty string there.
        d(11, 1) = "금액(E=A*D)" : d(11, 2) = "" : d(11, 3) = 8 : d(11, 4) = xxPICGUM
        d(12, 1) = "부가세(F=E*10%)" : d(12, 2) = "" : d(12, 3) = 8 : d(12, 4) = xxPICGUM
        d(13, 1) = "총계(G=E+F)" : d(13, 2) = "" : d(13, 3) = 8 : d(13, 4) = xxPICGUM
        d(14, 1) = "임시번호" : d(14, 2) = "" : d(14, 3) = 10 : d(14, 4) = ""
        d(15, 1) = "수금번호" : d(15, 2) = "" : d(15, 3) = 8 : d(15, 4) = ""
        d(16, 1) = "수금일자" : d(16, 2) = "" : d(16, 3) = 8 : d(16, 4) = ""
        d(17, 1) = "수금액" : d(17, 2) = "" : d(17, 3) = 8 : d(17, 4) = ""
        d(18, 1) = "미수금" : d(18, 2) = "" : d(18, 3) = 8 : d(18, 4) = ""
        d(19, 1) = "은행계좌명" : d(19, 2) = "" : d(19, 3) = 18 : d(19, 4) = ""
        d(20, 1) = "어음" : d(20, 2) = "" : d(20, 3) = 12 : d(20, 4) = ""
        d(21, 1) = "현금" : d(21, 2) = "" : d(21, 3) = 12 : d(21, 4) = ""
        d(22, 1) = "QR코드" : d(22, 2) = "" : d(22, 3) = 13 : d(22, 4) = ""
        ' Rows 23 to 54 repeat the same captions, so a caption does not pick out a single row;
        ' only the index tells them apart. All of these rows are 10 units wide.
        d(23, 1) = "현재고(거래처,창고별)-기간후한" : d(23, 2) = "" : d(23, 3) = 10 : d(23, 4) = ""
        d(24, 1) = "현재고(거래처,창고별)-기간후한" : d(24, 2) = "" : d(24, 3) = 10 : d(24, 4) = ""
        d(25, 1) = "현재고-기간후단" : d(25, 2) = "" : d(25, 3) = 10 : d(25, 4) = xxPICGUM
        d(26, 1) = "현재고-기간후단" : d(26, 2) = "" : d(26, 3) = 10 : d(26, 4) = xxPICGUM
        d(27, 1) = "현재고-기간후단" : d(27, 2) = "" : d(27, 3) = 10 : d(27, 4) = xxPICGUM
        d(28, 1) = "현재고-기간후단" : d(28, 2) = "" : d(28, 3) = 10 : d(28, 4) = xxPICGUM
        d(29, 1) = "현재고-기간후단" : d(29, 2) = "" : d(29, 3) = 10 : d(29, 4) = ""
        d(30, 1) = "현재고-기간후단" : d(30, 2) = "" : d(30, 3) = 10 : d(30, 4) = ""
        d(31, 1) = "현재고-기간후단" : d(31, 2) = "" : d(31, 3) = 10 : d(31, 4) = ""
        d(32, 1) = "현재고-기간후단" : d(32, 2) = "" : d(32, 3) = 10 : d(32, 4) = ""
        d(33, 1) = "현재고-기간후단" : d(33, 2) = "" : d(33, 3) = 10 : d(33, 4) = xxPICEA
        d(34, 1) = "현재고-기간후단" : d(34, 2) = "" : d(34, 3) = 10 : d(34, 4) = xxPICPR
        d(35, 1) = "현재고-기간후단" : d(35, 2) = "" : d(35, 3) = 10 : d(35, 4) = xxPICGUM
        d(36, 1) = "현재고-기간후단" : d(36, 2) = "" : d(36, 3) = 10 : d(36, 4) = xxPICGUM
        d(37, 1) = "현재고-기간후단" : d(37, 2) = "" : d(37, 3) = 10 : d(37, 4) = ""
        d(38, 1) = "현재고-기간후단" : d(38, 2) = "" : d(38, 3) = 10 : d(38, 4) = ""
        d(39, 1) = "현재고-기간후단" : d(39, 2) = "" : d(39, 3) = 10 : d(39, 4) = ""
        d(40, 1) = "현재고-기간후단" : d(40, 2) = "" : d(40, 3) = 10 : d(40, 4) = ""
        d(41, 1) = "현재고-기간후단" : d(41, 2) = "" : d(41, 3) = 10 : d(41, 4) = ""
        d(42, 1) = "현재고-기간후단" : d(42, 2) = "" : d(42, 3) = 10 : d(42, 4) = ""
        d(43, 1) = "현재고-기간후단" : d(43, 2) = "" : d(43, 3) = 10 : d(43, 4) = ""
        d(44, 1) = "현재고-기간후단" : d(44, 2) = "" : d(44, 3) = 10 : d(44, 4) = ""
        d(45, 1) = "현재고-기간후단" : d(45, 2) = "" : d(45, 3) = 10 : d(45, 4) = ""
        d(46, 1) = "현재고-기간후단" : d(46, 2) = "" : d(46, 3) = 10 : d(46, 4) = ""
        d(47, 1) = "현재고-기간후단" : d(47, 2) = "" : d(47, 3) = 10 : d(47, 4) = ""
        d(48, 1) = "현재고-기간후단" : d(48, 2) = "" : d(48, 3) = 10 : d(48, 4) = ""
        d(49, 1) = "현재고-기간후단" : d(49, 2) = "" : d(49, 3) = 10 : d(49, 4) = ""
        d(50, 1) = "현재고-기간후단" : d(50, 2) = "" : d(50, 3) = 10 : d(50, 4) = ""
        d(51, 1) = "현재고-기간후단" : d(51, 2) = "" : d(51, 3) = 10 : d(51, 4) = ""
        d(52, 1) = "현재고-기간후단" : d(52, 2) = "" : d(52, 3) = 10 : d(52, 4) = ""
        d(53, 1) = "현재고-기간후단" : d(53, 2) = "" : d(53, 3) = 10 : d(53, 4) = ""
        d(54, 1) = "현재고-기간후단" : d(54, 2) = "" : d(54, 3) = 10 : d(54, 4) = ""
        ' The last three rows end the layout at index 57, the ReDim bound. Adding a row means
        ' raising that bound first, or the assignment throws IndexOutOfRangeException.
        d(55, 1) = "전잔고" : d(55, 2) = "" : d(55, 3) = 10 : d(55, 4) = ""
        d(56, 1) = "총잔고" : d(56, 2) = "" : d(56, 3) = 10 : d(56, 4) = ""
        d(57, 1) = "총거래잔고" : d(57, 2) = "" : d(57, 3) = 10 : d(57, 4) = ""

        ' Assigning to the function name sets the return value. Arrays are reference types, so the
        ' caller receives this same array.
        F043_세금계산서등록화면 = d

    End Function

    '34) 거래처매출순위표
    Function F044_거래처매출순위표()

        Dim d(,) As Object

        ' ReDim d(21, 4) gives 22 rows by 5 columns: row 0 for the tag and rows 1 to 21 for
        ' columns. Their widths add up to 276 units.
        ReDim d(21, 4)

        d(0, 0) = "F044_거래처매출순위표"

        ' Rows 1 to 6 repeat the first six captions and widths of F043. Here, though, the columns
        ' of a row vary in what they hold; in row 1, column 2 repeats the caption.
        d(1, 1) = "순번" : d(1, 2) = "순번" : d(1, 3) = 5 : d(1, 4) = ""
        d(2, 1) = "년도" : d(2, 2) = "" : d(2, 3) = 20 : d(2, 4) = ""
        d(3, 1) = "세금계산서번호" : d(3, 2) = "" : d(3, 3) = 22 : d(3, 4) = ""
        d(4, 1) = "세금계산서일자" : d(4, 2) = "" : d(4, 3) = 14 : d(4, 4) = ""
        d(5, 1) = "등록일자" : d(5, 2) = "" : d(5, 3) = 13 : d(5, 4) = ""
        d(6, 1) = "구분" : d(6, 2) = "" : d(6, 3) = 8 : d(6, 4) = ""
        ' In rows 7 to 9, column 2 holds a format constant and column 4 repeats the caption. Row
        ' 10 repeats its caption in column 4 but leaves column 2 empty.
        d(7, 1) = "거래처명" : d(7, 2) = xxPICEA : d(7, 3) = 45 : d(7, 4) = "거래처명"
        d(8, 1) = "수량" : d(8, 2) = xxPICGUM : d(8, 3) = 6 : d(8, 4) = "수량"
        d(9, 1) = "단가(A)" : d(9, 2) = xxPICGUM : d(9, 3) = 6 : d(9, 4) = "단가(A)"
        d(10, 1) = "금액(E=A*D)" : d(10, 2) = "" : d(10, 3) = 6 : d(10, 4) = "금액(E=A*D)"
        d(11, 1) = "부가세(F=E*10%)" : d(11, 2) = "" : d(11, 3) = 6 : d(11, 4) = ""
        d(12, 1) = "총계(G=E+F)" : d(12, 2) = "" : d(12, 3) = 8 : d(12, 4) = ""
        d(13, 1) = "임시번호" : d(13, 2) = "" : d(13, 3) = 13 : d(13, 4) = ""
        d(14, 1) = "수금번호" : d(14, 2) = "" : d(14, 3) = 13 : d(14, 4) = ""
        d(15, 1) = "수금일자" : d(15, 2) = "" : d(15, 3) = 13 : d(15, 4) = ""
        d(16, 1) = "수금액" : d(16, 2) = "" : d(16, 3) = 13 : d(16, 4) = ""
        d(17, 1) = "미수금" : d(17, 2) = "" : d(17, 3) = 13 : d(17, 4) = ""
        d(18, 1) = "은행계좌명" : d(18, 2) = "" : d(18, 3) = 13 : d(18, 4) = ""
        ' Rows 18 and 19 have the same caption and width; they differ only in that row 19 repeats
        ' the caption in column 2.
        d(19, 1) = "은행계좌명" : d(19, 2) = "은행계좌명" : d(19, 3) = 13 : d(19, 4) = ""
        d(20, 1) = "어음" : d(20, 2) = "" : d(20, 3) = 13 : d(20, 4) = ""
        d(21, 1) = "현금" : d(21, 2) = "" : d(21, 3) = 13 : d(21, 4) = ""

        ' The function returns the 22-row array with row 0 tagged by its own name.
        F044_거래처매출순위표 = d

    End Function

    '35)품목매출순위표
    Function F045_품목매출순위표()

        Dim d(,) As Object

        ' ReDim d(22, 4) gives 23 rows by 5 columns. Rows 1 to 22 add up to 294 width units.
        ReDim d(22, 4)

        d(0, 0) = "F045_품목매출순위표"

        ' Rows 1 to 5 match the other two layouts. From row 6 on, column 2 mostly holds a format
        ' constant. From row 7 on, the captions are numbered items, repeated in column 4 on most
        ' rows.
        d(1, 1) = "순번" : d(1, 2) = "" : d(1, 3) = 5 : d(1, 4) = ""
        d(2, 1) = "년도" : d(2, 2) = "" : d(2, 3) = 20 : d(2, 4) = ""
        d(3, 1) = "세금계산서번호" : d(3, 2) = "" : d(3, 3) = 22 : d(3, 4) = ""
        d(4, 1) = "세금계산서일자" : d(4, 2) = "" : d(4, 3) = 14 : d(4, 4) = ""
        d(5, 1) = "등록일자" : d(5, 2) = "" : d(5, 3) = 13 : d(5, 4) = ""
        d(6, 1) = "구분" : d(6, 2) = xxPICPR : d(6, 3) = 8 : d(6, 4) = ""
        d(7, 1) = "항목7" : d(7, 2) = xxPICGUM : d(7, 3) = 45 : d(7, 4) = "항목7"
        d(8, 1) = "항목8" : d(8, 2) = xxPICGUM : d(8, 3) = 6 : d(8, 4) = "항목8"
        d(9, 1) = "항목9" : d(9, 2) = xxPICGUM : d(9, 3) = 6 : d(9, 4) = "항목9"
        d(10, 1) = "항목10" : d(10, 2) = xxPICGUM : d(10, 3) = 6 : d(10, 4) = "항목10"
        d(11, 1) = "항목11" : d(11, 2) = "항목11" : d(11, 3) = 8 : d(11, 4) = ""
        d(12, 1) = "항목12" : d(12, 2) = xxPICEA : d(12, 3) = 8 : d(12, 4) = "항목12"
        d(13, 1) = "항목13" : d(13, 2) = xxPICEA : d(13, 3) = 8 : d(13, 4) = "항목13"
        d(14, 1) = "항목14" : d(14, 2) = xxPICEA : d(14, 3) = 10 : d(14, 4) = "항목14"
        d(15, 1) = "항목15" : d(15, 2) = xxPICEA : d(15, 3) = 8 : d(15, 4) = "항목15"
        d(16, 1) = "항목16" : d(16, 2) = "" : d(16, 3) = 22 : d(16, 4) = ""
        ' Rows 17 to 20 share the same column-2 constant and the same width of 8.
        d(17, 1) = "항목17" : d(17, 2) = xxPIC박스 : d(17, 3) = 8 : d(17, 4) = "항목17"
        d(18, 1) = "항목18" : d(18, 2) = xxPIC박스 : d(18, 3) = 8 : d(18, 4) = "항목18"
        d(19, 1) = "항목19" : d(19, 2) = xxPIC박스 : d(19, 3) = 8 : d(19, 4) = "항목19"
        d(20, 1) = "항목20" : d(20, 2) = xxPIC박스 : d(20, 3) = 8 : d(20, 4) = "항목20"
        ' Row 21 and row 7 are the only 45-unit columns in this layout, each far wider than its
        ' neighbours.
        d(21, 1) = "항목21" : d(21, 2) = xxPICVAT : d(21, 3) = 45 : d(21, 4) = "항목21"
        d(22, 1) = "항목22" : d(22, 2) = xxPICPR : d(22, 3) = 8 : d(22, 4) = ""

        ' The function returns the 23-row array with row 0 tagged by its own name.
        F045_품목매출순위표 = d

    End Function

End Module
