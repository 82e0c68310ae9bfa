Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Excel

Imports System.Data.SqlClient

Partial Module FreeFormUtil

  ''' <summary>
  ''' Fills and returns an 88-by-5 object grid that describes the columns of the item and unit
  ''' section, one column per row. Row 0 carries only a label in column 0. Rows 1 to 87 carry a
  ''' field key in column 1, a second key or an empty string in column 2, an integer width in column
  ''' 3 and an option string in column 4. Almost every cell is a literal, but row 15's width, row
  ''' 24's key and, when configured, the keys of rows 66 and 67 are read from config on each call.
  ''' Because the function has no As clause, callers receive the array typed as Object.
  ''' </summary>
  Function F022_거래명세표품목란_단위란()

    ' The bounds are upper indices, so the array has rows 0 through 87 and columns 0 through 4;
    ' column 0 stays Nothing on every row except row 0, and row 0's columns 1 to 4 stay Nothing.
    Dim farr(,) = New Object(87, 4) {}

    ' The text holds two parts joined by a pipe, the same form used in column 1 of rows 24 and 47.
    farr(0, 0) = "HJHANG|년"
    farr(1, 1) = "BOK_ITEM HJHANG"
    farr(1, 2) = "BOK_JEOK HJHANG"
    farr(1, 3) = 6
    farr(1, 4) = ""

    farr(2, 1) = "BOK_ITEM MMHANG"
    farr(2, 2) = "BOK_JEOK MMHANG"
    farr(2, 3) = 3
    farr(2, 4) = ""

    farr(3, 1) = "BOK_ITEM HUIBANG"
    farr(3, 2) = "BOK_JEOK HUIBANG"
    farr(3, 3) = 13
    farr(3, 4) = ""


    farr(4, 1) = "BOK_ITEM ADDRESS"
    farr(4, 2) = "BOK_JEOK ADDRESS"
    farr(4, 3) = 15
    farr(4, 4) = ""

    farr(5, 1) = "BOK_ITEM SANGHO HJHANG"
    farr(5, 2) = "BOK_JEOK SANGHO HJHANG"
    farr(5, 3) = 20
    farr(5, 4) = ""

    farr(6, 1) = "BOK_ITEM SANGHO MMHANG"
    farr(6, 2) = "BOK_JEOK SANGHO MMHANG"
    farr(6, 3) = 20
    farr(6, 4) = ""

    ' Rows 7 through 12 all get width 1, the narrowest width in the table.
    farr(7, 1) = "BOK_ITEM CODE"
    farr(7, 2) = "BOK_JEOK CODE" '관번호
    farr(7, 3) = 1
    farr(7, 4) = ""

    farr(8, 1) = "BOK_ITEM GWANLI_CODE"
    farr(8, 2) = "BOK_JEOK GWANLI_CODE" '관리번호
    farr(8, 3) = 1
    farr(8, 4) = ""

    farr(9, 1) = "BOK_ITEM SAUP"
    farr(9, 2) = "BOK_JEOK SAUP"
    farr(9, 3) = 1
    farr(9, 4) = ""

    farr(10, 1) = "BOK_ITEM RECNO"
    farr(10, 2) = "BOK_JEOK RECNO"
    farr(10, 3) = 1
    farr(10, 4) = ""

    farr(11, 1) = "BOK_JEOK HAN1024_1"
    farr(11, 2) = "BOK_jeok HAN1024_1"
    farr(11, 3) = 1
    farr(11, 4) = ""

    farr(12, 1) = "BOK_JEOK HAN1024_2"
    farr(12, 2) = "BOK_JEOK HAN1024_2"
    farr(12, 3) = 1
    farr(12, 4) = ""

    farr(13, 1) = "SA_NAME"
    farr(13, 2) = "SA_NAME"
    farr(13, 3) = 15
    farr(13, 4) = ""

    farr(14, 1) = "BLITEM KEY"         '사용자코드
    farr(14, 2) = "juhui"
    farr(14, 3) = 10
    farr(14, 4) = ""

    farr(15, 1) = "BLITEM PAN"
    farr(15, 2) = "juhui"
    ' This width is not a literal: it is whatever util.LEN returns for config.xxPICEA at call
    ' time, so changing that setting changes this column without editing the table.
    farr(15, 3) = util.LEN(config.xxPICEA)
    farr(15, 4) = ""

    farr(16, 1) = "BOK_ITEM BIGO"
    farr(16, 2) = "BOK_JEOK BIGO"
    farr(16, 3) = 16
    farr(16, 4) = ""

    farr(17, 1) = "BOK_JEOK BIGO3"
    farr(17, 2) = "BOK_JEOK BIGO3"
    farr(17, 3) = 16
    farr(17, 4) = ""


    farr(18, 1) = "BOK_ITEM GWANLI"    '관리환자
    farr(18, 2) = "BOK_JEOK GWANLI"
    farr(18, 3) = 10
    farr(18, 4) = ""


    farr(19, 1) = "BOK_ITEM JUMIN"     '주민번호
    farr(19, 2) = "BOK_JEOK JUMIN"
    farr(19, 3) = 10
    farr(19, 4) = ""


    farr(20, 1) = "BOK_ITEM MIRE_RATE" '미수금비율
    farr(20, 2) = "BOK_JEOK MIRE_RATE"
    farr(20, 3) = 10
    ' Here column 4 holds comma-separated name:value pairs, and rows 20 to 22 share the same
    ' string; other rows use "gong=..." or "usedate=" forms, or an empty string.
    farr(20, 4) = "AllowFloat:1,AllowNull:0"    '옵션

    farr(21, 1) = "BOK_ITEM IMJIN_CODE"   '임진신고번호
    farr(21, 2) = "BOK_JEOK IMJIN_CODE"
    farr(21, 3) = 15
    farr(21, 4) = "AllowFloat:1,AllowNull:0"    '옵션

    farr(22, 1) = "BOK_ITEM IMJIN_ANBUN"   '임진신고번호 안분형태
    farr(22, 2) = "BOK_JEOK IMJIN_ANBUN"
    farr(22, 3) = 8
    farr(22, 4) = "AllowFloat:1,AllowNull:0"    '옵션


    farr(23, 1) = "BOK_ITEM YEAR"
    farr(23, 2) = "BOK_JEOK YEAR" '년도
    farr(23, 3) = 15
    farr(23, 4) = ""

    ' The key is built from config.SaName plus a pipe and a fixed label, so what is stored depends
    ' on configuration, while the second key stays the literal "BOK_JEOK TAKAL_TARGET".
    farr(24, 1) = config.SaName("BOK_ITEM TAKAL_TARGET") & "|계약자"
    farr(24, 2) = "BOK_JEOK TAKAL_TARGET"
    farr(24, 3) = 15
    farr(24, 4) = ""

    farr(25, 1) = "BOK_ITEM RKEYNO" '주보험등록번호
    ' Rows 25 to 28 leave the second key empty and share one "gong=" option string.
    farr(25, 2) = ""
    farr(25, 3) = 10
    farr(25, 4) = "gong=보건업무용"

    farr(26, 1) = "BOK_ITEM RKEYNO2"
    farr(26, 2) = ""
    farr(26, 3) = 10
    farr(26, 4) = "gong=보건업무용"

    farr(27, 1) = "BOK_ITEM 비고3"
    farr(27, 2) = ""
    farr(27, 3) = 15
    farr(27, 4) = "gong=보건업무용"

    farr(28, 1) = "BOK_ITEM 비고4"
    farr(28, 2) = ""
    farr(28, 3) = 15
    farr(28, 4) = "gong=보건업무용"


    ' Rows 29 to 32 are all width 1 and share the second key "juhui".
    farr(29, 1) = "BLJEOK SKIP1"  '사용자코드
    farr(29, 2) = "juhui"
    farr(29, 3) = 1
    farr(29, 4) = ""
    farr(30, 1) = "BLJEOK SKIP2"  '사용자코드
    farr(30, 2) = "juhui"
    farr(30, 3) = 1
    farr(30, 4) = ""
    farr(31, 1) = "BLJEOK  SKIP3"  '사용자코드
    farr(31, 2) = "juhui"
    farr(31, 3) = 1
    farr(31, 4) = ""
    farr(32, 1) = "BLJEOK  SKIP4"  '사용자코드
    farr(32, 2) = "juhui"
    farr(32, 3) = 1
    farr(32, 4) = ""


    farr(33, 1) = "BOK_JEOK KEY"         '사용자코드
    farr(33, 2) = "juhui"
    farr(33, 3) = 10
    farr(33, 4) = ""

    farr(34, 1) = "BOK_JEOK TREAT_TIME"  '진료시간
    farr(34, 2) = "juhui"
    farr(34, 3) = 10
    farr(34, 4) = ""

    farr(35, 1) = "juhui"
    farr(35, 2) = "BAN"               '담당의
    farr(35, 3) = 10
    farr(35, 4) = ""

    farr(36, 1) = "BOK_ITEM IWON"
    farr(36, 2) = "JUHUI" '입원
    farr(36, 3) = 10
    ' Rows 36 and 47 are the only ones carrying "usedate=", with nothing after the equals sign.
    farr(36, 4) = "usedate="

    farr(37, 1) = "JUHUI"
    farr(37, 2) = ""
    farr(37, 3) = 10       '입실
    farr(37, 4) = ""

    farr(38, 1) = "JUHUI"
    farr(38, 2) = ""
    farr(38, 3) = 3       '차트
    farr(38, 4) = ""

    farr(39, 1) = "BOK_ITEM PANJENNO"
    farr(39, 2) = ""
    farr(39, 3) = 10
    farr(39, 4) = ""

    farr(40, 1) = "BLITEM ocskey"
    farr(40, 2) = ""
    farr(40, 3) = 10
    farr(40, 4) = "xxocskey"

    farr(41, 1) = "BLITEM USER_CDE"
    farr(41, 2) = ""
    farr(41, 3) = 15
    farr(41, 4) = ""

    farr(42, 1) = "BOK_ITEM GALYAK"
    farr(42, 2) = ""
    farr(42, 3) = 15
    farr(42, 4) = ""

    farr(43, 1) = "BOK_ITEM GAYIU" '가입일
    farr(43, 2) = ""
    farr(43, 3) = 15
    farr(43, 4) = ""

    ' The key "BOK_ITEM SKIP1" appears again as row 48's key with width 16 instead of 15, so
    ' column-1 keys are not unique; the same holds for "juhui" and "JUHUI" in rows 35, 37, 38, 86
    ' and 87.
    farr(44, 1) = "BOK_ITEM SKIP1"  '가입일(공난)
    farr(44, 2) = ""
    farr(44, 3) = 15
    farr(44, 4) = ""

    farr(45, 1) = "BOK_ITEM COVENT"
    farr(45, 2) = ""
    farr(45, 3) = 15     '계약
    farr(45, 4) = ""

    farr(46, 1) = "POIS_NATION_CUSTOMER_YN"
    farr(46, 2) = ""
    farr(46, 3) = 15     '가족
    farr(46, 4) = ""

    ' This key repeats row 46's key with a pipe and label added, and its second key is a BOK_ITEM
    ' name rather than BOK_JEOK.
    farr(47, 1) = "POIS_NATION_CUSTOMER_YN|기초수급"
    farr(47, 2) = "BOK_ITEM BOJA"
    farr(47, 3) = 10     '가족
    farr(47, 4) = "usedate="

    farr(48, 1) = "BOK_ITEM SKIP1"
    farr(48, 2) = ""
    farr(48, 3) = 16  '년도
    farr(48, 4) = ""

    farr(49, 1) = "BOK_ITEM SKIP2"
    farr(49, 2) = ""
    farr(49, 3) = 16  '월
    farr(49, 4) = ""

    farr(50, 1) = "BOK_ITEM SKIP3"
    farr(50, 2) = ""
    farr(50, 3) = 16  '일
    farr(50, 4) = ""

    farr(51, 1) = "BOK_ITEM SIDI"
    farr(51, 2) = ""
    farr(51, 3) = 16  '시도
    farr(51, 4) = ""

    farr(52, 1) = "BOK_ITEM GOOGUN"
    farr(52, 2) = ""
    farr(52, 3) = 16  '구군
    farr(52, 4) = ""

    farr(53, 1) = "BOK_ITEM EUPMEON_DON"  '읍면동
    farr(53, 2) = ""
    farr(53, 3) = 10
    farr(53, 4) = ""

    farr(54, 1) = "BOK_ITEM SAN_NO"
    farr(54, 2) = ""
    farr(54, 3) = 15  '산번지
    farr(54, 4) = ""


    farr(55, 1) = "BOK_ITEM RI"
    farr(55, 2) = ""
    farr(55, 3) = 10  '리
    farr(55, 4) = ""
    farr(56, 1) = "BOK_ITEM SAMO_DULU"  '번지
    farr(56, 2) = ""
    farr(56, 3) = 10
    farr(56, 4) = ""
    farr(57, 1) = "BOK_ITEM WORIGEUN"
    farr(57, 2) = ""
    farr(57, 3) = 10
    farr(57, 4) = ""
    farr(58, 1) = "BOK_ITEM GWAN_CODE"
    farr(58, 2) = ""
    farr(58, 3) = 8
    ' Rows 58 to 60 share this one "gong=" option; row 64 is the only row that uses the option
    ' just below.
    farr(58, 4) = "gong=보건소관내번호"
    farr(59, 1) = "BOK_ITEM ID_CODE"
    farr(59, 2) = ""
    farr(59, 3) = 8
    farr(59, 4) = "gong=보건소관내번호"
    farr(60, 1) = "BOK_ITEM 작성자"
    farr(60, 2) = ""
    farr(60, 3) = 8
    farr(60, 4) = "gong=보건소관내번호"
    farr(61, 1) = "BOK_ITEM UPJONG"
    farr(61, 2) = ""
    farr(61, 3) = 8
    farr(61, 4) = ""
    farr(62, 1) = "BOK_ITEM BUSE_CODE"
    farr(62, 2) = ""
    farr(62, 3) = 8
    farr(62, 4) = ""
    farr(63, 1) = "BOK_ITEM GIBO_RATE"
    farr(63, 2) = ""
    farr(63, 3) = 6  '제왕적출술
    farr(63, 4) = ""
    farr(64, 1) = "BOK_ITEM JAHAP"
    farr(64, 2) = ""
    farr(64, 3) = 6
    farr(64, 4) = "gong=자동차보험"
    ' Rows 65 to 76 form four groups of three (BI1 to BI4, their _REC_CODE rows, then BI5 to BI8),
    ' all width 10; the "gong=" option is set on some rows of each group and empty on others.
    farr(65, 1) = "BOK_ITEM BI1"
    farr(65, 2) = ""
    farr(65, 3) = 10   '비중
    farr(65, 4) = ""
    ' Row 66's key can be replaced by config.cfgFPHANG1 at the end of the function; its width and
    ' option stay as set here.
    farr(66, 1) = "BOK_ITEM BI1_REC_CODE"
    farr(66, 2) = ""
    farr(66, 3) = 10
    farr(66, 4) = "gong=비중"
    ' Row 67's key can be replaced by config.cfgFPHANG2 at the end of the function; its width and
    ' option stay as set here.
    farr(67, 1) = "BOK_ITEM BI5"
    farr(67, 2) = "" '비중 지급번호
    farr(67, 3) = 10
    farr(67, 4) = "gong=비중"

    farr(68, 1) = "BOK_ITEM BI2"
    farr(68, 2) = ""
    farr(68, 3) = 10   '비중
    farr(68, 4) = ""
    farr(69, 1) = "BOK_ITEM BI2_REC_CODE"
    farr(69, 2) = ""
    farr(69, 3) = 10
    farr(69, 4) = ""
    farr(70, 1) = "BOK_ITEM BI6"
    farr(70, 2) = "" '지급번호
    farr(70, 3) = 10
    farr(70, 4) = "gong=비중"

    farr(71, 1) = "BOK_ITEM BI3"
    farr(71, 2) = ""
    farr(71, 3) = 10   '비중
    farr(71, 4) = "gong=비중"
    farr(72, 1) = "BOK_ITEM BI3_REC_CODE"
    farr(72, 2) = ""
    farr(72, 3) = 10
    farr(72, 4) = ""
    farr(73, 1) = "BOK_ITEM BI7"
    farr(73, 2) = "" '지급번호
    farr(73, 3) = 10
    farr(73, 4) = "gong=비중"

    farr(74, 1) = "BOK_ITEM BI4"
    farr(74, 2) = ""
    farr(74, 3) = 10   '비중
    farr(74, 4) = ""
    farr(75, 1) = "BOK_ITEM BI4_REC_CODE"
    farr(75, 2) = ""
    farr(75, 3) = 10
    farr(75, 4) = "gong=비중"
    farr(76, 1) = "BOK_ITEM BI8"
    farr(76, 2) = ""
    farr(76, 3) = 10
    farr(76, 4) = "gong=비중"


    farr(77, 1) = "BOK_ITEM  SKIP10_16EA"
    farr(77, 2) = ""
    farr(77, 3) = 10
    farr(77, 4) = ""
    farr(78, 1) = "BOK_ITEM  SKIP10_16EA_AMT"
    farr(78, 2) = ""
    farr(78, 3) = 10
    farr(78, 4) = ""
    farr(79, 1) = "BOK_ITEM  SKIP10_16EB"
    farr(79, 2) = ""
    farr(79, 3) = 10
    farr(79, 4) = ""
    farr(80, 1) = "BOK_ITEM  SKIP10_16EB_AMT"
    farr(80, 2) = ""
    farr(80, 3) = 10
    farr(80, 4) = ""
    farr(81, 1) = "BOK_ITEM  SKIP10_17EA"
    farr(81, 2) = ""
    farr(81, 3) = 10
    farr(81, 4) = ""
    farr(82, 1) = "BOK_ITEM  SKIP10_17EA_AMT"
    farr(82, 2) = ""
    farr(82, 3) = 10
    farr(82, 4) = ""
    farr(83, 1) = "BOK_ITEM  SKIP10_17EB"
    farr(83, 2) = ""
    ' Widths in this run step from 10 up to 16 at row 83, and rows 84 and 85 keep 16.
    farr(83, 3) = 16
    farr(83, 4) = ""
    farr(84, 1) = "BOK_ITEM  SKIP10_17EB_AMT"
    farr(84, 2) = ""
    farr(84, 3) = 16
    farr(84, 4) = ""

    farr(85, 1) = "BOK_ITEM  SKIP11"  '사용자코드
    farr(85, 2) = ""
    farr(85, 3) = 16
    farr(85, 4) = ""

    farr(86, 1) = "juhui"
    farr(86, 2) = ""
    farr(86, 3) = 10
    farr(86, 4) = ""

    farr(87, 1) = "juhui"
    farr(87, 2) = ""
    farr(87, 3) = 10
    farr(87, 4) = ""

    ' An empty or all-space cfgFPHANG1 keeps row 66's built-in key; any other value replaces only
    ' column 1, stored untrimmed, so a value of "  X " is written with its spaces. Trim is called
    ' on the setting directly, so it must not be Nothing.
    If config.cfgFPHANG1.Trim = "" Then
    Else
      farr(66, 1) = config.cfgFPHANG1
    End If

    ' Row 67 follows the same rule with cfgFPHANG2, checked separately, so either row, both or
    ' neither may change; these checks run after every literal is assigned, because moving them
    ' earlier would let the literals overwrite them.
    If config.cfgFPHANG2.Trim = "" Then
    Else
      farr(67, 1) = config.cfgFPHANG2
    End If

    ' Each call allocates a new array, so a caller that edits the result does not affect later
    ' calls.
    Return farr
  End Function


End Module
