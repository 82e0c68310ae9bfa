Partial Module FreeFormUtil

	''' <summary>
	''' Builds the column layout for two free-form reports, each returned as a new two-dimensional
	''' Object array on every call. Cell (0,0) holds the report title. Each later row r describes
	''' one report column: (r,1) is the caption, (r,2) the display format, (r,3) the width and (r,4)
	''' the secondary caption, while (r,0) stays Nothing. The two functions share no state, so they
	''' can be called in any order. No return type is declared, so they return Object, and callers
	''' must cast the result to Object(,) before indexing it.
	''' </summary>
	Public Function F046_품목별거래원장()

		Dim myarray(,) As Object

		' The bounds 38 and 4 give indices 0–38 by 0–4, so there are 39 rows: the title row plus
		' 38 column definitions. A new column needs a larger first bound, or its assignment throws
		' IndexOutOfRangeException.
		ReDim myarray(38, 4)
		' Only (0,0) is set in row 0, so (0,1) to (0,4) stay Nothing and a loop over column
		' definitions has to start at row 1.
		myarray(0, 0) = "품목별거래원장"

		' Rows 1–4 are text columns with an empty format string, unlike the amount rows from row 5
		' on, which carry an xxPIC value.
		myarray(1, 1) = "년월"
		myarray(1, 2) = ""
		myarray(1, 3) = 5
		myarray(1, 4) = ""

		myarray(2, 1) = "품목코드"
		myarray(2, 2) = ""
		myarray(2, 3) = 20
		myarray(2, 4) = ""

		myarray(3, 1) = "품목명"
		myarray(3, 2) = ""
		myarray(3, 3) = 22
		myarray(3, 4) = ""

		myarray(4, 1) = "규격"
		myarray(4, 2) = ""
		myarray(4, 3) = 14
		myarray(4, 4) = ""

		myarray(5, 1) = "CCTV품목생산실적"
		' Row 5 takes xxPICPR, rows 6–17 share xxPICEA and row 18 takes xxPICGUM, so changing one
		' of these values changes every row that reads it.
		myarray(5, 2) = xxPICPR
		myarray(5, 3) = 13
		myarray(5, 4) = ""

		myarray(6, 1) = "전월택금"
		myarray(6, 2) = xxPICEA
		myarray(6, 3) = 8
		' From row 6 on, the fourth cell pairs a second caption with the first. For example, row 7
		' pairs 생산실적금액 with 생산실적수량.
		myarray(6, 4) = "전월금액"

		myarray(7, 1) = "생산실적금액"
		myarray(7, 2) = xxPICEA
		' Width 45 is the largest in this table, against 8 for most amount columns.
		myarray(7, 3) = 45
		myarray(7, 4) = "생산실적수량"

		myarray(8, 1) = "내수출고금액"
		myarray(8, 2) = xxPICEA
		myarray(8, 3) = 8
		myarray(8, 4) = "내수출고수량"

		myarray(9, 1) = "수출출고택금"
		myarray(9, 2) = xxPICEA
		myarray(9, 3) = 8
		myarray(9, 4) = "수출출고수량"

		myarray(10, 1) = "투입가공금액"
		myarray(10, 2) = xxPICEA
		myarray(10, 3) = 8
		myarray(10, 4) = "투입가공수량"

		myarray(11, 1) = "입고반품금액"
		myarray(11, 2) = xxPICEA
		myarray(11, 3) = 10
		myarray(11, 4) = "입고반품수량"

		myarray(12, 1) = "재고조정금액"
		myarray(12, 2) = xxPICEA
		myarray(12, 3) = 6
		myarray(12, 4) = "재고조정수량"

		myarray(13, 1) = "이관금액"
		myarray(13, 2) = xxPICEA
		myarray(13, 3) = 6
		myarray(13, 4) = "이관수량"

		myarray(14, 1) = "유담금액"
		myarray(14, 2) = xxPICEA
		myarray(14, 3) = 6
		myarray(14, 4) = "유담수량"

		myarray(15, 1) = "타계금액"
		myarray(15, 2) = xxPICEA
		myarray(15, 3) = 8
		myarray(15, 4) = "타계수량"

		myarray(16, 1) = "공장입고금액"
		myarray(16, 2) = xxPICEA
		myarray(16, 3) = 8
		myarray(16, 4) = "공장입고수량"

		myarray(17, 1) = "재공입고금액"
		myarray(17, 2) = xxPICEA
		myarray(17, 3) = 8
		myarray(17, 4) = "재공입고수량"

		myarray(18, 1) = "외주입고금액"
		myarray(18, 2) = xxPICGUM
		myarray(18, 3) = 8
		myarray(18, 4) = "외주입고수량"

		' This caption is whatever SaName returns at call time rather than a literal, so its text
		' depends on that call. Its format and secondary caption are empty.
		myarray(19, 1) = SaName("금형처리출고")
		myarray(19, 2) = ""
		myarray(19, 3) = 8
		myarray(19, 4) = ""


		myarray(20, 1) = "재공출고금액"
		myarray(20, 2) = xxPICEA
		myarray(20, 3) = 8
		' In rows 20–22 the secondary caption is a single space rather than an empty string, so a
		' test for an empty string treats these rows as having one.
		myarray(20, 4) = " "

		myarray(21, 1) = "양산출고금액"
		myarray(21, 2) = xxPICEA
		myarray(21, 3) = 8
		myarray(21, 4) = " "

		myarray(22, 1) = "거래처대여출고금액"
		myarray(22, 2) = xxPICEA
		myarray(22, 3) = 8
		myarray(22, 4) = " "

		myarray(23, 1) = "기타출고금액"
		myarray(23, 2) = xxPICEA
		myarray(23, 3) = 8
		myarray(23, 4) = ""


		myarray(24, 1) = "내수비중"
		myarray(24, 2) = xxPICEA
		myarray(24, 3) = 8
		myarray(24, 4) = "내수1"

		myarray(25, 1) = "매출금액"
		myarray(25, 2) = xxPICEA
		myarray(25, 3) = 8
		myarray(25, 4) = ""


		' Rows 26–38 are 예비 placeholder columns with no format and width 22. A new column can take
		' one of these rows without resizing the array.
		myarray(26, 1) = "예비1"
		myarray(26, 2) = ""
		myarray(26, 3) = 22
		myarray(26, 4) = ""

		myarray(27, 1) = "예비2"
		myarray(27, 2) = ""
		myarray(27, 3) = 22
		myarray(27, 4) = ""

		myarray(28, 1) = "예비3"
		myarray(28, 2) = ""
		myarray(28, 3) = 22
		myarray(28, 4) = ""

		myarray(29, 1) = "예비4"
		myarray(29, 2) = ""
		myarray(29, 3) = 22
		myarray(29, 4) = ""

		myarray(30, 1) = "예비5"
		myarray(30, 2) = ""
		myarray(30, 3) = 22
		myarray(30, 4) = ""

		myarray(31, 1) = "예비6"
		myarray(31, 2) = ""
		myarray(31, 3) = 22
		myarray(31, 4) = ""

		myarray(32, 1) = "예비7"
		myarray(32, 2) = ""
		myarray(32, 3) = 22
		myarray(32, 4) = ""

		myarray(33, 1) = "예비8"
		myarray(33, 2) = ""
		myarray(33, 3) = 22
		myarray(33, 4) = ""

		myarray(34, 1) = "예비9"
		myarray(34, 2) = ""
		myarray(34, 3) = 22
		myarray(34, 4) = ""

		myarray(35, 1) = "예비10"
		myarray(35, 2) = ""
		myarray(35, 3) = 22
		myarray(35, 4) = ""

		myarray(36, 1) = "예비11"
		myarray(36, 2) = ""
		myarray(36, 3) = 22
		myarray(36, 4) = ""

		myarray(37, 1) = "예비12"
		myarray(37, 2) = ""
		myarray(37, 3) = 22
		myarray(37, 4) = ""

		myarray(38, 1) = "예비13"
		myarray(38, 2) = ""
		myarray(38, 3) = 22
		myarray(38, 4) = ""

		Return myarray
	End Function

	Public Function F047_부가세원장()

		Dim myarray(,) As Object

		' The bounds 36 and 4 give rows 0–36, which is the title row plus 36 column definitions.
		ReDim myarray(36, 4)
		myarray(0, 0) = "부가세원장"

		myarray(1, 1) = "년월"
		myarray(1, 2) = ""
		myarray(1, 3) = 5
		myarray(1, 4) = ""

		myarray(2, 1) = "구분"
		myarray(2, 2) = ""
		myarray(2, 3) = 20
		myarray(2, 4) = ""

		myarray(3, 1) = "거래처명"
		myarray(3, 2) = ""
		myarray(3, 3) = 30
		myarray(3, 4) = ""

		myarray(4, 1) = "품목명"
		myarray(4, 2) = ""
		myarray(4, 3) = 22
		myarray(4, 4) = ""

		myarray(5, 1) = "규격"
		myarray(5, 2) = ""
		myarray(5, 3) = 15
		myarray(5, 4) = ""

		myarray(6, 1) = "수주번호"
		myarray(6, 2) = ""
		myarray(6, 3) = 13
		myarray(6, 4) = ""

		myarray(7, 1) = "수량"
		myarray(7, 2) = ""
		myarray(7, 3) = 8
		myarray(7, 4) = ""

		myarray(8, 1) = "금액"
		myarray(8, 2) = ""
		myarray(8, 3) = 45
		myarray(8, 4) = ""

		myarray(9, 1) = "부가세"
		myarray(9, 2) = ""
		myarray(9, 3) = 45
		myarray(9, 4) = ""

		myarray(10, 1) = "등록비고"
		myarray(10, 2) = ""
		myarray(10, 3) = 45
		myarray(10, 4) = ""

		myarray(11, 1) = "특기사항"
		myarray(11, 2) = ""
		myarray(11, 3) = 45
		myarray(11, 4) = ""

		myarray(12, 1) = "출고지시번호"
		' Formats in this table are read through config: row 12 takes xxPICEA, row 13 xxPICPR and
		' rows 14–20 xxPICGUM.
		myarray(12, 2) = config.xxPICEA
		myarray(12, 3) = 6
		myarray(12, 4) = "출고수량"

		myarray(13, 1) = "예정금액"
		myarray(13, 2) = config.xxPICPR
		myarray(13, 3) = 6
		myarray(13, 4) = "예정부가세"

		myarray(14, 1) = "1차생산입고번호"
		myarray(14, 2) = config.xxPICGUM
		myarray(14, 3) = 6
		myarray(14, 4) = "수량"

		myarray(15, 1) = "2차생산입고번호"
		myarray(15, 2) = config.xxPICGUM
		myarray(15, 3) = 6
		myarray(15, 4) = "수량"

		myarray(16, 1) = "3차생산입고번호"
		myarray(16, 2) = config.xxPICGUM
		myarray(16, 3) = 6
		myarray(16, 4) = "수량"

		myarray(17, 1) = "거래명세입고지시번호"
		myarray(17, 2) = config.xxPICGUM
		myarray(17, 3) = 8
		' Row 17 has a format but an empty secondary caption, while rows 14–16 and 18–20 pair with
		' 수량.
		myarray(17, 4) = ""

		myarray(18, 1) = "외주입고지시번호"
		myarray(18, 2) = config.xxPICGUM
		myarray(18, 3) = 8
		myarray(18, 4) = "수량"

		myarray(19, 1) = "이관입고지시번호"
		myarray(19, 2) = config.xxPICGUM
		myarray(19, 3) = 8
		myarray(19, 4) = "수량"

		myarray(20, 1) = "유담입고지시번호"
		myarray(20, 2) = config.xxPICGUM
		myarray(20, 3) = 10
		myarray(20, 4) = "수량"

		' Rows 21–36 are 예비 placeholders with no format: rows 21–32 have width 8 and rows 33–36
		' have width 6.
		myarray(21, 1) = "예비1"
		myarray(21, 2) = ""
		myarray(21, 3) = 8
		myarray(21, 4) = ""

		myarray(22, 1) = "예비2"
		myarray(22, 2) = ""
		myarray(22, 3) = 8
		myarray(22, 4) = ""

		myarray(23, 1) = "예비3"
		myarray(23, 2) = ""
		myarray(23, 3) = 8
		myarray(23, 4) = ""

		myarray(24, 1) = "예비4"
		myarray(24, 2) = ""
		myarray(24, 3) = 8
		myarray(24, 4) = ""

		myarray(25, 1) = "예비5"
		myarray(25, 2) = ""
		myarray(25, 3) = 8
		myarray(25, 4) = ""

		myarray(26, 1) = "예비6"
		myarray(26, 2) = ""
		myarray(26, 3) = 8
		myarray(26, 4) = ""

		myarray(27, 1) = "예비7"
		myarray(27, 2) = ""
		myarray(27, 3) = 8
		myarray(27, 4) = ""

		myarray(28, 1) = "예비8"
		myarray(28, 2) = ""
		myarray(28, 3) = 8
		myarray(28, 4) = ""

		myarray(29, 1) = "예비9"
		myarray(29, 2) = ""
		myarray(29, 3) = 8
		myarray(29, 4) = ""

		myarray(30, 1) = "예비10"
		myarray(30, 2) = ""
		myarray(30, 3) = 8
		myarray(30, 4) = ""

		myarray(31, 1) = "예비11"
		myarray(31, 2) = ""
		myarray(31, 3) = 8
		myarray(31, 4) = ""

		myarray(32, 1) = "예비12"
		myarray(32, 2) = ""
		myarray(32, 3) = 8
		myarray(32, 4) = ""

		myarray(33, 1) = "예비13"
		myarray(33, 2) = ""
		myarray(33, 3) = 6
		myarray(33, 4) = ""

		myarray(34, 1) = "예비14"
		myarray(34, 2) = ""
		myarray(34, 3) = 6
		myarray(34, 4) = ""

		myarray(35, 1) = "예비15"
		myarray(35, 2) = ""
		myarray(35, 3) = 6
		myarray(35, 4) = ""

		myarray(36, 1) = "예비16"
		myarray(36, 2) = ""
		myarray(36, 3) = 6
		myarray(36, 4) = ""

		Return myarray
	End Function

End Module
