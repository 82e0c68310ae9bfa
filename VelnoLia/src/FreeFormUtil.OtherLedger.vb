Option Strict Off
Option Explicit On

Partial Module FreeFormUtil

	''' <summary>
	''' Fills a fixed-size two-dimensional Object array, one field per row, and returns it boxed as
	''' Object. Every cell is set by literal index, from three kinds of source: strings fetched by
	''' numeric key from Protection.Runtime.GetString, plain integer widths, and display formats
	''' taken from config settings or built by util.GUMPIC. Protection.Runtime.Check(6680) decides
	''' whether rows 1 to 69 are written, and rows 70 to 138 are written after that branch closes.
	''' No row reads another, so the only state the rows share is the config settings that several
	''' of them take their format and width from.
	''' </summary>
	Function F012_기타원장품목관련() As Object
		
		' Declared without bounds. It gets its shape only from the ReDim inside the Else branch
		' below, and the same array is what the function returns.
		Dim Name(,) As Object
		
		' The True branch is empty. When Check(6680) returns True, the ReDim and rows 1 to 69 are
		' skipped, and only a False result sizes the table and fills that first group of field
		' rows.
		If Protection.Runtime.Check(6680) = True Then
		Else
		
        ' Bounds are inclusive, so this makes 139 rows (0 to 138) by 6 columns (0 to 5), which is
        ' 834 cells. The row bound must stay at least the highest index written below, which is
        ' 138; writing row 139 without raising it throws IndexOutOfRangeException. ReDim without
        ' Preserve starts every cell as Nothing, so a cell no line writes stays Nothing rather
        ' than an empty string.
        ReDim Name(138, 5) '열:name,type,len,etc,fname
		
		'가로 콤마
		'세로 라인수
		Name(0, 0) = Protection.Runtime.GetString(1205138)
		' Captions and kinds are fetched by key on every call. The array is a local built fresh
		' each time, so nothing from a previous call carries over.
		Name(1, 1) = Protection.Runtime.GetString(1205220) 'Function age 행구분
		Name(1, 2) = Protection.Runtime.GetString(1205232) 'Function age 열
		' Widths are stored as plain Integer values. Columns 4 and 5 get empty strings, not
		' Nothing, when a field has no format or source column, so readers of the table can
		' compare them with "".
		Name(1, 3) = 13
		Name(1, 4) = ""
		Name(1, 5) = "" '필드명
		
		
		Name(2, 1) = Protection.Runtime.GetString(1205258) '품번
		Name(2, 2) = Protection.Runtime.GetString(1205266) 'B
		Name(2, 3) = 4
		Name(2, 4) = ""
		Name(2, 5) = "" '필드명
		
		Name(3, 1) = Protection.Runtime.GetString(1205292) '품명
		Name(3, 2) = Protection.Runtime.GetString(1205300)
		Name(3, 3) = 30
		Name(3, 4) = ""
		Name(3, 5) = ""
		
		
		Name(4, 1) = Protection.Runtime.GetString(1205314) '제조사
		Name(4, 2) = Protection.Runtime.GetString(1205322)
		Name(4, 3) = 30
		Name(4, 4) = ""
		Name(4, 5) = ""
		
		Name(5, 1) = Protection.Runtime.GetString(1205334) '단위
		Name(5, 2) = Protection.Runtime.GetString(1205344)
		Name(5, 3) = 20
		Name(5, 4) = ""
		Name(5, 5) = ""
		
		Name(6, 1) = Protection.Runtime.GetString(1205364) 'KiCode
		Name(6, 2) = Protection.Runtime.GetString(1205372)
		Name(6, 3) = 24
		Name(6, 4) = ""
		Name(6, 5) = ""
		
		Name(7, 1) = Protection.Runtime.GetString(1205386) '규격
		Name(7, 2) = Protection.Runtime.GetString(1205394)
		' The width is whatever util.LEN returns for the same config.xxPICEA stored in column 4,
		' so width and format stay in step when that setting changes. For example, if util.LEN
		' gave 10, rows 7, 19, 20, 119, 122 and 124 would all get width 10.
		Name(7, 3) = util.LEN(config.xxPICEA)
		Name(7, 4) = config.xxPICEA
		' Column 5 is filled exactly on rows whose format comes from config.xxPICEA,
		' config.xxPICGUM, config.xxPIC박스 or util.GUMPIC (rows 7, 9 to 11, 19, 20, 35, 70, 78, 96,
		' 119, 122, 124, 125, 134 and 135). Rows formatted with config.xxPICPR or a fetched string
		' keep it empty.
		Name(7, 5) = Protection.Runtime.GetString(1205404)
		
		Name(8, 1) = Protection.Runtime.GetString(1205414) '가격
		Name(8, 2) = Protection.Runtime.GetString(1205422)
		' Price rows use the same pairing. Rows 8, 40 to 42, 45, 55, 93, 94 and 120 take their
		' width from util.LEN(config.xxPICPR), while row 137 stores config.xxPICPR with a fixed
		' width of 8 instead.
		Name(8, 3) = util.LEN(config.xxPICPR)
		Name(8, 4) = config.xxPICPR
		Name(8, 5) = ""
		
		Name(9, 1) = Protection.Runtime.GetString(1205438) '품번
		Name(9, 2) = Protection.Runtime.GetString(1205446)
		Name(9, 3) = 13
		' This format is built by util.GUMPIC from a fetched string rather than read from config,
		' and the width is a constant. Rows 10, 11, 35, 134 and 135 follow the same pattern, with
		' their own strings and fixed widths of 13, 14, 13, 8 and 8.
		Name(9, 4) = util.GUMPIC(Protection.Runtime.GetString(1205458))
		Name(9, 5) = Protection.Runtime.GetString(1205492)
		
		Name(10, 1) = Protection.Runtime.GetString(1205502) '품명
		Name(10, 2) = Protection.Runtime.GetString(1205512)
		Name(10, 3) = 13
		Name(10, 4) = util.GUMPIC(Protection.Runtime.GetString(1205524))
		Name(10, 5) = Protection.Runtime.GetString(1205558)
		
		Name(11, 1) = Protection.Runtime.GetString(1205568) '제조사
		Name(11, 2) = Protection.Runtime.GetString(1205580)
		Name(11, 3) = 14
		Name(11, 4) = util.GUMPIC(Protection.Runtime.GetString(1205598))
		Name(11, 5) = Protection.Runtime.GetString(1205632)
		
		' This is the only caption that passes through config.SaName. The text shown for this
		' field depends on what that config call returns, not on the fetched string alone.
		Name(12, 1) = config.SaName(Protection.Runtime.GetString(1205642)) '코드,명칭,단위,공급가,부가세,관리단위,단위수량,소매단위,배수
		Name(12, 2) = Protection.Runtime.GetString(1205650) 'B
		Name(12, 3) = 12
		Name(12, 4) = ""
		Name(12, 5) = ""
		
		Name(13, 1) = Protection.Runtime.GetString(1205660) '단위
		Name(13, 2) = Protection.Runtime.GetString(1205672)
		' Width 3 is the narrowest in the table and is shared only with row 60. This row is paired
		' with a fetched format string rather than a config setting.
		Name(13, 3) = 3
		' A fetched string is used directly as the format, with no util or config step in between.
		' Rows 31, 36, 37, 126, 127 and 136 do the same.
		Name(13, 4) = Protection.Runtime.GetString(1205688)
		Name(13, 5) = ""
		
		Name(14, 1) = Protection.Runtime.GetString(1205706)
		Name(14, 2) = Protection.Runtime.GetString(1205718)
		Name(14, 3) = 14
		Name(14, 4) = ""
		Name(14, 5) = ""
		
		Name(15, 1) = Protection.Runtime.GetString(1205742)
		Name(15, 2) = Protection.Runtime.GetString(1205756)
		Name(15, 3) = 22
		Name(15, 4) = ""
		Name(15, 5) = ""
		
		Name(16, 1) = Protection.Runtime.GetString(1205780) '"직전가가이드"
		Name(16, 2) = Protection.Runtime.GetString(1205794)
		Name(16, 3) = 22
		Name(16, 4) = ""
		Name(16, 5) = "" '필드명
		
		Name(17, 1) = Protection.Runtime.GetString(1205820)
		Name(17, 2) = Protection.Runtime.GetString(1205828)
		Name(17, 3) = 8
		Name(17, 4) = ""
		Name(17, 5) = ""
		
		Name(18, 1) = Protection.Runtime.GetString(1205854)
		Name(18, 2) = Protection.Runtime.GetString(1205872)
		Name(18, 3) = 13
		Name(18, 4) = ""
		Name(18, 5) = ""
		
		Name(19, 1) = Protection.Runtime.GetString(1205900) '품번
		Name(19, 2) = Protection.Runtime.GetString(1205908)
		Name(19, 3) = util.LEN(config.xxPICEA)
		Name(19, 4) = config.xxPICEA
		Name(19, 5) = Protection.Runtime.GetString(1205926)
		
		Name(20, 1) = Protection.Runtime.GetString(1205936) '품번
		Name(20, 2) = Protection.Runtime.GetString(1205944)
		Name(20, 3) = util.LEN(config.xxPICEA)
		Name(20, 4) = config.xxPICEA
		Name(20, 5) = Protection.Runtime.GetString(1205958)
		
		Name(21, 1) = Protection.Runtime.GetString(1205968) '구매처번호
		Name(21, 2) = Protection.Runtime.GetString(1205976)
		Name(21, 3) = 21
		Name(21, 4) = ""
		Name(21, 5) = ""
		
		Name(22, 1) = Protection.Runtime.GetString(1205988)
		Name(22, 2) = Protection.Runtime.GetString(1205996)
		Name(22, 3) = 13
		Name(22, 4) = ""
		Name(22, 5) = ""
		
		Name(23, 1) = Protection.Runtime.GetString(1206020) '제조사
		Name(23, 2) = Protection.Runtime.GetString(1206030)
		Name(23, 3) = 30
		Name(23, 4) = ""
		Name(23, 5) = ""
		
		Name(24, 1) = Protection.Runtime.GetString(1206056)
		Name(24, 2) = Protection.Runtime.GetString(1206066)
		Name(24, 3) = 13
		Name(24, 4) = ""
		Name(24, 5) = ""
		
		Name(25, 1) = Protection.Runtime.GetString(1206090)
		Name(25, 2) = Protection.Runtime.GetString(1206100)
		' Rows 25 and 75 share width 45, and rows 27, 76 and 77 share width 43. After rows 58 and
		' 59 these are the widest, and all of them leave format and source column empty.
		Name(25, 3) = 45
		Name(25, 4) = ""
		Name(25, 5) = ""
		
		Name(26, 1) = Protection.Runtime.GetString(1206126)
		Name(26, 2) = Protection.Runtime.GetString(1206134)
		Name(26, 3) = 12
		Name(26, 4) = ""
		Name(26, 5) = ""
		
		Name(27, 1) = Protection.Runtime.GetString(1206160)
		Name(27, 2) = Protection.Runtime.GetString(1206170)
		Name(27, 3) = 43
		Name(27, 4) = ""
		Name(27, 5) = ""
		
		Name(28, 1) = Protection.Runtime.GetString(1206198) '품번
		Name(28, 2) = Protection.Runtime.GetString(1206208)
		Name(28, 3) = 8
		Name(28, 4) = ""
		Name(28, 5) = ""
		
		Name(29, 1) = Protection.Runtime.GetString(1206234)
		Name(29, 2) = Protection.Runtime.GetString(1206246)
		Name(29, 3) = 18
		Name(29, 4) = ""
		Name(29, 5) = ""
		
		Name(30, 1) = Protection.Runtime.GetString(1206276) '품번
		Name(30, 2) = Protection.Runtime.GetString(1206286)
		Name(30, 3) = 8
		Name(30, 4) = ""
		Name(30, 5) = "" '필드명
		
		Name(31, 1) = Protection.Runtime.GetString(1206318) '품번
		Name(31, 2) = Protection.Runtime.GetString(1206330)
		Name(31, 3) = 6
		Name(31, 4) = Protection.Runtime.GetString(1206344)
		Name(31, 5) = ""
		
		Name(32, 1) = Protection.Runtime.GetString(1206360) '거래처
		Name(32, 2) = Protection.Runtime.GetString(1206376)
		Name(32, 3) = 12
		Name(32, 4) = ""
		Name(32, 5) = ""
		
		Name(33, 1) = Protection.Runtime.GetString(1206400) '품번
		Name(33, 2) = Protection.Runtime.GetString(1206412)
		Name(33, 3) = 4
		Name(33, 4) = ""
		Name(33, 5) = "" '필드명
		
		Name(34, 1) = Protection.Runtime.GetString(1206440) '품번
		Name(34, 2) = Protection.Runtime.GetString(1206452)
		Name(34, 3) = 10
		' The format is a fetched prefix joined in front of config.xxPICPR, so it changes with the
		' price setting. The width stays a fixed 10, however, and is not derived from the combined
		' string the way the util.LEN rows are.
		Name(34, 4) = Protection.Runtime.GetString(1206468) & config.xxPICPR '가매단위와 전환시 가격제공
		Name(34, 5) = ""
		
			Name(35, 1) = Protection.Runtime.GetString(1206482) '거래처
			Name(35, 2) = Protection.Runtime.GetString(1206494)
			Name(35, 3) = 13
			Name(35, 4) = util.GUMPIC(Protection.Runtime.GetString(1206504))
			Name(35, 5) = Protection.Runtime.GetString(1206538)
			
			Name(36, 1) = Protection.Runtime.GetString(1206548) '거래처
			Name(36, 2) = Protection.Runtime.GetString(1206560)
			Name(36, 3) = 6
			Name(36, 4) = Protection.Runtime.GetString(1206576)
			Name(36, 5) = ""
			
			Name(37, 1) = Protection.Runtime.GetString(1206590) '주문
			Name(37, 2) = Protection.Runtime.GetString(1206600)
			Name(37, 3) = 6
			Name(37, 4) = Protection.Runtime.GetString(1206652)
			Name(37, 5) = ""
			
			Name(38, 1) = Protection.Runtime.GetString(1206676) '거래처
			Name(38, 2) = Protection.Runtime.GetString(1206692)
			Name(38, 3) = 12
			Name(38, 4) = ""
			Name(38, 5) = ""
			
			Name(39, 1) = Protection.Runtime.GetString(1206718)
			Name(39, 2) = Protection.Runtime.GetString(1206732)
			Name(39, 3) = 8
			Name(39, 4) = ""
			Name(39, 5) = ""
			
			Name(40, 1) = Protection.Runtime.GetString(1206770) '가격
			Name(40, 2) = Protection.Runtime.GetString(1206782)
			Name(40, 3) = util.LEN(config.xxPICPR)
			Name(40, 4) = config.xxPICPR
			Name(40, 5) = ""
			
			Name(41, 1) = Protection.Runtime.GetString(1206806) '가격
			Name(41, 2) = Protection.Runtime.GetString(1206818)
			Name(41, 3) = util.LEN(config.xxPICPR)
			Name(41, 4) = config.xxPICPR
			Name(41, 5) = ""
			
			Name(42, 1) = Protection.Runtime.GetString(1206842) '가격
			Name(42, 2) = Protection.Runtime.GetString(1206854)
			Name(42, 3) = util.LEN(config.xxPICPR)
			Name(42, 4) = config.xxPICPR
			Name(42, 5) = ""
			
			Name(43, 1) = Protection.Runtime.GetString(1206878)
			Name(43, 2) = Protection.Runtime.GetString(1206902)
			Name(43, 3) = 24
			Name(43, 4) = ""
			Name(43, 5) = ""
			
			Name(44, 1) = Protection.Runtime.GetString(1206920) '가격
			Name(44, 2) = Protection.Runtime.GetString(1206930)
			Name(44, 3) = 13
			Name(44, 4) = ""
			Name(44, 5) = ""
			
			Name(45, 1) = Protection.Runtime.GetString(1206944) '가격
			Name(45, 2) = Protection.Runtime.GetString(1206954)
			Name(45, 3) = util.LEN(config.xxPICPR)
			Name(45, 4) = config.xxPICPR
			Name(45, 5) = ""
			
			Name(46, 1) = Protection.Runtime.GetString(1206978) '최근거래일
			Name(46, 2) = Protection.Runtime.GetString(1207000)
			Name(46, 3) = 20
			Name(46, 4) = ""
			Name(46, 5) = ""
			
			Name(47, 1) = Protection.Runtime.GetString(1207018)
			Name(47, 2) = Protection.Runtime.GetString(1207040)
			Name(47, 3) = 8
			Name(47, 4) = ""
			Name(47, 5) = ""
			
			Name(48, 1) = Protection.Runtime.GetString(1207066)
			Name(48, 2) = Protection.Runtime.GetString(1207080)
			Name(48, 3) = 22
			Name(48, 4) = ""
			Name(48, 5) = ""
			
			Name(49, 1) = Protection.Runtime.GetString(1207106)
			Name(49, 2) = Protection.Runtime.GetString(1207118)
			Name(49, 3) = 22
			Name(49, 4) = ""
			Name(49, 5) = ""
			
			Name(50, 1) = Protection.Runtime.GetString(1207134) '직전거래처
			Name(50, 2) = Protection.Runtime.GetString(1207144)
			Name(50, 3) = 22
			Name(50, 4) = ""
			Name(50, 5) = ""
			
			Name(51, 1) = Protection.Runtime.GetString(1207160) '직전거래처
			Name(51, 2) = Protection.Runtime.GetString(1207168)
			Name(51, 3) = 22
			Name(51, 4) = ""
			Name(51, 5) = ""
			
			Name(52, 1) = Protection.Runtime.GetString(1207184) '검수변경
			Name(52, 2) = Protection.Runtime.GetString(1207196)
			Name(52, 3) = 15
			Name(52, 4) = ""
			Name(52, 5) = ""
			
			Name(53, 1) = Protection.Runtime.GetString(1207208) '검수변경
			Name(53, 2) = Protection.Runtime.GetString(1207218)
			Name(53, 3) = 15
			Name(53, 4) = ""
			Name(53, 5) = ""
			
			Name(54, 1) = Protection.Runtime.GetString(1207236) '검수변경
			Name(54, 2) = Protection.Runtime.GetString(1207246)
			Name(54, 3) = 15
			Name(54, 4) = ""
			Name(54, 5) = ""
			
			Name(55, 1) = Protection.Runtime.GetString(1207266) '단가가이드
			Name(55, 2) = Protection.Runtime.GetString(1207276)
			Name(55, 3) = util.LEN(config.xxPICPR)
			Name(55, 4) = config.xxPICPR
			Name(55, 5) = ""
			
			Name(56, 1) = Protection.Runtime.GetString(1207302) '거래처
			Name(56, 2) = Protection.Runtime.GetString(1207316)
			Name(56, 3) = 13
			Name(56, 4) = ""
			Name(56, 5) = ""
			
			Name(57, 1) = Protection.Runtime.GetString(1207344) '거래처번호
			Name(57, 2) = Protection.Runtime.GetString(1207356)
			Name(57, 3) = 13
			Name(57, 4) = ""
			Name(57, 5) = ""
			
			Name(58, 1) = Protection.Runtime.GetString(1207378) '공급받는자
			Name(58, 2) = Protection.Runtime.GetString(1207386)
			' This row is declared 58 wide and the next one 59, the two largest widths in the
			' table. A width is only a number stored in the row, and nothing here checks it
			' against any page or field size.
			Name(58, 3) = 58
			Name(58, 4) = ""
			Name(58, 5) = ""
			
			Name(59, 1) = Protection.Runtime.GetString(1207396) '세금계산서
			Name(59, 2) = Protection.Runtime.GetString(1207404)
			Name(59, 3) = 59
			Name(59, 4) = ""
			Name(59, 5) = ""
			
			Name(60, 1) = Protection.Runtime.GetString(1207418) '마지막매출단가
			Name(60, 2) = Protection.Runtime.GetString(1207430)
			Name(60, 3) = 3
			Name(60, 4) = ""
			Name(60, 5) = ""
			
			Name(61, 1) = Protection.Runtime.GetString(1207442) '발주
			Name(61, 2) = Protection.Runtime.GetString(1207452)
			Name(61, 3) = 20
			Name(61, 4) = ""
			Name(61, 5) = ""
			
			Name(62, 1) = Protection.Runtime.GetString(1207472) '발주
			Name(62, 2) = Protection.Runtime.GetString(1207486)
			Name(62, 3) = 20
			Name(62, 4) = ""
			Name(62, 5) = ""
			
			Name(63, 1) = Protection.Runtime.GetString(1207506)
			Name(63, 2) = Protection.Runtime.GetString(1207518)
			Name(63, 3) = 20
			Name(63, 4) = ""
			Name(63, 5) = ""
			
			Name(64, 1) = Protection.Runtime.GetString(1207538)
			Name(64, 2) = Protection.Runtime.GetString(1207556)
			Name(64, 3) = 20
			Name(64, 4) = ""
			Name(64, 5) = ""
			
			Name(65, 1) = Protection.Runtime.GetString(1207576)
			Name(65, 2) = Protection.Runtime.GetString(1207590)
			Name(65, 3) = 20
			Name(65, 4) = ""
			Name(65, 5) = ""
			
			Name(66, 1) = Protection.Runtime.GetString(1207610)
			Name(66, 2) = Protection.Runtime.GetString(1207618)
			Name(66, 3) = 20
			Name(66, 4) = ""
			Name(66, 5) = ""
			
			Name(67, 1) = Protection.Runtime.GetString(1207638)
			Name(67, 2) = Protection.Runtime.GetString(1207654)
			Name(67, 3) = 8
			Name(67, 4) = ""
			Name(67, 5) = ""
			
			Name(68, 1) = Protection.Runtime.GetString(1207692)
			Name(68, 2) = Protection.Runtime.GetString(1207708)
			Name(68, 3) = 8
			Name(68, 4) = ""
			Name(68, 5) = ""
			
			Name(69, 1) = Protection.Runtime.GetString(1207746) '메모
			Name(69, 2) = Protection.Runtime.GetString(1207756)
			' Row 69 is the last row written only when Check(6680) returns False. Any row written
			' inside this branch at index 70 or above would be overwritten by the unconditional
			' rows that follow, so indices in this group must stay at 69 or below.
			Name(69, 3) = 30
			Name(69, 4) = ""
			Name(69, 5) = ""
			
		End If
			
		' The branch closed just above, so rows 70 to 138 are written whatever Check(6680)
		' returned.
		Name(70, 1) = Protection.Runtime.GetString(1207782)
        Name(70, 2) = Protection.Runtime.GetString(1207790)
		Name(70, 3) = 30
		' This row uses a third config format. Unlike the xxPICEA and xxPICGUM rows, its width is
		' a fixed 30 and is not taken from util.LEN of the format, yet it still names a source
		' column.
		Name(70, 4) = config.xxPIC박스
        Name(70, 5) = Protection.Runtime.GetString(1207798)
		
		Name(71, 1) = Protection.Runtime.GetString(1207808)
		Name(71, 2) = Protection.Runtime.GetString(1207820)
		Name(71, 3) = 30
		Name(71, 4) = ""
		Name(71, 5) = ""
		
		Name(72, 1) = Protection.Runtime.GetString(1207832) '제조사번호
		Name(72, 2) = Protection.Runtime.GetString(1207844)
		Name(72, 3) = 30
		Name(72, 4) = ""
		Name(72, 5) = ""
		
		Name(73, 1) = Protection.Runtime.GetString(1207856) '제조사
		Name(73, 2) = Protection.Runtime.GetString(1207874)
		Name(73, 3) = 30
		Name(73, 4) = ""
		Name(73, 5) = ""
		
		Name(74, 1) = Protection.Runtime.GetString(1207892) '제조사
		Name(74, 2) = Protection.Runtime.GetString(1207910)
		Name(74, 3) = 30
		Name(74, 4) = ""
		Name(74, 5) = ""
		
		Name(75, 1) = Protection.Runtime.GetString(1207928)
		Name(75, 2) = Protection.Runtime.GetString(1207942)
		Name(75, 3) = 45
		Name(75, 4) = ""
		Name(75, 5) = ""
		
		Name(76, 1) = Protection.Runtime.GetString(1207956)
		Name(76, 2) = Protection.Runtime.GetString(1207970)
		Name(76, 3) = 43
		Name(76, 4) = ""
		Name(76, 5) = ""
		
		Name(77, 1) = Protection.Runtime.GetString(1207984)
		Name(77, 2) = Protection.Runtime.GetString(1207998)
		Name(77, 3) = 43
		Name(77, 4) = ""
		Name(77, 5) = ""
		
		Name(78, 1) = Protection.Runtime.GetString(1208012) '거래처
		Name(78, 2) = Protection.Runtime.GetString(1208026)
		' The xxPICGUM rows, 78 and 125, tie their width to util.LEN of the format in the same way
		' the xxPICEA rows do, and both supply a source column.
		Name(78, 3) = util.LEN(config.xxPICGUM)
		Name(78, 4) = config.xxPICGUM
		Name(78, 5) = Protection.Runtime.GetString(1208040)
		
		Name(79, 1) = Protection.Runtime.GetString(1208050) '매출액
		Name(79, 2) = Protection.Runtime.GetString(1208060)
		' From here to row 116 most rows share one shape: a caption, a kind, width 20, and no
		' format or source column. The exceptions are rows 81, 90 and 91 (width 13), 93 and 94
		' (price-format width), 96 (format and source column), 111 (width 4) and 112 (width 30).
		Name(79, 3) = 20
		Name(79, 4) = ""
		Name(79, 5) = ""
		
		Name(80, 1) = Protection.Runtime.GetString(1208070) '매출액
		Name(80, 2) = Protection.Runtime.GetString(1208086)
		Name(80, 3) = 20
		Name(80, 4) = ""
		Name(80, 5) = ""
		
		Name(81, 1) = Protection.Runtime.GetString(1208102)
		Name(81, 2) = Protection.Runtime.GetString(1208116)
		Name(81, 3) = 13
		Name(81, 4) = ""
		Name(81, 5) = ""
		
		Name(82, 1) = Protection.Runtime.GetString(1208142)
		Name(82, 2) = Protection.Runtime.GetString(1208156)
		Name(82, 3) = 20
		Name(82, 4) = ""
		Name(82, 5) = ""
		
		Name(83, 1) = Protection.Runtime.GetString(1208170) '매출만기설정
		Name(83, 2) = Protection.Runtime.GetString(1208184)
		Name(83, 3) = 20
		Name(83, 4) = ""
		Name(83, 5) = ""
		
		Name(84, 1) = Protection.Runtime.GetString(1208198)
		Name(84, 2) = Protection.Runtime.GetString(1208214)
		Name(84, 3) = 20
		Name(84, 4) = ""
		Name(84, 5) = ""
		
		Name(85, 1) = Protection.Runtime.GetString(1208230)
		Name(85, 2) = Protection.Runtime.GetString(1208244)
		Name(85, 3) = 20
		Name(85, 4) = ""
		Name(85, 5) = ""
		
		Name(86, 1) = Protection.Runtime.GetString(1208258) '매입만기
		Name(86, 2) = Protection.Runtime.GetString(1208266)
		Name(86, 3) = 20
		Name(86, 4) = ""
		Name(86, 5) = ""
		
		Name(87, 1) = Protection.Runtime.GetString(1208274) '매입만기
		Name(87, 2) = Protection.Runtime.GetString(1208282)
		Name(87, 3) = 20
		Name(87, 4) = ""
		Name(87, 5) = ""
		
		Name(88, 1) = Protection.Runtime.GetString(1208290) '영업만기
		Name(88, 2) = Protection.Runtime.GetString(1208304)
		Name(88, 3) = 20
		Name(88, 4) = ""
		Name(88, 5) = ""
		
		Name(89, 1) = Protection.Runtime.GetString(1208318) '영업만기
		Name(89, 2) = Protection.Runtime.GetString(1208332)
		Name(89, 3) = 20
		Name(89, 4) = ""
		Name(89, 5) = ""
		
		Name(90, 1) = Protection.Runtime.GetString(1208346) '검수변경
		Name(90, 2) = Protection.Runtime.GetString(1208364)
		Name(90, 3) = 13
		Name(90, 4) = ""
		Name(90, 5) = ""
		
		Name(91, 1) = Protection.Runtime.GetString(1208390) '검수요일변경
		Name(91, 2) = Protection.Runtime.GetString(1208408)
		Name(91, 3) = 13
		Name(91, 4) = ""
		Name(91, 5) = ""
		
		Name(92, 1) = Protection.Runtime.GetString(1208434) '최근거래일
		Name(92, 2) = Protection.Runtime.GetString(1208450)
		Name(92, 3) = 20
		Name(92, 4) = ""
		Name(92, 5) = ""
		
		Name(93, 1) = Protection.Runtime.GetString(1208466)
		Name(93, 2) = Protection.Runtime.GetString(1208478)
		Name(93, 3) = util.LEN(config.xxPICPR)
		Name(93, 4) = config.xxPICPR
		Name(93, 5) = ""
		
		Name(94, 1) = Protection.Runtime.GetString(1208502)
		Name(94, 2) = Protection.Runtime.GetString(1208514)
		Name(94, 3) = util.LEN(config.xxPICPR)
		Name(94, 4) = config.xxPICPR
		Name(94, 5) = ""
		
		Name(95, 1) = Protection.Runtime.GetString(1208538) '매출가격
		Name(95, 2) = Protection.Runtime.GetString(1208552)
		Name(95, 3) = 20
		Name(95, 4) = ""
		Name(95, 5) = ""
		
		Name(96, 1) = Protection.Runtime.GetString(1208566) '품번
		Name(96, 2) = Protection.Runtime.GetString(1208580)
		Name(96, 3) = 20
		' This row uses the same format as the util.LEN-sized rows, but its width is pinned at 20.
		' A change to config.xxPICEA therefore alters the format stored here without changing the
		' width stored beside it.
		Name(96, 4) = config.xxPICEA
		Name(96, 5) = Protection.Runtime.GetString(1208594)
		
		Name(97, 1) = Protection.Runtime.GetString(1208604) '품번
		Name(97, 2) = Protection.Runtime.GetString(1208622)
		Name(97, 3) = 20
		Name(97, 4) = ""
		Name(97, 5) = ""
		
		Name(98, 1) = Protection.Runtime.GetString(1208640) '품번
		Name(98, 2) = Protection.Runtime.GetString(1208654)
		Name(98, 3) = 20
		Name(98, 4) = ""
		Name(98, 5) = ""
		
		Name(99, 1) = Protection.Runtime.GetString(1208668) '품번
		Name(99, 2) = Protection.Runtime.GetString(1208680)
		Name(99, 3) = 20
		Name(99, 4) = ""
		Name(99, 5) = ""
		
			Name(100, 1) = Protection.Runtime.GetString(1208692) '거래처
			Name(100, 2) = Protection.Runtime.GetString(1208710)
			Name(100, 3) = 20
			Name(100, 4) = ""
			Name(100, 5) = ""
			
			Name(101, 1) = Protection.Runtime.GetString(1208728) '거래처
			Name(101, 2) = Protection.Runtime.GetString(1208736)
			Name(101, 3) = 20
			Name(101, 4) = ""
			Name(101, 5) = ""
		
		Name(102, 1) = Protection.Runtime.GetString(1208744) '품번
		Name(102, 2) = Protection.Runtime.GetString(1208764)
		Name(102, 3) = 20
		Name(102, 4) = ""
		Name(102, 5) = ""
		
		Name(103, 1) = Protection.Runtime.GetString(1208784) '구매처번호
		Name(103, 2) = Protection.Runtime.GetString(1208800)
		Name(103, 3) = 20
		Name(103, 4) = ""
		Name(103, 5) = ""
		
		Name(104, 1) = Protection.Runtime.GetString(1208816) '구매처번호
		Name(104, 2) = Protection.Runtime.GetString(1208836)
		Name(104, 3) = 20
		Name(104, 4) = ""
		Name(104, 5) = ""
		
		Name(105, 1) = Protection.Runtime.GetString(1208856) '품번
		Name(105, 2) = Protection.Runtime.GetString(1208872)
		Name(105, 3) = 20
		Name(105, 4) = ""
		Name(105, 5) = ""
		
		Name(106, 1) = Protection.Runtime.GetString(1208888) '품번
		Name(106, 2) = Protection.Runtime.GetString(1208904)
		Name(106, 3) = 20
		Name(106, 4) = ""
		Name(106, 5) = ""
		
		Name(107, 1) = Protection.Runtime.GetString(1208920) '품번
		Name(107, 2) = Protection.Runtime.GetString(1208932)
		Name(107, 3) = 20
		Name(107, 4) = ""
		Name(107, 5) = ""
		
		Name(108, 1) = Protection.Runtime.GetString(1208944) '구매처번호
		Name(108, 2) = Protection.Runtime.GetString(1208958)
		Name(108, 3) = 20
		Name(108, 4) = ""
		Name(108, 5) = ""
		
		Name(109, 1) = Protection.Runtime.GetString(1208972) '품번
		Name(109, 2) = Protection.Runtime.GetString(1208984)
		Name(109, 3) = 20
		Name(109, 4) = ""
		Name(109, 5) = ""
		
		Name(110, 1) = Protection.Runtime.GetString(1208996) '품번
		Name(110, 2) = Protection.Runtime.GetString(1209008)
		Name(110, 3) = 20
		Name(110, 4) = ""
		Name(110, 5) = ""
		
		Name(111, 1) = Protection.Runtime.GetString(1209020) '단위
		Name(111, 2) = Protection.Runtime.GetString(1209032)
		Name(111, 3) = 4
		Name(111, 4) = ""
		Name(111, 5) = ""
		
		Name(112, 1) = Protection.Runtime.GetString(1209058) '품번
		Name(112, 2) = Protection.Runtime.GetString(1209070)
		Name(112, 3) = 30
		Name(112, 4) = ""
		Name(112, 5) = ""
		
		Name(113, 1) = Protection.Runtime.GetString(1209082)
		Name(113, 2) = Protection.Runtime.GetString(1209090)
		Name(113, 3) = 20
		Name(113, 4) = ""
		Name(113, 5) = ""
		
		Name(114, 1) = Protection.Runtime.GetString(1209110)
		Name(114, 2) = Protection.Runtime.GetString(1209124)
		Name(114, 3) = 20
		Name(114, 4) = ""
		Name(114, 5) = ""
		
		Name(115, 1) = Protection.Runtime.GetString(1209144) '매입가격
		Name(115, 2) = Protection.Runtime.GetString(1209158)
		Name(115, 3) = 20
		Name(115, 4) = ""
		Name(115, 5) = ""
		
		Name(116, 1) = Protection.Runtime.GetString(1209172) '매출가격
		Name(116, 2) = Protection.Runtime.GetString(1209186)
		Name(116, 3) = 20
		Name(116, 4) = ""
		Name(116, 5) = ""
		
		Name(117, 1) = Protection.Runtime.GetString(1209200) '최근거래일
		Name(117, 2) = Protection.Runtime.GetString(1209224)
		Name(117, 3) = 8
		Name(117, 4) = ""
		Name(117, 5) = ""
		
		Name(118, 1) = Protection.Runtime.GetString(1209248) '수량
		Name(118, 2) = Protection.Runtime.GetString(1209262)
		Name(118, 3) = 4
		Name(118, 4) = ""
		Name(118, 5) = ""
		
		Name(119, 1) = Protection.Runtime.GetString(1209288) '품번
		Name(119, 2) = Protection.Runtime.GetString(1209304)
		Name(119, 3) = util.LEN(config.xxPICEA)
		Name(119, 4) = config.xxPICEA
		Name(119, 5) = Protection.Runtime.GetString(1209320)
		
		Name(120, 1) = Protection.Runtime.GetString(1209330) '가격
		Name(120, 2) = Protection.Runtime.GetString(1209346)
		Name(120, 3) = util.LEN(config.xxPICPR)
		Name(120, 4) = config.xxPICPR
		Name(120, 5) = ""
		
		Name(121, 1) = Protection.Runtime.GetString(1209362) '품번
		Name(121, 2) = Protection.Runtime.GetString(1209378)
		Name(121, 3) = 30
		Name(121, 4) = ""
		Name(121, 5) = ""
		
		Name(122, 1) = Protection.Runtime.GetString(1209394) '품번
		Name(122, 2) = Protection.Runtime.GetString(1209410)
		Name(122, 3) = util.LEN(config.xxPICEA)
		Name(122, 4) = config.xxPICEA
		Name(122, 5) = Protection.Runtime.GetString(1209426)
		
		Name(123, 1) = Protection.Runtime.GetString(1209436) '품번
		Name(123, 2) = Protection.Runtime.GetString(1209452)
		Name(123, 3) = 30
		Name(123, 4) = ""
		Name(123, 5) = ""
		
		Name(124, 1) = Protection.Runtime.GetString(1209468) '품번
		Name(124, 2) = Protection.Runtime.GetString(1209486)
		Name(124, 3) = util.LEN(config.xxPICEA)
		Name(124, 4) = config.xxPICEA
		Name(124, 5) = Protection.Runtime.GetString(1209504)
		
		Name(125, 1) = Protection.Runtime.GetString(1209514) '거래처
		Name(125, 2) = Protection.Runtime.GetString(1209530)
		Name(125, 3) = util.LEN(config.xxPICGUM)
		Name(125, 4) = config.xxPICGUM
		Name(125, 5) = Protection.Runtime.GetString(1209544)
		
		
		Name(126, 1) = Protection.Runtime.GetString(1209554) '영업부담당
		Name(126, 2) = Protection.Runtime.GetString(1209566)
		Name(126, 3) = 20
		Name(126, 4) = Protection.Runtime.GetString(1209578)
		Name(126, 5) = ""
		
		Name(127, 1) = Protection.Runtime.GetString(1209588) '영업부담당
		Name(127, 2) = Protection.Runtime.GetString(1209598)
		Name(127, 3) = 20
		Name(127, 4) = Protection.Runtime.GetString(1209608)
		Name(127, 5) = ""
		
		Name(128, 1) = Protection.Runtime.GetString(1209620) '영업부담당
		Name(128, 2) = Protection.Runtime.GetString(1209634)
		Name(128, 3) = 30
		Name(128, 4) = ""
		Name(128, 5) = ""
		
		Name(129, 1) = Protection.Runtime.GetString(1209648)
		' Rows 129, 130 and 132 to 138 leave the kind in column 2 as an empty string. They still
		' give a caption and a width of 8, and some of them also have a format.
		Name(129, 2) = ""
		Name(129, 3) = 8
		Name(129, 4) = ""
		Name(129, 5) = ""
		
		Name(130, 1) = Protection.Runtime.GetString(1209664) '영업부담당구분
		Name(130, 2) = ""
		Name(130, 3) = 8
		Name(130, 4) = ""
		Name(130, 5) = ""
		
		Name(131, 1) = Protection.Runtime.GetString(1209680) '영업부담당구분
		Name(131, 2) = Protection.Runtime.GetString(1209692)
		Name(131, 3) = 30
		Name(131, 4) = ""
		Name(131, 5) = ""
		
		Name(132, 1) = Protection.Runtime.GetString(1209704) '영업부담당구분
		Name(132, 2) = ""
		Name(132, 3) = 8
		Name(132, 4) = ""
		Name(132, 5) = ""
		
		Name(133, 1) = Protection.Runtime.GetString(1209722) '영업부담당구분
		Name(133, 2) = ""
		Name(133, 3) = 8
		Name(133, 4) = ""
		Name(133, 5) = ""
		
		Name(134, 1) = Protection.Runtime.GetString(1209740) '영업부담당구분
		Name(134, 2) = ""
		Name(134, 3) = 8
		Name(134, 4) = util.GUMPIC(Protection.Runtime.GetString(1209752))
		Name(134, 5) = Protection.Runtime.GetString(1209794)
		
		Name(135, 1) = Protection.Runtime.GetString(1209804) '영업부담당구분
		Name(135, 2) = ""
		Name(135, 3) = 8
		Name(135, 4) = util.GUMPIC(Protection.Runtime.GetString(1209818))
		Name(135, 5) = Protection.Runtime.GetString(1209860)
		
		Name(136, 1) = Protection.Runtime.GetString(1209870) '영업부1담당구분
		Name(136, 2) = ""
		Name(136, 3) = 8
		Name(136, 4) = Protection.Runtime.GetString(1209886)
		Name(136, 5) = ""
		
		Name(137, 1) = Protection.Runtime.GetString(1209904) '단가가이드
		Name(137, 2) = ""
		Name(137, 3) = 8
		Name(137, 4) = config.xxPICPR
		Name(137, 5) = ""
		
		' This is the last row, and its index equals the upper bound given to ReDim, so the table
		' has no unused rows at its end. A new field at the end needs both a new index and a
		' larger bound.
		Name(138, 1) = Protection.Runtime.GetString(1209916) '영업부담당구분
		Name(138, 2) = ""
		Name(138, 3) = 8
		Name(138, 4) = ""
		Name(138, 5) = ""
		
		' The array is returned as Object, so callers must cast it back to a two-dimensional
		' Object array or use the late binding that Option Strict Off allows. Fields are read from
		' rows 1 to 138 and columns 1 to 5.
		Return Name
		
	End Function
	
	
	
End Module
