Option Strict Off
Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic
Partial Module FreeFormUtil
    Function F018_품목조회화면(ByVal nForm As Integer) As Object
        Dim i, j, k As Short
        Dim nLen As Integer
        Dim 총길이, 총건수, c1Page As Single
        Dim strLen As String
        Dim rsTemp As DRbase
        Dim nRowCNT As Integer
        Dim a(,) As Object
        Dim zSelect As String
        Dim nCount As Integer
        Dim bTmp As Boolean
        Dim strTmp As String
        ' Rows run 0 to 98 and columns 0 to 5. Row 0 uses only column 0, for the query name. Rows
        ' 1 to 98 use columns 1 to 4 for caption, field name, width and format, and only a few
        ' rows fill column 5. Any cell not assigned below stays Nothing, so code that reads the
        ' table must allow for that.
        ReDim a(98, 5)
        strLen = STRZERO(LEN(xxPICEA), 2)
        ' An nForm of 18 picks its own query name. Every other value, including 0 or a negative
        ' number, falls through to the shared query name, so the rest of the table is the same for
        ' all forms.
        Select Case nForm
            Case 18
                a(0, 0) = "A_SEL_품목조회18"  '쿼리 #번호#
            Case Else
                a(0, 0) = "A_SEL_품목조회"  '쿼리 #번호#
        End Select
        ' Rows 1 to 5 have fixed widths and an empty format, so their widths stay the same when
        ' the format strings change.
        a(1, 1) = "거래처"  'Label1 캡션
        a(1, 2) = "거래처"  '조회필드 이름
        a(1, 3) = 7 '라벨길이
        a(1, 4) = ""  '필드 길이
        a(2, 1) = "품명"  'Label1 캡션
        a(2, 2) = "품명"  '조회필드 이름
        a(2, 3) = 15 '라벨길이
        a(2, 4) = ""  '필드 길이
        a(3, 1) = "규격"  'Label1 캡션
        a(3, 2) = "규격"  '조회필드 이름
        a(3, 3) = 20 '라벨길이
        a(3, 4) = ""  '필드 길이
        a(4, 1) = "재질"  'Label1 캡션
        a(4, 2) = "재질"  '조회필드 이름
        a(4, 3) = 15 '라벨길이
        a(4, 4) = ""  '필드 길이
        a(5, 1) = "단위"  'Label1 캡션
        a(5, 2) = "단위"  '조회필드 이름
        a(5, 3) = 10 '라벨길이
        a(5, 4) = ""  '필드 길이 
        a(6, 1) = "거래처처리"  'Label1 캡션
        a(6, 2) = "처리"  '조회필드 이름
        ' This width is taken from the length of xxPICEA, so the column grows or shrinks with that
        ' string. It is the only xxPICEA row that does not add the extra character used on rows
        ' like 12.
        a(6, 3) = LEN(xxPICEA)
        a(6, 4) = xxPICEA  '필드 길이 
        ' Rows 7 to 10 share one caption and one format but read four different fields, so the
        ' grid shows the same heading over each. Rows 8 and 9 may be renamed from configuration at
        ' the end.
        a(7, 1) = "거 래 처"
        a(7, 2) = "거래처"
        a(7, 3) = LEN(xxPICPR)
        a(7, 4) = xxPICPR
        a(8, 1) = "거 래 처"
        a(8, 2) = "거래처2"
        a(8, 3) = LEN(xxPICPR)
        a(8, 4) = xxPICPR
        a(9, 1) = "거 래 처"
        a(9, 2) = "거래처3"
        a(9, 3) = LEN(xxPICPR)
        a(9, 4) = xxPICPR
        a(10, 1) = "거 래 처"
        a(10, 2) = "거래처4"
        a(10, 3) = LEN(xxPICPR)
        a(10, 4) = xxPICPR

        a(11, 1) = "거래처코드"
        a(11, 2) = "거래처코드"
        a(11, 3) = 13
        a(11, 4) = ""
        a(12, 1) = "품 목 번 호"
        a(12, 2) = "품목번호"
        ' The width is one more than the format length: a 10-character xxPICEA gives a width of
        ' 11. Changing xxPICEA changes the width of every row built this way.
        a(12, 3) = LEN(xxPICEA) + 1
        a(12, 4) = xxPICEA
        a(13, 1) = "품 목 번 호"
        a(13, 2) = "품목번호2"
        a(13, 3) = LEN(xxPICEA) + 1
        a(13, 4) = xxPICEA

        a(14, 1) = "제조사번호"
        a(14, 2) = "제조사번호"
        a(14, 3) = 16
        a(14, 4) = ""
        ' The width is fixed at 13 even though a format is set. Unlike rows 12 and 13, this column
        ' does not follow the length of xxPICEA.
        a(15, 1) = "구 분"
        a(15, 2) = "구분"
        a(15, 3) = 13
        a(15, 4) = xxPICEA

        a(16, 1) = "주요포장"
        a(16, 2) = "주요포장"
        a(16, 3) = 6
        a(16, 4) = ""
        a(17, 1) = "제조사"
        a(17, 2) = "제조사"
        a(17, 3) = LEN(xxPICPR)
        a(17, 4) = xxPICPR
        a(18, 1) = "제조사"
        a(18, 2) = "제조사2"
        a(18, 3) = LEN(xxPICPR)
        a(18, 4) = xxPICPR

        a(19, 1) = "상품코드/영업코드"
        a(19, 2) = "상품코드"
        a(19, 3) = 14
        ' Rows 19 to 25 with code columns pair a fixed width of 14 with a format built by STRZERO
        ' from 0 and the same count of 14. Width and format both rest on that one number, so
        ' change them together.
        a(19, 4) = STRZERO(0, 14)

        a(20, 1) = "거래처코드/매입코드"
        a(20, 2) = "거래처코드2"
        a(20, 3) = 14
        a(20, 4) = STRZERO(0, 14)
        a(21, 1) = "회원사코드/매출코드"
        a(21, 2) = "거래처코드3"
        a(21, 3) = 14
        a(21, 4) = STRZERO(0, 14)

        a(22, 1) = "본사코드/구입코드"
        a(22, 2) = "거래처코드4"
        a(22, 3) = 14
        a(22, 4) = STRZERO(0, 14)

        a(23, 1) = "제조사번호"
        a(23, 2) = "제조사번호2"
        a(23, 3) = LEN(xxPICEA) + 1
        a(23, 4) = xxPICEA

        a(24, 1) = "약가코드"
        a(24, 2) = "약가코드"
        a(24, 3) = 14
        a(24, 4) = STRZERO(0, 14)

        a(25, 1) = "보험코드"
        a(25, 2) = "보험코드"
        a(25, 3) = 14
        a(25, 4) = STRZERO(0, 14)
        a(26, 1) = "창고"
        a(26, 2) = "창고"
        a(26, 3) = 10
        a(26, 4) = ""
        a(27, 1) = "위치"
        a(27, 2) = "위치"
        a(27, 3) = 10
        a(27, 4) = ""
        a(28, 1) = "대량할인정책"
        a(28, 2) = "대량할인정책"
        a(28, 3) = 7
        a(28, 4) = ""
        a(29, 1) = "거래처할인정책"
        a(29, 2) = "거래처할인정책"
        a(29, 3) = 7
        a(29, 4) = ""
        a(30, 1) = "고정운임"
        a(30, 2) = "고정화물운임"
        a(30, 3) = 7
        a(30, 4) = ""
        a(31, 1) = "GDE상태"
        a(31, 2) = "GDE상태"
        a(31, 3) = 8
        a(31, 4) = ""
        a(32, 1) = "매출부가세"
        a(32, 2) = "부가세"
        a(32, 3) = 6
        a(32, 4) = ""

        a(33, 1) = "BARCODE"
        a(33, 2) = "BARCODE"
        a(33, 3) = 15
        a(33, 4) = ""

        ' Row 34 is the only row whose field name depends on configuration. When cfgFWORK equals
        ' 31 it reads a different field, with a shorter caption and a fixed width of 8. Every
        ' other value uses the longer field name and a width derived from xxPICEA.
        If cfgFWORK = 31 Then
            a(34, 1) = "사업자등록번호"
            a(34, 2) = "사업자등록번호"
            a(34, 3) = 8
            a(34, 4) = xxPICEA
        Else
            a(34, 1) = "거래처사업자등록번호"
            a(34, 2) = "거래처사업자등록번호"
            a(34, 3) = LEN(xxPICEA) + 1
            a(34, 4) = xxPICEA
        End If
        a(35, 1) = "업태"
        a(35, 2) = "업태"
        a(35, 3) = LEN(xxPICPR)
        a(35, 4) = xxPICPR
        a(36, 1) = "업종"
        a(36, 2) = "업종"
        a(36, 3) = LEN(xxPICPR)
        a(36, 4) = xxPICPR
        a(37, 1) = "우편번호"
        a(37, 2) = "우편번호"
        a(37, 3) = LEN(xxPICEA) + 1
        a(37, 4) = xxPICEA

        a(38, 1) = "주    소"
        a(38, 2) = "주소"
        a(38, 3) = LEN(xxPICPR)
        a(38, 4) = xxPICPR
        a(39, 1) = "금형번호"
        a(39, 2) = "금형번호"
        a(39, 3) = 14
        a(39, 4) = ""

        a(40, 1) = "전화번호"
        a(40, 2) = "전화번호"
        a(40, 3) = LEN(xxPICPR)
        a(40, 4) = xxPICPR
        a(41, 1) = "전자메일"
        a(41, 2) = "전자메일"
        a(41, 3) = LEN(xxPICPR)
        a(41, 4) = xxPICPR

        a(42, 1) = "휴대폰번호"
        a(42, 2) = "휴대폰번호"
        a(42, 3) = LEN(xxPICPR)
        a(42, 4) = xxPICPR
        a(43, 1) = "담당자"
        a(43, 2) = "담당자"
        a(43, 3) = LEN(xxPICPR)
        a(43, 4) = xxPICPR
        a(44, 1) = "거래은행"
        a(44, 2) = "거래은행"
        a(44, 3) = LEN(xxPICPR)
        a(44, 4) = xxPICPR
        a(45, 1) = "계좌번호"
        a(45, 2) = "계좌번호"
        a(45, 3) = 16
        a(45, 4) = ""
        a(46, 1) = "연락담당자"
        a(46, 2) = "연락담당자"
        a(46, 3) = LEN(xxPICPR)
        a(46, 4) = xxPICPR
        a(47, 1) = "거래처LOT"
        a(47, 2) = "거래처LOT"
        a(47, 3) = LEN(xxPICPR)
        a(47, 4) = xxPICPR
        a(48, 1) = "제조사LOT"
        a(48, 2) = "제조사LOT"
        a(48, 3) = 8
        a(48, 4) = ""

        a(49, 1) = "바코드"
        a(49, 2) = "바코드"
        a(49, 3) = 8
        a(49, 4) = ""
        a(50, 1) = "약가구분"
        a(50, 2) = "약가구분"
        a(50, 3) = LEN(xxPICEA)
        a(50, 4) = xxPICEA

        a(51, 1) = "회계처리"
        a(51, 2) = "회계처리"
        a(51, 3) = LEN(xxPICEA)
        a(51, 4) = xxPICEA

        a(52, 1) = "회계계정과목"
        a(52, 2) = "회계계정과목"
        a(52, 3) = LEN(xxPICPR)
        a(52, 4) = xxPICPR
        a(53, 1) = "제조년월"
        a(53, 2) = "제조년월"
        a(53, 3) = 4
        a(53, 4) = ""
        a(54, 1) = "출시년월"
        a(54, 2) = "출시년월"
        a(54, 3) = 10
        a(54, 4) = ""
        a(55, 1) = "제조기준가격"
        a(55, 2) = "제조기준"
        a(55, 3) = 16
        a(55, 4) = ""
        a(56, 1) = "승인번호"
        a(56, 2) = "승인번호"
        a(56, 3) = 6
        a(56, 4) = ""
        a(57, 1) = "허가번호"
        a(57, 2) = "허가번호"
        a(57, 3) = 6
        a(57, 4) = ""
        a(58, 1) = "약가번호"
        a(58, 2) = "약가번호"
        a(58, 3) = 6
        a(58, 4) = ""
        a(59, 1) = "입금처 계정코드"
        a(59, 2) = "입금처계정코드"
        a(59, 3) = 17
        a(59, 4) = ""
        a(60, 1) = "냉동정보"
        a(60, 2) = "냉동정보"
        a(60, 3) = 10
        a(60, 4) = ""
        a(61, 1) = "대리점단가"
        a(61, 2) = "대리점단가"
        a(61, 3) = 10
        a(61, 4) = ""

        ' Box rows 62 and 63 take their width from the length of xxPIC박스 plus one. Row 64 has a
        ' fixed width of 6 and no format, so the three box columns are not sized alike.
        a(62, 1) = "박    스(1)"
        a(62, 2) = "박스(1)"
        a(62, 3) = LEN(xxPIC박스) + 1
        a(62, 4) = xxPIC박스
        a(63, 1) = "박    스(2)"
        a(63, 2) = "박스(2)"
        a(63, 3) = LEN(xxPIC박스) + 1
        a(63, 4) = xxPIC박스
        a(64, 1) = "박    스(3)"
        a(64, 2) = "박스(3)"
        a(64, 3) = 6
        a(64, 4) = ""
        a(65, 1) = "주력품번"
        a(65, 2) = "주력품번"
        a(65, 3) = 10
        a(65, 4) = ""
        ' The width is fixed at 10 while a format is set. Row 67 just below derives its width from
        ' the format length instead.
        a(66, 1) = "제조사번호+품목명"
        a(66, 2) = "제조사번호+품목명"
        a(66, 3) = 10
        a(66, 4) = xxPICEA
        a(67, 1) = "제조사번호+규격"
        a(67, 2) = "제조사번호+규격"
        a(67, 3) = LEN(xxPICEA) + 1
        a(67, 4) = xxPICEA
        a(68, 1) = "MG번호"
        a(68, 2) = "MG번호"
        a(68, 3) = LEN(xxPICEA) + 1
        a(68, 4) = xxPICEA

        a(69, 1) = "물성검사적요"
        a(69, 2) = "물성검사적요"
        a(69, 3) = LEN(xxPICEA) + 1
        a(69, 4) = xxPICEA

        a(70, 1) = "가입신청서일자"
        a(70, 2) = "가입신청서일자"
        ' LEN("") is 0, so this width always comes out as 1.
        a(70, 3) = LEN("") + 1
        a(70, 4) = ""

        a(71, 1) = "무역업고유번호"
        a(71, 2) = "무역업고유번호"
        a(71, 3) = 16
        a(71, 4) = ""

        a(72, 1) = "협회비가입일"
        a(72, 2) = "협회비가입일"
        a(72, 3) = 10
        a(72, 4) = ""
        a(73, 1) = "협회비탈퇴일"
        a(73, 2) = "협회비탈퇴일"
        a(73, 3) = 10
        a(73, 4) = ""
        a(74, 1) = "의약품외"
        a(74, 2) = "의약품외"
        a(74, 3) = 8
        a(74, 4) = ""
        a(75, 1) = "거래처채권생성번호"
        a(75, 2) = "거래처채권생성번호"
        a(75, 3) = 15
        a(75, 4) = ""
        ' Rows 76 to 90 are each filled on one line with width 0 and an empty format. They are
        ' among the few rows that also set column 5. The caller decides how a width of 0 is shown.
        a(76, 1) = "추가코드1" : a(76, 2) = "추가코드1" : a(76, 3) = 0 : a(76, 4) = "" : a(76, 5) = ""
        a(77, 1) = "추가코드2" : a(77, 2) = "추가코드2" : a(77, 3) = 0 : a(77, 4) = "" : a(77, 5) = ""
        a(78, 1) = "추가코드3" : a(78, 2) = "추가코드3" : a(78, 3) = 0 : a(78, 4) = "" : a(78, 5) = ""
        a(79, 1) = "추가코드4" : a(79, 2) = "추가코드4" : a(79, 3) = 0 : a(79, 4) = "" : a(79, 5) = ""
        a(80, 1) = "추가코드5" : a(80, 2) = "추가코드5" : a(80, 3) = 0 : a(80, 4) = "" : a(80, 5) = ""

        a(81, 1) = "추가코드6" : a(81, 2) = "추가코드6" : a(81, 3) = 0 : a(81, 4) = "" : a(81, 5) = ""
        a(82, 1) = "추가코드7" : a(82, 2) = "추가코드7" : a(82, 3) = 0 : a(82, 4) = "" : a(82, 5) = ""
        a(83, 1) = "추가코드8" : a(83, 2) = "추가코드8" : a(83, 3) = 0 : a(83, 4) = "" : a(83, 5) = ""
        a(84, 1) = "추가코드9" : a(84, 2) = "추가코드9" : a(84, 3) = 0 : a(84, 4) = "" : a(84, 5) = ""
        a(85, 1) = "추가코드10" : a(85, 2) = "추가코드10" : a(85, 3) = 0 : a(85, 4) = "" : a(85, 5) = ""
        a(86, 1) = "추가코드11" : a(86, 2) = "추가코드11" : a(86, 3) = 0 : a(86, 4) = "" : a(86, 5) = ""
        a(87, 1) = "추가코드12" : a(87, 2) = "추가코드12" : a(87, 3) = 0 : a(87, 4) = "" : a(87, 5) = ""
        a(88, 1) = "추가코드13" : a(88, 2) = "추가코드13" : a(88, 3) = 0 : a(88, 4) = "" : a(88, 5) = ""
        a(89, 1) = "추가코드14" : a(89, 2) = "추가코드14" : a(89, 3) = 0 : a(89, 4) = "" : a(89, 5) = ""
        a(90, 1) = "추가코드15" : a(90, 2) = "추가코드15" : a(90, 3) = 0 : a(90, 4) = "" : a(90, 5) = ""

        ' Rows 91, 92, 94 and 96 use the same format-length-plus-one width as row 12, so they also
        ' follow changes to xxPICEA.
        a(91, 1) = "EDP CODE"
        a(91, 2) = "EDP CODE"
        a(91, 3) = LEN(xxPICEA) + 1
        a(91, 4) = xxPICEA
        a(92, 1) = "MODEL NO."
        a(92, 2) = "MODEL NO."
        a(92, 3) = LEN(xxPICEA) + 1
        a(92, 4) = xxPICEA
        a(93, 1) = "발주일"
        a(93, 2) = "발주일"
        ' Rows 93, 95, 97 and 98 also get width 0, and of these only 93 and 95 set column 5.
        a(93, 3) = 0
        a(93, 4) = "" : a(93, 5) = ""
        a(94, 1) = "전표번호"
        a(94, 2) = "전표번호"
        a(94, 3) = LEN(xxPICEA) + 1
        a(94, 4) = xxPICEA : a(94, 5) = ""

        a(95, 1) = "운임그룹"
        a(95, 2) = "운임그룹"
        a(95, 3) = 0
        a(95, 4) = "" : a(95, 5) = ""

        a(96, 1) = "중분류번호"
        a(96, 2) = "중분류번호"
        a(96, 3) = LEN(xxPICEA) + 1
        a(96, 4) = xxPICEA

        a(97, 1) = "계약유형"
        a(97, 2) = "계약유형"
        a(97, 3) = 0
        a(97, 4) = ""

        a(98, 1) = "영업과처리"
        a(98, 2) = "영업과처리"
        a(98, 3) = 0
        a(98, 4) = ""


        '기능설명 => 해당 조회를 기능설명 탭에 따로 설명
        '테이블 => 조회가 구성된 테이블 설명
        '파라메타 => 조회에서 사용되어지는 파라메타에 대하여
        '버그설명 => 조회시 문제점에 대한 설명
        '해당그리드에서 생성된 필드 => 그리드의 조회결과 따로 설명
        If cfgFPHANG1.Trim <> "" Then
            ' Because of Trim, a setting of only spaces counts as empty and leaves the built-in
            ' captions alone. If cfgFPHANG1 is "X", row 8's caption becomes "X" and row 20's
            ' becomes "X 코드", so the two related columns are renamed together.
            a(8, 1) = cfgFPHANG1
            a(20, 1) = cfgFPHANG1 & " 코드"
        End If
        If cfgFPHANG2.Trim <> "" Then
            ' cfgFPHANG2 works the same way for rows 9 and 21. Row 21's built-in caption is
            ' replaced by the setting followed by " 코드".
            a(9, 1) = cfgFPHANG2
            a(21, 1) = cfgFPHANG2 & " 코드"
        End If
        If cfgFPHANG3.Trim <> "" Then
            ' cfgFPHANG3 renames only row 14's caption. It has no paired code row, so row 23,
            ' which shares row 14's default caption, keeps it.
            a(14, 1) = cfgFPHANG3
        End If

        ' The overrides run after the whole table is built, so they win over the captions set
        ' above. Moving them earlier would let the fixed assignments overwrite them. The array is
        ' returned as Object, so the caller must treat it as a two-dimensional array indexed by
        ' row and column.
        Return a
    End Function

End Module
