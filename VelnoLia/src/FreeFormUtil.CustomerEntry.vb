Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds and returns the layout table for the trading-partner registration form as a
    ''' two-dimensional array boxed in an Object. Cell (0, 0) holds the form name, and rows 1 to 55
    ''' each describe one field, in the order they are listed. Every call allocates a fresh array,
    ''' so a caller can change its copy without affecting later calls. Because Option Strict is Off,
    ''' callers receive an untyped Object and must index it as a two-dimensional array themselves.
    ''' </summary>
    Function F021_거래처등록화면() As Object
        ' Visual Basic array bounds are inclusive, so this gives 56 rows (0 to 55) and 5 columns
        ' (0 to 4). Adding a field past row 55 needs this bound raised first, or the assignment
        ' throws IndexOutOfRangeException. Cells never assigned stay Nothing: column 0 of rows 1
        ' to 55, and columns 1 to 4 of row 0.
        Dim FF(55, 4) As Object


        'FreeForm 이름
        FF(0, 0) = "거래처등록"

        ' Every field row uses the same four cells: column 1 is the label, column 2 the column
        ' code, column 3 the width as an integer, and column 4 a flag string. An empty flag marks
        ' an ordinary field. Width 5 here is the smallest in the table.
        FF(1, 1) = "합병거래처"
        FF(1, 2) = "CF16"
        FF(1, 3) = 5
        FF(1, 4) = ""
        FF(2, 1) = "거 래 처"
        FF(2, 2) = "CF15"
        FF(2, 3) = 20
        FF(2, 4) = ""
        FF(3, 1) = "거래처번호"
        FF(3, 2) = "BF04"
        FF(3, 3) = 14
        FF(3, 4) = ""
        FF(4, 1) = "거 래 처 명"
        FF(4, 2) = "AF03"
        FF(4, 3) = 14
        FF(4, 4) = ""
        FF(5, 1) = "상 호 명"
        FF(5, 2) = "AF04"
        FF(5, 3) = 14
        FF(5, 4) = ""
        FF(6, 1) = "대 표 자"
        FF(6, 2) = "AF05"
        FF(6, 3) = 14
        FF(6, 4) = ""
        FF(7, 1) = "주 민 번 호"
        FF(7, 2) = "BF08"
        FF(7, 3) = 14
        FF(7, 4) = ""
        FF(8, 1) = "소 재 지"
        FF(8, 2) = "AF06"
        FF(8, 3) = 14
        FF(8, 4) = ""
        FF(9, 1) = "사업자등록번호"
        FF(9, 2) = "BF01"
        FF(9, 3) = 14
        FF(9, 4) = ""
        FF(10, 1) = "업태업종"
        ' This is the only entry whose code cell joins two codes with a hyphen, so anything that
        ' reads column 2 as a single code must allow for this one.
        FF(10, 2) = "BF02-BF03"
        FF(10, 3) = 22
        FF(10, 4) = ""
        FF(11, 1) = "전 화 번 호1"
        FF(11, 2) = "AF07"
        FF(11, 3) = 8
        FF(11, 4) = ""
        FF(12, 1) = "전 화 번 호2"
        FF(12, 2) = "AF09"
        FF(12, 3) = 8
        FF(12, 4) = ""
        FF(13, 1) = "팩 스 번 호"
        FF(13, 2) = "AF08"
        FF(13, 3) = 14
        FF(13, 4) = ""
        FF(14, 1) = "홈페이지"
        FF(14, 2) = "AF10"
        FF(14, 3) = 12
        FF(14, 4) = ""
        FF(15, 1) = "E-MAIL"
        FF(15, 2) = "AF37"
        FF(15, 3) = 13
        FF(15, 4) = ""
        FF(16, 1) = "주 거 래 은 행"
        FF(16, 2) = "AF43"
        FF(16, 3) = 30
        FF(16, 4) = ""
        FF(17, 1) = "계 좌 번 호"
        FF(17, 2) = "BF11"
        FF(17, 3) = 13
        FF(17, 4) = ""
        FF(18, 1) = "담 당 자"
        FF(18, 2) = "AF35"
        FF(18, 3) = 24
        FF(18, 4) = ""
        FF(19, 1) = "담당자 전화"
        FF(19, 2) = "AF36"
        FF(19, 3) = 24
        FF(19, 4) = ""
        FF(20, 1) = "(세금)계산서 E-mail"
        FF(20, 2) = "BF10"
        FF(20, 3) = 45
        FF(20, 4) = ""
        FF(21, 1) = "할 인 율(%)"
        FF(21, 2) = "AF13"
        FF(21, 3) = 12
        FF(21, 4) = ""
        FF(22, 1) = "비       고"
        FF(22, 2) = "BF12"
        FF(22, 3) = 43
        FF(22, 4) = ""
        FF(23, 1) = "입 력 자"
        FF(23, 2) = "AF16"
        FF(23, 3) = 10
        FF(23, 4) = ""
        FF(24, 1) = "최종수정자"
        FF(24, 2) = "AF39"
        FF(24, 3) = 8
        FF(24, 4) = ""
        FF(25, 1) = "입력/수정일자"
        FF(25, 2) = "AF17"
        FF(25, 3) = 18
        FF(25, 4) = ""
        FF(26, 1) = "사용"
        FF(26, 2) = "AF40"
        FF(26, 3) = 8
        FF(26, 4) = ""
        FF(27, 1) = "평점"
        FF(27, 2) = "AF41"
        FF(27, 3) = 9
        FF(27, 4) = ""
        FF(28, 1) = "판매담당"
        FF(28, 2) = "AF42"
        FF(28, 3) = 9
        FF(28, 4) = ""
        FF(29, 1) = "거래유형"
        FF(29, 2) = "AF18"
        FF(29, 3) = 7
        FF(29, 4) = ""
        FF(30, 1) = "거래유형2"
        FF(30, 2) = "BF07"
        FF(30, 3) = 7
        FF(30, 4) = ""
        FF(31, 1) = "거래처순번"
        FF(31, 2) = "BF05"
        FF(31, 3) = 6
        ' Rows 31 to 33 are the only rows whose column 4 holds 숨김; every other row uses either an
        ' empty string or 잠금.
        FF(31, 4) = "숨김"
        FF(32, 1) = "사업장설명"
        FF(32, 2) = "BF09"
        FF(32, 3) = 15
        FF(32, 4) = "숨김"
        FF(33, 1) = "배송지연락처"
        FF(33, 2) = "BF06"
        FF(33, 3) = 15
        FF(33, 4) = "숨김"

        '미수금코드
        FF(34, 1) = "미수금관리코드"
        FF(34, 2) = "AF50"
        FF(34, 3) = 34
        FF(34, 4) = ""
        '매입단가코드
        FF(35, 1) = "매입단가관리코드"
        FF(35, 2) = "AF51"
        FF(35, 3) = 35
        FF(35, 4) = ""
        '매입적립금적용률
        FF(36, 1) = "매입적립금적용률"
        FF(36, 2) = "AF46"
        FF(36, 3) = 30
        FF(36, 4) = ""
        '매출단가
        FF(37, 1) = "매출단가"
        FF(37, 2) = "AF66"
        FF(37, 3) = 30
        FF(37, 4) = ""
        '매입가중치
        FF(38, 1) = "매입가중치"
        FF(38, 2) = "AF63"
        FF(38, 3) = 22
        FF(38, 4) = ""
        '매출가중치
        FF(39, 1) = "매출가중치"
        FF(39, 2) = "AF64"
        FF(39, 3) = 10
        ' Rows 39 and 40 are the only rows flagged 잠금, and both have width 10. Row 40 has no
        ' heading comment of its own and sits under the one above row 39.
        FF(39, 4) = "잠금"
        FF(40, 1) = "수수료"
        FF(40, 2) = "AF65"
        FF(40, 3) = 10
        FF(40, 4) = "잠금"

        '구분
        FF(41, 1) = "구         분"
        FF(41, 2) = "CF08"
        FF(41, 3) = 15
        FF(41, 4) = ""
        '입금계좌번호
        FF(42, 1) = "입금계좌번호"
        FF(42, 2) = "CF03"
        FF(42, 3) = 8
        FF(42, 4) = ""
        '출금계좌번호
        FF(43, 1) = "출금계좌번호"
        FF(43, 2) = "CF07"
        FF(43, 3) = 8
        FF(43, 4) = ""
        '매출적립금
        FF(44, 1) = "매출적립금"
        FF(44, 2) = "CF10"
        FF(44, 3) = 13
        FF(44, 4) = ""
        '매출적립금적용률
        FF(45, 1) = "매출적립금적용률"
        FF(45, 2) = "CF12"
        FF(45, 3) = 8
        FF(45, 4) = ""
        '매입적립금
        FF(46, 1) = "매입적립금"
        FF(46, 2) = "CF14"
        FF(46, 3) = 10
        FF(46, 4) = ""
        '관리자
        FF(47, 1) = "관 리 자"
        FF(47, 2) = "BF15"
        FF(47, 3) = 8
        FF(47, 4) = ""
        '채권(매출).채무.수금.지급.적립
        FF(48, 1) = "채 권(매 출)"
        ' The heading comment above row 48 covers rows 48 to 52 as one group, which use the
        ' consecutive codes BF16 to BF20. Most of the group has width 8, except row 51, which has
        ' width 12.
        FF(48, 2) = "BF16"
        FF(48, 3) = 8
        FF(48, 4) = ""
        FF(49, 1) = "채         무"
        FF(49, 2) = "BF17"
        FF(49, 3) = 8
        FF(49, 4) = ""
        FF(50, 1) = "수         금"
        FF(50, 2) = "BF18"
        FF(50, 3) = 8
        FF(50, 4) = ""
        FF(51, 1) = "지         급"
        FF(51, 2) = "BF19"
        FF(51, 3) = 12
        FF(51, 4) = ""
        FF(52, 1) = "적         립"
        FF(52, 2) = "BF20"
        FF(52, 3) = 8
        FF(52, 4) = ""
        FF(53, 1) = "출고처"
        FF(53, 2) = "BF13"
        FF(53, 3) = 22
        FF(53, 4) = ""
        FF(54, 1) = "소속"
        FF(54, 2) = "CF02"
        FF(54, 3) = 22
        FF(54, 4) = ""
        FF(55, 1) = "ENC 담당"
        FF(55, 2) = "CF09"
        FF(55, 3) = 8
        FF(55, 4) = ""
        ' The table is returned with no check that rows are filled, so each of rows 1 to 55 must
        ' keep all four cells assigned above.
        Return FF
    End Function
End Module
