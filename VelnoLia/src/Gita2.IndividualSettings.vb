#Region "Imports"
Imports dznet
Imports System.Web
Imports System.Web.Mail
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

#End Region
Partial Public Class Gita2
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
#Region " 변수 선언 "
#End Region
#Region " 구현부 "

    '''<summary>
    ''' 개별처리환경 설정  : SPEAR 데이터
    ''' </summary>
    ''' <remarks> </remarks>
    Function LoadGita8_개별처리환경() As System.Array

        ' Builds and returns a two-dimensional Object table in which each row is one
        ' department: column 1 holds the department name, the following columns hold its
        ' work-unit names, and the remaining cells are filled with 0 or an empty string.
        ' Column 0 holds a small integer or an empty string. An 87-row table is built first
        ' and set as the result. If the global MAINWORK equals "창원", a separate 26-row table
        ' is then built and replaces that result. Row 1 also reads the value of the external
        ' aFWORK at call time. Every call allocates new arrays, so a caller may change the
        ' returned table without affecting later calls.
        Dim RtnArray(,) As Object


        '▣개별처리환경 설정  : SPEAR 데이터 : [Start]

        ReDim RtnArray(86, 9)

        ' Row 0 fixes the layout every later row follows: four work units fill columns 2
        ' through 5, and columns 6 to 9 hold the padding value 0. A reader that walks from
        ' column 2 and stops at the first 0 finds four units here. Every row in both tables
        ' assigns all ten columns, so no cell is ever left as Nothing.
        RtnArray(0, 0) = 0
        RtnArray(0, 1) = "자동화"
        RtnArray(0, 2) = "자동화01"
        RtnArray(0, 3) = "자동화02"
        RtnArray(0, 4) = "자동화03"
        RtnArray(0, 5) = "자동화04"
        RtnArray(0, 6) = 0
        RtnArray(0, 7) = 0
        RtnArray(0, 8) = 0
        RtnArray(0, 9) = 0

        ' Column 0 is 1 here where most rows have 0; this function never reads column 0, and
        ' it only passes the value on. Only columns 2 and 3 are fixed names in this row.
        RtnArray(1, 0) = 1
        RtnArray(1, 1) = "절삭"
        RtnArray(1, 2) = "절삭01"
        RtnArray(1, 3) = "절삭02"
        ' The fourth cell of this row is not a literal but the current value of aFWORK, read
        ' when the function runs. What a caller sees in row 1, column 4 therefore depends on
        ' that external state, and may be 0, an empty string or a name. A scan that stops on
        ' padding can end at column 4 or go on to column 5, depending on that value.
        RtnArray(1, 4) = aFWORK
        RtnArray(1, 5) = 0
        RtnArray(1, 6) = 0
        RtnArray(1, 7) = 0
        RtnArray(1, 8) = 0
        RtnArray(1, 9) = 0

        ' This row fills columns 2 through 7 with six work units, so column 8 is its first
        ' padding cell. Its column 0 value of 3 is the largest number in either table.
        RtnArray(2, 0) = 3
        RtnArray(2, 1) = "글라스실란트"
        RtnArray(2, 2) = "프라이머작업"
        RtnArray(2, 3) = "글라스부착"
        RtnArray(2, 4) = "실란트압착&건조"
        RtnArray(2, 5) = "우레탄도막방수"
        RtnArray(2, 6) = "성형IND시일링안착"
        RtnArray(2, 7) = "IND라인"
        RtnArray(2, 8) = 0
        RtnArray(2, 9) = 0

        ' This is one of the few rows that uses column 8. Seven work units fill columns 2
        ' through 8, and only column 9 is padding. Column 9 is 0 in every row of both tables,
        ' so the table is never filled beyond column 8.
        RtnArray(3, 0) = 0
        RtnArray(3, 1) = "마스터도장"
        RtnArray(3, 2) = "프라이머작업"
        RtnArray(3, 3) = "졸업판작업"
        RtnArray(3, 4) = "브레이스도포"
        RtnArray(3, 5) = "헤드램프"
        RtnArray(3, 6) = "레인가니쉬"
        RtnArray(3, 7) = "실링도포"
        RtnArray(3, 8) = "후드싸운드"
        RtnArray(3, 9) = 0

        ' Six work units run through column 7. The branch table's copy of this department
        ' keeps only the first four, so the work-unit count depends on which table is
        ' returned.
        RtnArray(4, 0) = 0
        RtnArray(4, 1) = "부품조립"
        RtnArray(4, 2) = "연료탱크"
        RtnArray(4, 3) = "배기,머그라인"
        RtnArray(4, 4) = "휠하우스고무"
        RtnArray(4, 5) = "앞범퍼안착"
        RtnArray(4, 6) = "Air Spring"
        RtnArray(4, 7) = "자동차검사"
        RtnArray(4, 8) = 0
        RtnArray(4, 9) = 0
        ' Six work units here as well. The branch version of row 5 stops after "써브메인" and sets
        ' columns 6 and 7 to 0.
        RtnArray(5, 0) = 0
        RtnArray(5, 1) = "일반조립"
        RtnArray(5, 2) = "Fender"
        RtnArray(5, 3) = "두레박"
        RtnArray(5, 4) = "Hood"
        RtnArray(5, 5) = "써브메인"
        RtnArray(5, 6) = "사이드메인"
        RtnArray(5, 7) = "휠"
        RtnArray(5, 8) = 0
        RtnArray(5, 9) = 0
        ' Column 2 repeats the department name "설치판매" as its first work unit, so a name in
        ' column 1 can also appear as a unit under the same row. Column 0 is 1 here but 2 in
        ' the branch table's row 6.
        RtnArray(6, 0) = 1
        RtnArray(6, 1) = "설치판매"
        RtnArray(6, 2) = "설치판매"
        RtnArray(6, 3) = "파워유니트"
        RtnArray(6, 4) = "전기 중계함(S/V)"
        RtnArray(6, 5) = "MTC"
        RtnArray(6, 6) = 0
        RtnArray(6, 7) = 0
        RtnArray(6, 8) = 0
        RtnArray(6, 9) = 0
        ' Four work units fill columns 2 to 5. The branch table's row 7 has the same names but
        ' stores "" rather than 0 in column 6, which shows that both placeholder forms occur.
        RtnArray(7, 0) = 0
        RtnArray(7, 1) = "조립"
        RtnArray(7, 2) = "부품조립"
        RtnArray(7, 3) = "몰딩+아대"
        RtnArray(7, 4) = "실내조립"
        RtnArray(7, 5) = "프리심"
        RtnArray(7, 6) = 0
        RtnArray(7, 7) = 0
        RtnArray(7, 8) = 0
        RtnArray(7, 9) = 0
        ' Four inspection-stage units, then 0 padding from column 6 on. The branch table
        ' repeats this row unchanged.
        RtnArray(8, 0) = 0
        RtnArray(8, 1) = "검사"
        RtnArray(8, 2) = "1차검사"
        RtnArray(8, 3) = "2차검사"
        RtnArray(8, 4) = "리워크검사"
        RtnArray(8, 5) = "리워크관리"
        RtnArray(8, 6) = 0
        RtnArray(8, 7) = 0
        RtnArray(8, 8) = 0
        RtnArray(8, 9) = 0
        ' Five work units run through column 6. The branch copy drops "교육" and pads from
        ' column 6, so a saved column index of 6 points to a name in one table and to padding
        ' in the other.
        RtnArray(9, 0) = 0
        RtnArray(9, 1) = "공무"
        RtnArray(9, 2) = "전장"
        RtnArray(9, 3) = "기계"
        RtnArray(9, 4) = "장비수리"
        RtnArray(9, 5) = "작업"
        RtnArray(9, 6) = "교육"
        RtnArray(9, 7) = 0
        RtnArray(9, 8) = 0
        RtnArray(9, 9) = 0

        ' Six site-specific work units fill columns 2 through 7. This row is at index 10 only
        ' in the full table: in the branch table, index 10 is "전기업무". A row index taken from
        ' one table therefore cannot be used to look up the same department in the other.
        RtnArray(10, 0) = 1
        RtnArray(10, 1) = "SENDING SMT"
        RtnArray(10, 2) = "본사 SMT"
        RtnArray(10, 3) = "창원 SMT"
        RtnArray(10, 4) = "러북 SMT"
        RtnArray(10, 5) = "천안 SMT"
        RtnArray(10, 6) = "러남 SMT"
        RtnArray(10, 7) = "Cemi 3공장"
        RtnArray(10, 8) = 0
        RtnArray(10, 9) = 0

        ' Five work units occupy columns 2 through 6, with 0 from column 7. "1차검사" and "2차검사"
        ' also appear under row 8, so work-unit names are not unique across departments.
        RtnArray(11, 0) = 0
        RtnArray(11, 1) = "품질검사"
        RtnArray(11, 2) = "입고검사"
        RtnArray(11, 3) = "1차검사"
        RtnArray(11, 4) = "2차검사"
        RtnArray(11, 5) = "수입검사"
        RtnArray(11, 6) = "출하검사"
        RtnArray(11, 7) = 0
        RtnArray(11, 8) = 0
        RtnArray(11, 9) = 0

        ' This is another row that reaches column 8: seven units, then 0 only in column 9.
        RtnArray(12, 0) = 0
        RtnArray(12, 1) = "자동화및금형보전"
        RtnArray(12, 2) = "보전"
        RtnArray(12, 3) = "자동화개선"
        RtnArray(12, 4) = "금형개선"
        RtnArray(12, 5) = "시작검사"
        RtnArray(12, 6) = "성형"
        RtnArray(12, 7) = "ETC"
        RtnArray(12, 8) = "물류파트"
        RtnArray(12, 9) = 0

        ' The work unit "보전" appears here and again in rows 14, 40, 48 and 78. Any setting
        ' tied to a unit must therefore be keyed by row and column, not by unit name alone.
        RtnArray(13, 0) = 0
        RtnArray(13, 1) = "생산관리"
        RtnArray(13, 2) = "사출"
        RtnArray(13, 3) = "금형파트"
        RtnArray(13, 4) = "배전반"
        RtnArray(13, 5) = "보전"
        RtnArray(13, 6) = 0
        RtnArray(13, 7) = 0
        RtnArray(13, 8) = 0
        RtnArray(13, 9) = 0

        ' This row has the same four-unit shape as row 13, but "INJ" and "금형" replace "사출" and
        ' "금형파트" in the first two units.
        RtnArray(14, 0) = 0
        RtnArray(14, 1) = "생산관리3공장"
        RtnArray(14, 2) = "INJ"
        RtnArray(14, 3) = "금형"
        RtnArray(14, 4) = "배전반"
        RtnArray(14, 5) = "보전"
        RtnArray(14, 6) = 0
        RtnArray(14, 7) = 0
        RtnArray(14, 8) = 0
        RtnArray(14, 9) = 0

        ' Six work units fill columns 2 through 7, and column 8 is the first padding cell.
        RtnArray(15, 0) = 0
        RtnArray(15, 1) = "제품관리"
        RtnArray(15, 2) = "In.Paint"
        RtnArray(15, 3) = "Top.Paint"
        RtnArray(15, 4) = "기타도장"
        RtnArray(15, 5) = "실러"
        RtnArray(15, 6) = "상문동라인"
        RtnArray(15, 7) = "REWORK"
        RtnArray(15, 8) = 0
        RtnArray(15, 9) = 0

        ' "품질관리" is the department name here and again at row 33, with different work units. A
        ' lookup by the column-1 name that stops at the first match always lands on this row
        ' and never on row 33.
        RtnArray(16, 0) = 0
        RtnArray(16, 1) = "품질관리"
        RtnArray(16, 2) = "중문동"
        RtnArray(16, 3) = "상문동"
        RtnArray(16, 4) = "입고검사"
        RtnArray(16, 5) = "수입검사"
        RtnArray(16, 6) = 0
        RtnArray(16, 7) = 0
        RtnArray(16, 8) = 0
        RtnArray(16, 9) = 0

        ' Column 0 is 2 in this row. Four units follow, ending at column 5.
        RtnArray(17, 0) = 2
        RtnArray(17, 1) = "윈도우PU"
        RtnArray(17, 2) = "풀바"
        RtnArray(17, 3) = "BMC + 슬라이드가이드"
        RtnArray(17, 4) = "IN.PRESS"
        RtnArray(17, 5) = "노치.단자압입"
        RtnArray(17, 6) = 0
        RtnArray(17, 7) = 0
        RtnArray(17, 8) = 0
        RtnArray(17, 9) = 0

        ' This is the third row that fills column 8. Seven plant-level units run from "1-1공장"
        ' to "레이져".
        RtnArray(18, 0) = 0
        RtnArray(18, 1) = "CEMI"
        RtnArray(18, 2) = "1-1공장"
        RtnArray(18, 3) = "1-2공장"
        RtnArray(18, 4) = "2공장"
        RtnArray(18, 5) = "3공장"
        RtnArray(18, 6) = "4공장"
        RtnArray(18, 7) = "인화"
        RtnArray(18, 8) = "레이져"
        RtnArray(18, 9) = 0

        ' Five units fill columns 2 through 6, and padding begins at column 7.
        RtnArray(19, 0) = 0
        RtnArray(19, 1) = "R.PLATE"
        RtnArray(19, 2) = "측면인서트"
        RtnArray(19, 3) = "윈도우BLOCK"
        RtnArray(19, 4) = "금형부품"
        RtnArray(19, 5) = "용접,열처리"
        RtnArray(19, 6) = "상형.상차"
        RtnArray(19, 7) = 0
        RtnArray(19, 8) = 0
        RtnArray(19, 9) = 0

        ' Five units fill columns 2 through 6. The parenthesised text in the department name
        ' is part of the literal string and must match exactly wherever the name is compared.
        RtnArray(20, 0) = 0
        RtnArray(20, 1) = "통합금형(경진)"
        RtnArray(20, 2) = "Ventilation"
        RtnArray(20, 3) = "Windowsash"
        RtnArray(20, 4) = "Door Side Frm"
        RtnArray(20, 5) = "Bottom Frm"
        RtnArray(20, 6) = "측정"
        RtnArray(20, 7) = 0
        RtnArray(20, 8) = 0
        RtnArray(20, 9) = 0

        ' Column 0 is an empty string here rather than a number, as it also is in rows 23 to
        ' 27 and other two-unit rows. Code that converts column 0 to a number must therefore
        ' handle "" as well as integers. This row's units "성형01" and "성형02" are reused by rows
        ' 23, 25, 26, 27 and 50.
        RtnArray(21, 0) = ""
        RtnArray(21, 1) = "본사성형"
        RtnArray(21, 2) = "성형01"
        RtnArray(21, 3) = "성형02"
        RtnArray(21, 4) = 0
        RtnArray(21, 5) = 0
        RtnArray(21, 6) = 0
        RtnArray(21, 7) = 0
        RtnArray(21, 8) = 0
        RtnArray(21, 9) = 0

        ' Five units fill columns 2 through 6, with numbered "윈도우PU" units first.
        RtnArray(22, 0) = 0
        RtnArray(22, 1) = "본사성형상차"
        RtnArray(22, 2) = "윈도우PU1"
        RtnArray(22, 3) = "윈도우PU2"
        RtnArray(22, 4) = "윈도우PU3"
        RtnArray(22, 5) = "범퍼라인"
        RtnArray(22, 6) = "M/G"
        RtnArray(22, 7) = 0
        RtnArray(22, 8) = 0
        RtnArray(22, 9) = 0

        ' This is the same two-unit shape as row 21, with the same unit labels under a
        ' different department name. Only the row index tells these units apart.
        RtnArray(23, 0) = ""
        RtnArray(23, 1) = "창원성형"
        RtnArray(23, 2) = "성형01"
        RtnArray(23, 3) = "성형02"
        RtnArray(23, 4) = 0
        RtnArray(23, 5) = 0
        RtnArray(23, 6) = 0
        RtnArray(23, 7) = 0
        RtnArray(23, 8) = 0
        RtnArray(23, 9) = 0

        RtnArray(24, 0) = ""
        RtnArray(24, 1) = "창원상차"
        RtnArray(24, 2) = "상차01"
        RtnArray(24, 3) = "상차02"
        RtnArray(24, 4) = 0
        RtnArray(24, 5) = 0
        RtnArray(24, 6) = 0
        RtnArray(24, 7) = 0
        RtnArray(24, 8) = 0
        RtnArray(24, 9) = 0


        ' This row also has two units labelled "성형01" and "성형02" and an empty column 0, like
        ' rows 21, 23, 26 and 27.
        RtnArray(25, 0) = ""
        RtnArray(25, 1) = "러남성형"
        RtnArray(25, 2) = "성형01"
        RtnArray(25, 3) = "성형02"
        RtnArray(25, 4) = 0
        RtnArray(25, 5) = 0
        RtnArray(25, 6) = 0
        RtnArray(25, 7) = 0
        RtnArray(25, 8) = 0
        RtnArray(25, 9) = 0

        RtnArray(26, 0) = ""
        RtnArray(26, 1) = "천안성형"
        RtnArray(26, 2) = "성형01"
        RtnArray(26, 3) = "성형02"
        RtnArray(26, 4) = 0
        RtnArray(26, 5) = 0
        RtnArray(26, 6) = 0
        RtnArray(26, 7) = 0
        RtnArray(26, 8) = 0
        RtnArray(26, 9) = 0

        RtnArray(27, 0) = ""
        RtnArray(27, 1) = "러북성형"
        RtnArray(27, 2) = "성형01"
        RtnArray(27, 3) = "성형02"
        RtnArray(27, 4) = 0
        RtnArray(27, 5) = 0
        RtnArray(27, 6) = 0
        RtnArray(27, 7) = 0
        RtnArray(27, 8) = 0
        RtnArray(27, 9) = 0

        ' Seven units fill the row through column 8, leaving only column 9 as padding.
        RtnArray(28, 0) = 0
        RtnArray(28, 1) = "HMC생산"
        RtnArray(28, 2) = "성형"
        RtnArray(28, 3) = "상차"
        RtnArray(28, 4) = "SMT"
        RtnArray(28, 5) = "조립"
        RtnArray(28, 6) = "검사"
        RtnArray(28, 7) = "포장"
        RtnArray(28, 8) = "물류"
        RtnArray(28, 9) = 0

        ' This row is full through column 8 as well, with seven units from "성형" to "포장".
        RtnArray(29, 0) = 0
        RtnArray(29, 1) = "NOBC조직"
        RtnArray(29, 2) = "성형"
        RtnArray(29, 3) = "상차"
        RtnArray(29, 4) = "개별구성"
        RtnArray(29, 5) = "조립1주차"
        RtnArray(29, 6) = "조립2주차"
        RtnArray(29, 7) = "검사상차"
        RtnArray(29, 8) = "포장"
        RtnArray(29, 9) = 0

        ' Four units fill columns 2 through 5, each starting with the word "Inside".
        RtnArray(30, 0) = 0
        RtnArray(30, 1) = "Inside제조"
        RtnArray(30, 2) = "Inside Press"
        RtnArray(30, 3) = "Inside상차"
        RtnArray(30, 4) = "Inside Molding"
        RtnArray(30, 5) = "Inside SMT"
        RtnArray(30, 6) = 0
        RtnArray(30, 7) = 0
        RtnArray(30, 8) = 0
        RtnArray(30, 9) = 0

        RtnArray(31, 0) = 0
        RtnArray(31, 1) = "생활가전부품"
        RtnArray(31, 2) = "가공"
        RtnArray(31, 3) = "도장"
        RtnArray(31, 4) = "실란트"
        RtnArray(31, 5) = "사절"
        RtnArray(31, 6) = 0
        RtnArray(31, 7) = 0
        RtnArray(31, 8) = 0
        RtnArray(31, 9) = 0

        RtnArray(32, 0) = 0
        RtnArray(32, 1) = "Outside제조"
        RtnArray(32, 2) = "IN.PAINT"
        RtnArray(32, 3) = "Outside상차"
        RtnArray(32, 4) = "Outside SMT"
        RtnArray(32, 5) = "Outside실러"
        RtnArray(32, 6) = "Outside생활가전"
        RtnArray(32, 7) = 0
        RtnArray(32, 8) = 0
        RtnArray(32, 9) = 0

        ' This row has the second "품질관리" entry, described at row 16. It is reachable only by
        ' index or by a name search that does not stop at the first match.
        RtnArray(33, 0) = 0
        RtnArray(33, 1) = "품질관리"
        RtnArray(33, 2) = "출해지원"
        RtnArray(33, 3) = "초중종"
        RtnArray(33, 4) = "Repair"
        RtnArray(33, 5) = "수입검사"
        RtnArray(33, 6) = "입고및재고"
        RtnArray(33, 7) = 0
        RtnArray(33, 8) = 0
        RtnArray(33, 9) = 0

        RtnArray(34, 0) = 0
        RtnArray(34, 1) = "생활가전사절"
        RtnArray(34, 2) = "생활가전사절1"
        RtnArray(34, 3) = "생활가전사절2"
        RtnArray(34, 4) = "생활가전사절3"
        RtnArray(34, 5) = "실사절"
        RtnArray(34, 6) = "사절SMT"
        RtnArray(34, 7) = 0
        RtnArray(34, 8) = 0
        RtnArray(34, 9) = 0

        ' This is the only row whose column 0 holds a name rather than a number or an empty
        ' string. As a result, code that takes column 1 as the department name gets "단면SMT"
        ' for row 35, and the units begin with "단면조립".
        RtnArray(35, 0) = "단면DIP"
        RtnArray(35, 1) = "단면SMT"
        RtnArray(35, 2) = "단면조립"
        RtnArray(35, 3) = "단면상차"
        RtnArray(35, 4) = 0
        RtnArray(35, 5) = 0
        RtnArray(35, 6) = 0
        RtnArray(35, 7) = 0
        RtnArray(35, 8) = 0
        RtnArray(35, 9) = 0

        ' Four units fill columns 2 through 5. The last unit's name contains a period and a
        ' slash as literal characters.
        RtnArray(36, 0) = 0
        RtnArray(36, 1) = "가전상차"
        RtnArray(36, 2) = "세탁기상차"
        RtnArray(36, 3) = "냉장고상차"
        RtnArray(36, 4) = "DW상차"
        RtnArray(36, 5) = "중량.디스/전산"
        RtnArray(36, 6) = 0
        RtnArray(36, 7) = 0
        RtnArray(36, 8) = 0
        RtnArray(36, 9) = 0

        RtnArray(37, 0) = 0
        RtnArray(37, 1) = "가전성형"
        RtnArray(37, 2) = "PU"
        RtnArray(37, 3) = "PU1"
        RtnArray(37, 4) = "PU2"
        RtnArray(37, 5) = "PU3"
        RtnArray(37, 6) = 0
        RtnArray(37, 7) = 0
        RtnArray(37, 8) = 0
        RtnArray(37, 9) = 0

        RtnArray(38, 0) = 0
        RtnArray(38, 1) = "승필동MHP"
        RtnArray(38, 2) = "상차1"
        RtnArray(38, 3) = "조립"
        RtnArray(38, 4) = "검사"
        RtnArray(38, 5) = "시작"
        RtnArray(38, 6) = 0
        RtnArray(38, 7) = 0
        RtnArray(38, 8) = 0
        RtnArray(38, 9) = 0
        ' Four units run through column 5, with 0 padding after.
        RtnArray(39, 0) = 0
        RtnArray(39, 1) = "창원장비사업부"
        RtnArray(39, 2) = "대외1부"
        RtnArray(39, 3) = "대외2부"
        RtnArray(39, 4) = "공기조화팀"
        RtnArray(39, 5) = "장비물류팀"
        RtnArray(39, 6) = 0
        RtnArray(39, 7) = 0
        RtnArray(39, 8) = 0
        RtnArray(39, 9) = 0

        RtnArray(40, 0) = 0
        RtnArray(40, 1) = "생산기술3공장"
        RtnArray(40, 2) = "생산기술3"
        RtnArray(40, 3) = "보전"
        RtnArray(40, 4) = "금형"
        RtnArray(40, 5) = "배전반"
        RtnArray(40, 6) = 0
        RtnArray(40, 7) = 0
        RtnArray(40, 8) = 0
        RtnArray(40, 9) = 0

        ' Six units fill columns 2 through 7, and column 8 is the first padding cell.
        RtnArray(41, 0) = 0
        RtnArray(41, 1) = "V8비데"
        RtnArray(41, 2) = "사출금형"
        RtnArray(41, 3) = "상차조립"
        RtnArray(41, 4) = "구동"
        RtnArray(41, 5) = "난방VALVE"
        RtnArray(41, 6) = "센서"
        RtnArray(41, 7) = "롬교환용"
        RtnArray(41, 8) = 0
        RtnArray(41, 9) = 0


        ' Five units fill columns 2 through 6.
        RtnArray(42, 0) = 0
        RtnArray(42, 1) = "생산문제실"
        RtnArray(42, 2) = "KTTDC"
        RtnArray(42, 3) = "금형"
        RtnArray(42, 4) = "전장"
        RtnArray(42, 5) = "우레탄"
        RtnArray(42, 6) = "열조"
        RtnArray(42, 7) = 0
        RtnArray(42, 8) = 0
        RtnArray(42, 9) = 0

        RtnArray(43, 0) = 0
        RtnArray(43, 1) = "HMC"
        RtnArray(43, 2) = "PU"
        RtnArray(43, 3) = "CKD"
        RtnArray(43, 4) = "Injection"
        RtnArray(43, 5) = "Paint"
        RtnArray(43, 6) = 0
        RtnArray(43, 7) = 0
        RtnArray(43, 8) = 0
        RtnArray(43, 9) = 0

        ' Column 0 is 1 here, one of the few nonzero rows. Four units follow.
        RtnArray(44, 0) = 1
        RtnArray(44, 1) = "전장조립팀"
        RtnArray(44, 2) = "SMT"
        RtnArray(44, 3) = "조장직속"
        RtnArray(44, 4) = "COP1"
        RtnArray(44, 5) = "CPW1"
        RtnArray(44, 6) = 0
        RtnArray(44, 7) = 0
        RtnArray(44, 8) = 0
        RtnArray(44, 9) = 0

        ' This is the last row in the full table that fills column 8, with seven units.
        RtnArray(45, 0) = 0
        RtnArray(45, 1) = "A/S"
        RtnArray(45, 2) = "DIP"
        RtnArray(45, 3) = "조립"
        RtnArray(45, 4) = "입고"
        RtnArray(45, 5) = "S/V"
        RtnArray(45, 6) = "SVBox"
        RtnArray(45, 7) = "에어컨조로"
        RtnArray(45, 8) = "TPF"
        RtnArray(45, 9) = 0

        RtnArray(46, 0) = 0
        RtnArray(46, 1) = "3공장금형"
        RtnArray(46, 2) = "SV SL VENT"
        RtnArray(46, 3) = "SHELL/COVER"
        RtnArray(46, 4) = "UCB/BTM"
        RtnArray(46, 5) = "배전반"
        RtnArray(46, 6) = "장비보전"
        RtnArray(46, 7) = 0
        RtnArray(46, 8) = 0
        RtnArray(46, 9) = 0

        RtnArray(47, 0) = 0
        RtnArray(47, 1) = "S/V"
        RtnArray(47, 2) = "사출"
        RtnArray(47, 3) = "SMT"
        RtnArray(47, 4) = "조립"
        RtnArray(47, 5) = "가동(KICS)"
        RtnArray(47, 6) = 0
        RtnArray(47, 7) = 0
        RtnArray(47, 8) = 0
        RtnArray(47, 9) = 0

        RtnArray(48, 0) = 0
        RtnArray(48, 1) = "BSD"
        RtnArray(48, 2) = "포장"
        RtnArray(48, 3) = "보전"
        RtnArray(48, 4) = "자동화"
        RtnArray(48, 5) = "물류"
        RtnArray(48, 6) = 0
        RtnArray(48, 7) = 0
        RtnArray(48, 8) = 0
        RtnArray(48, 9) = 0

        RtnArray(49, 0) = 0
        RtnArray(49, 1) = "환경관리"
        RtnArray(49, 2) = "제품"
        RtnArray(49, 3) = "파이로스"
        RtnArray(49, 4) = "EM"
        ' Column 5 is "" while columns 6 to 9 are 0, so within one row the padding changes
        ' type. A reader that stops only on 0 would treat column 5 as a work unit named "".
        RtnArray(49, 5) = ""
        RtnArray(49, 6) = 0
        RtnArray(49, 7) = 0
        RtnArray(49, 8) = 0
        RtnArray(49, 9) = 0

        ' This row has two "성형" units and an empty column 0, the same pattern as rows 21 and
        ' 23.
        RtnArray(50, 0) = ""
        RtnArray(50, 1) = "2공장생산"
        RtnArray(50, 2) = "성형01"
        RtnArray(50, 3) = "성형02"
        RtnArray(50, 4) = 0
        RtnArray(50, 5) = 0
        RtnArray(50, 6) = 0
        RtnArray(50, 7) = 0
        RtnArray(50, 8) = 0
        RtnArray(50, 9) = 0

        RtnArray(51, 0) = 0
        RtnArray(51, 1) = "세탁기부품개발"
        RtnArray(51, 2) = "총관"
        RtnArray(51, 3) = "성형사출"
        RtnArray(51, 4) = "Rework"
        RtnArray(51, 5) = "조립"
        RtnArray(51, 6) = "조입개선"
        RtnArray(51, 7) = 0
        RtnArray(51, 8) = 0
        RtnArray(51, 9) = 0

        RtnArray(52, 0) = 0
        RtnArray(52, 1) = "단면조립"
        RtnArray(52, 2) = "SMT"
        RtnArray(52, 3) = "검사"
        RtnArray(52, 4) = "상차"
        RtnArray(52, 5) = "단면GLASS"
        RtnArray(52, 6) = 0
        RtnArray(52, 7) = 0
        RtnArray(52, 8) = 0
        RtnArray(52, 9) = 0

        RtnArray(53, 0) = 0
        RtnArray(53, 1) = "DW생산"
        RtnArray(53, 2) = "사출"
        RtnArray(53, 3) = "SMT"
        RtnArray(53, 4) = "조립"
        RtnArray(53, 5) = "검사"
        RtnArray(53, 6) = 0
        RtnArray(53, 7) = 0
        RtnArray(53, 8) = 0
        RtnArray(53, 9) = 0

        RtnArray(54, 0) = 0
        RtnArray(54, 1) = "동애개선"
        RtnArray(54, 2) = "총관"
        RtnArray(54, 3) = "생산관리"
        RtnArray(54, 4) = "개선"
        ' As in row 49, an empty string follows the last real unit before the 0 padding
        ' starts.
        RtnArray(54, 5) = ""
        RtnArray(54, 6) = 0
        RtnArray(54, 7) = 0
        RtnArray(54, 8) = 0
        RtnArray(54, 9) = 0

        RtnArray(55, 0) = 0
        RtnArray(55, 1) = "본사생산관리"
        RtnArray(55, 2) = "본사총관"
        RtnArray(55, 3) = "본사AS관"
        ' Two empty strings in columns 4 and 5 come before the 0 padding, so this row has only
        ' two real units.
        RtnArray(55, 4) = ""
        RtnArray(55, 5) = ""
        RtnArray(55, 6) = 0
        RtnArray(55, 7) = 0
        RtnArray(55, 8) = 0
        RtnArray(55, 9) = 0

        RtnArray(56, 0) = 0
        RtnArray(56, 1) = "품질회복팀"
        RtnArray(56, 2) = "Piece"
        RtnArray(56, 3) = "차체"
        RtnArray(56, 4) = "조립"
        RtnArray(56, 5) = "외관"
        RtnArray(56, 6) = 0
        RtnArray(56, 7) = 0
        RtnArray(56, 8) = 0
        RtnArray(56, 9) = 0

        ' Column 0 is "" again. The unit "1팀" here also appears under row 81.
        RtnArray(57, 0) = ""
        RtnArray(57, 1) = "본사생산1팀"
        RtnArray(57, 2) = "1팀"
        RtnArray(57, 3) = "생산2팀"
        RtnArray(57, 4) = 0
        RtnArray(57, 5) = 0
        RtnArray(57, 6) = 0
        RtnArray(57, 7) = 0
        RtnArray(57, 8) = 0
        RtnArray(57, 9) = 0

        RtnArray(58, 0) = ""
        RtnArray(58, 1) = "생산지원팀"
        RtnArray(58, 2) = "개선"
        RtnArray(58, 3) = "지원"
        RtnArray(58, 4) = 0
        RtnArray(58, 5) = 0
        RtnArray(58, 6) = 0
        RtnArray(58, 7) = 0
        RtnArray(58, 8) = 0
        RtnArray(58, 9) = 0

        ' "차체물류" is also the department name at row 62. A first-match lookup by name always
        ' returns this row's units "JIC" through "도금", never "물류01"/"물류02".
        RtnArray(59, 0) = 0
        RtnArray(59, 1) = "차체물류"
        RtnArray(59, 2) = "JIC"
        RtnArray(59, 3) = "정리"
        RtnArray(59, 4) = "S조"
        RtnArray(59, 5) = "도금"
        RtnArray(59, 6) = 0
        RtnArray(59, 7) = 0
        RtnArray(59, 8) = 0
        RtnArray(59, 9) = 0

        ' Rows 60 through 75 appear again, in the same order, as rows 10 through 25 of the
        ' branch table. Their contents differ in places: "" and 0 are swapped, and some units
        ' are dropped or added. An edit to one copy is not carried over to the other.
        RtnArray(60, 0) = ""
        RtnArray(60, 1) = "전기업무"
        RtnArray(60, 2) = "생산1전기"
        RtnArray(60, 3) = "생산2전기"
        RtnArray(60, 4) = 0
        RtnArray(60, 5) = 0
        RtnArray(60, 6) = 0
        RtnArray(60, 7) = 0
        RtnArray(60, 8) = 0
        RtnArray(60, 9) = 0

        RtnArray(61, 0) = ""
        RtnArray(61, 1) = "생산3팀"
        RtnArray(61, 2) = "조립"
        RtnArray(61, 3) = "Vent"
        RtnArray(61, 4) = 0
        RtnArray(61, 5) = 0
        RtnArray(61, 6) = 0
        RtnArray(61, 7) = 0
        RtnArray(61, 8) = 0
        RtnArray(61, 9) = 0

        RtnArray(62, 0) = ""
        RtnArray(62, 1) = "차체물류"
        RtnArray(62, 2) = "물류01"
        RtnArray(62, 3) = "물류02"
        RtnArray(62, 4) = 0
        RtnArray(62, 5) = 0
        RtnArray(62, 6) = 0
        RtnArray(62, 7) = 0
        RtnArray(62, 8) = 0
        RtnArray(62, 9) = 0

        RtnArray(63, 0) = ""
        RtnArray(63, 1) = "품질보증"
        RtnArray(63, 2) = "중문동GQF"
        RtnArray(63, 3) = "상문동GQFG"
        RtnArray(63, 4) = 0
        RtnArray(63, 5) = 0
        RtnArray(63, 6) = 0
        RtnArray(63, 7) = 0
        RtnArray(63, 8) = 0
        RtnArray(63, 9) = 0


        ' This row appears again as branch row 14 with the same names. Here column 0 is "" and
        ' columns 4 and 5 are 0; the branch row has those the other way round.
        RtnArray(64, 0) = ""
        RtnArray(64, 1) = "생산관리파트"
        RtnArray(64, 2) = "건설조립"
        RtnArray(64, 3) = "새건물"
        RtnArray(64, 4) = 0
        RtnArray(64, 5) = 0
        RtnArray(64, 6) = 0
        RtnArray(64, 7) = 0
        RtnArray(64, 8) = 0
        RtnArray(64, 9) = 0

        RtnArray(65, 0) = ""
        RtnArray(65, 1) = "건설자동화"
        RtnArray(65, 2) = "출고"
        RtnArray(65, 3) = "건설3팀"
        RtnArray(65, 4) = 0
        RtnArray(65, 5) = 0
        RtnArray(65, 6) = 0
        RtnArray(65, 7) = 0
        RtnArray(65, 8) = 0
        RtnArray(65, 9) = 0

        RtnArray(66, 0) = ""
        RtnArray(66, 1) = "생산기술"
        RtnArray(66, 2) = "생산1파트"
        RtnArray(66, 3) = "생산2파트"
        RtnArray(66, 4) = 0
        RtnArray(66, 5) = 0
        RtnArray(66, 6) = 0
        RtnArray(66, 7) = 0
        RtnArray(66, 8) = 0
        RtnArray(66, 9) = 0

        RtnArray(67, 0) = 0
        RtnArray(67, 1) = "창원단면파트"
        RtnArray(67, 2) = "새건물도장"
        RtnArray(67, 3) = "단면조립"
        RtnArray(67, 4) = "단면상차"
        RtnArray(67, 5) = "실행정리"
        RtnArray(67, 6) = 0
        RtnArray(67, 7) = 0
        RtnArray(67, 8) = 0
        RtnArray(67, 9) = 0

        ' There are four units here. The branch copy at row 18 keeps only "전장" and "보전".
        RtnArray(68, 0) = 0
        RtnArray(68, 1) = "공무(I)"
        RtnArray(68, 2) = "전장"
        RtnArray(68, 3) = "보전"
        RtnArray(68, 4) = "장비"
        RtnArray(68, 5) = "작업"
        RtnArray(68, 6) = 0
        RtnArray(68, 7) = 0
        RtnArray(68, 8) = 0
        RtnArray(68, 9) = 0

        RtnArray(69, 0) = ""
        RtnArray(69, 1) = "전장성형IND"
        RtnArray(69, 2) = "상차"
        RtnArray(69, 3) = "성형"
        RtnArray(69, 4) = 0
        RtnArray(69, 5) = 0
        RtnArray(69, 6) = 0
        RtnArray(69, 7) = 0
        RtnArray(69, 8) = 0
        RtnArray(69, 9) = 0

        ' There are four units here. The branch copy at row 20 keeps only "SMT" and "입고&전산",
        ' so column 4 is a name here and 0 there.
        RtnArray(70, 0) = 0
        RtnArray(70, 1) = "창원3팀SMT"
        RtnArray(70, 2) = "SMT"
        RtnArray(70, 3) = "입고&전산"
        RtnArray(70, 4) = "검사"
        RtnArray(70, 5) = "부품입수"
        RtnArray(70, 6) = 0
        RtnArray(70, 7) = 0
        RtnArray(70, 8) = 0
        RtnArray(70, 9) = 0

        RtnArray(71, 0) = ""
        RtnArray(71, 1) = "러북물류"
        RtnArray(71, 2) = "신축"
        RtnArray(71, 3) = "창원3팀"
        RtnArray(71, 4) = 0
        RtnArray(71, 5) = 0
        RtnArray(71, 6) = 0
        RtnArray(71, 7) = 0
        RtnArray(71, 8) = 0
        RtnArray(71, 9) = 0

        ' The department name "SMT" is also a work-unit name in rows 28, 44, 47, 52, 53 and
        ' 79. A search over all columns for "SMT" therefore matches many rows.
        RtnArray(72, 0) = ""
        RtnArray(72, 1) = "SMT"
        RtnArray(72, 2) = "SMT1"
        RtnArray(72, 3) = "SMT2"
        RtnArray(72, 4) = 0
        RtnArray(72, 5) = 0
        RtnArray(72, 6) = 0
        RtnArray(72, 7) = 0
        RtnArray(72, 8) = 0
        RtnArray(72, 9) = 0

        RtnArray(73, 0) = 0
        RtnArray(73, 1) = "CN Sliding"
        RtnArray(73, 2) = "본사조립"
        RtnArray(73, 3) = "이동식IND"
        RtnArray(73, 4) = "인서트"
        RtnArray(73, 5) = "몰드"
        RtnArray(73, 6) = 0
        RtnArray(73, 7) = 0
        RtnArray(73, 8) = 0
        RtnArray(73, 9) = 0

        ' This row has two units and an empty column 0. It is repeated unchanged as branch row
        ' 24.
        RtnArray(74, 0) = ""
        RtnArray(74, 1) = "IND1"
        RtnArray(74, 2) = "성형PU"
        RtnArray(74, 3) = "상차검사"
        RtnArray(74, 4) = 0
        RtnArray(74, 5) = 0
        RtnArray(74, 6) = 0
        RtnArray(74, 7) = 0
        RtnArray(74, 8) = 0
        RtnArray(74, 9) = 0

        ' There are four units here. The branch copy at row 25 adds a fifth, "가전/완제품", in
        ' column 6.
        RtnArray(75, 0) = 0
        RtnArray(75, 1) = "창원3생산물류"
        RtnArray(75, 2) = "포워드"
        RtnArray(75, 3) = "리어드"
        RtnArray(75, 4) = "지게차"
        RtnArray(75, 5) = "N/G"
        RtnArray(75, 6) = 0
        RtnArray(75, 7) = 0
        RtnArray(75, 8) = 0
        RtnArray(75, 9) = 0

        ' This row has two numbered units and an empty column 0.
        RtnArray(76, 0) = ""
        RtnArray(76, 1) = "도장관리"
        RtnArray(76, 2) = "도장관리1"
        RtnArray(76, 3) = "도장관리2"
        RtnArray(76, 4) = 0
        RtnArray(76, 5) = 0
        RtnArray(76, 6) = 0
        RtnArray(76, 7) = 0
        RtnArray(76, 8) = 0
        RtnArray(76, 9) = 0

        RtnArray(77, 0) = 0
        RtnArray(77, 1) = "생산지원"
        RtnArray(77, 2) = "사출외관검사"
        RtnArray(77, 3) = "CKD업무"
        RtnArray(77, 4) = "교육"
        RtnArray(77, 5) = "NEWOS"
        RtnArray(77, 6) = 0
        RtnArray(77, 7) = 0
        RtnArray(77, 8) = 0
        RtnArray(77, 9) = 0

        RtnArray(78, 0) = 0
        RtnArray(78, 1) = "자동화개선팀"
        RtnArray(78, 2) = "장비개선"
        RtnArray(78, 3) = "금형개선"
        RtnArray(78, 4) = "전장개선"
        RtnArray(78, 5) = "보전"
        RtnArray(78, 6) = "물류"
        RtnArray(78, 7) = 0
        RtnArray(78, 8) = 0
        RtnArray(78, 9) = 0

        RtnArray(79, 0) = 0
        RtnArray(79, 1) = "NEWSSP"
        RtnArray(79, 2) = "SMT"
        RtnArray(79, 3) = "조립"
        RtnArray(79, 4) = "상차2"
        RtnArray(79, 5) = "D존"
        RtnArray(79, 6) = 0
        RtnArray(79, 7) = 0
        RtnArray(79, 8) = 0
        RtnArray(79, 9) = 0

        ' This row has two units, with "" in column 0.
        RtnArray(80, 0) = ""
        RtnArray(80, 1) = "SMT관리"
        RtnArray(80, 2) = "비전1팀"
        RtnArray(80, 3) = "비전2팀"
        RtnArray(80, 4) = 0
        RtnArray(80, 5) = 0
        RtnArray(80, 6) = 0
        RtnArray(80, 7) = 0
        RtnArray(80, 8) = 0
        RtnArray(80, 9) = 0

        RtnArray(81, 0) = ""
        RtnArray(81, 1) = "생산자동화"
        RtnArray(81, 2) = "1팀"
        RtnArray(81, 3) = "2팀"
        RtnArray(81, 4) = 0
        RtnArray(81, 5) = 0
        RtnArray(81, 6) = 0
        RtnArray(81, 7) = 0
        RtnArray(81, 8) = 0
        RtnArray(81, 9) = 0

        ' Four units fill columns 2 through 5.
        RtnArray(82, 0) = 0
        RtnArray(82, 1) = "생산기술3팀"
        RtnArray(82, 2) = "이물질팀"
        RtnArray(82, 3) = "자재관리"
        RtnArray(82, 4) = "히트램프"
        RtnArray(82, 5) = "생산관리"
        RtnArray(82, 6) = 0
        RtnArray(82, 7) = 0
        RtnArray(82, 8) = 0
        RtnArray(82, 9) = 0

        RtnArray(83, 0) = 0
        RtnArray(83, 1) = "창원KD"
        RtnArray(83, 2) = "실행준비"
        RtnArray(83, 3) = "본사물류"
        RtnArray(83, 4) = "중량"
        RtnArray(83, 5) = "창원분류"
        RtnArray(83, 6) = 0
        RtnArray(83, 7) = 0
        RtnArray(83, 8) = 0
        RtnArray(83, 9) = 0

        RtnArray(84, 0) = 0
        RtnArray(84, 1) = "본사물류"
        RtnArray(84, 2) = "입고"
        RtnArray(84, 3) = "유통"
        RtnArray(84, 4) = "외주"
        RtnArray(84, 5) = "출해"
        RtnArray(84, 6) = 0
        RtnArray(84, 7) = 0
        RtnArray(84, 8) = 0
        RtnArray(84, 9) = 0

        RtnArray(85, 0) = 0
        RtnArray(85, 1) = "API"
        RtnArray(85, 2) = "감척"
        RtnArray(85, 3) = "소모품"
        RtnArray(85, 4) = "전장"
        RtnArray(85, 5) = "기계"
        RtnArray(85, 6) = 0
        RtnArray(85, 7) = 0
        RtnArray(85, 8) = 0
        RtnArray(85, 9) = 0

        ' Row 86 is the last row, matching the upper bound of 86 given to ReDim. Adding a
        ' department means raising that bound first; otherwise the assignment throws
        ' IndexOutOfRangeException.
        RtnArray(86, 0) = ""
        RtnArray(86, 1) = "본사품질보증"
        RtnArray(86, 2) = "보증1팀"
        RtnArray(86, 3) = "보증2팀"
        RtnArray(86, 4) = 0
        RtnArray(86, 5) = 0
        RtnArray(86, 6) = 0
        RtnArray(86, 7) = 0
        RtnArray(86, 8) = 0
        RtnArray(86, 9) = 0


        ' Assigning to the function name sets the result without leaving the function, so
        ' execution goes on to the MAINWORK check. Callers receive this 87-row array unless
        ' that check passes.
        LoadGita8_개별처리환경 = RtnArray

        ' This is an ordinary string equality test, so any other value, including a
        ' differently spelled site name, returns the full table. In Visual Basic a Nothing
        ' string equals "", so an unset MAINWORK also falls through to the full table.
        If MAINWORK = "창원" Then


            ' ReDim without Preserve creates a new, empty 26-by-10 array and points RtnArray
            ' at it. The 87-row array already stored as the function result stays as it was,
            ' which is why the new array must be assigned again at the end of this branch. The
            ' full table is always built first, even when this branch then replaces it.
            ReDim RtnArray(25, 9)

            ' Rows 0 through 9 repeat the first ten full-table departments in the same order.
            ' Later rows differ in content, so these rows cannot simply be copied from the
            ' full table.
            RtnArray(0, 0) = 0
            RtnArray(0, 1) = "자동화"
            RtnArray(0, 2) = "자동화01"
            RtnArray(0, 3) = "자동화02"
            RtnArray(0, 4) = "자동화03"
            RtnArray(0, 5) = "자동화04"
            RtnArray(0, 6) = 0
            RtnArray(0, 7) = 0
            RtnArray(0, 8) = 0
            RtnArray(0, 9) = 0

            RtnArray(1, 0) = 1
            RtnArray(1, 1) = "절삭"
            RtnArray(1, 2) = "절삭01"
            RtnArray(1, 3) = "절삭02"
            RtnArray(1, 4) = aFWORK
            RtnArray(1, 5) = 0
            RtnArray(1, 6) = 0
            RtnArray(1, 7) = 0
            RtnArray(1, 8) = 0
            RtnArray(1, 9) = 0

            RtnArray(2, 0) = 3
            RtnArray(2, 1) = "글라스실란트"
            RtnArray(2, 2) = "프라이머작업"
            RtnArray(2, 3) = "글라스부착"
            RtnArray(2, 4) = "실란트압착&건조"
            RtnArray(2, 5) = "우레탄도막방수"
            RtnArray(2, 6) = "성형IND시일링안착"
            RtnArray(2, 7) = "IND라인"
            RtnArray(2, 8) = 0
            RtnArray(2, 9) = 0

            ' Compared with full-table row 3, this row keeps the first four units and sets
            ' columns 6 to 8 to 0, so a scan stops after "헤드램프".
            RtnArray(3, 0) = 0
            RtnArray(3, 1) = "마스터도장"
            RtnArray(3, 2) = "프라이머작업"
            RtnArray(3, 3) = "졸업판작업"
            RtnArray(3, 4) = "브레이스도포"
            RtnArray(3, 5) = "헤드램프"
            RtnArray(3, 6) = 0
            RtnArray(3, 7) = 0
            RtnArray(3, 8) = 0
            RtnArray(3, 9) = 0

            ' This row has four units instead of six; "Air Spring" and "자동차검사" are not present
            ' for this site.
            RtnArray(4, 0) = 0
            RtnArray(4, 1) = "부품조립"
            RtnArray(4, 2) = "연료탱크"
            RtnArray(4, 3) = "배기,머그라인"
            RtnArray(4, 4) = "휠하우스고무"
            RtnArray(4, 5) = "앞범퍼안착"
            RtnArray(4, 6) = 0
            RtnArray(4, 7) = 0
            RtnArray(4, 8) = 0
            RtnArray(4, 9) = 0
            RtnArray(5, 0) = 0
            RtnArray(5, 1) = "일반조립"
            RtnArray(5, 2) = "Fender"
            RtnArray(5, 3) = "두레박"
            RtnArray(5, 4) = "Hood"
            RtnArray(5, 5) = "써브메인"
            RtnArray(5, 6) = 0
            RtnArray(5, 7) = 0
            RtnArray(5, 8) = 0
            RtnArray(5, 9) = 0
            ' Column 0 is 2 here, while the same department has 1 in the full table. Column 0
            ' can therefore differ between tables for the same department.
            RtnArray(6, 0) = 2
            RtnArray(6, 1) = "설치판매"
            RtnArray(6, 2) = "설치판매"
            RtnArray(6, 3) = "파워유니트"
            RtnArray(6, 4) = "전기 중계함(S/V)"
            RtnArray(6, 5) = "MTC"
            RtnArray(6, 6) = 0
            RtnArray(6, 7) = 0
            RtnArray(6, 8) = 0
            RtnArray(6, 9) = 0
            RtnArray(7, 0) = 0
            RtnArray(7, 1) = "조립"
            RtnArray(7, 2) = "부품조립"
            RtnArray(7, 3) = "몰딩+아대"
            RtnArray(7, 4) = "실내조립"
            RtnArray(7, 5) = "프리심"
            ' Column 6 is "" where the full table has 0, so a reader must treat both as
            ' padding to get the same four units.
            RtnArray(7, 6) = ""
            RtnArray(7, 7) = 0
            RtnArray(7, 8) = 0
            RtnArray(7, 9) = 0
            RtnArray(8, 0) = 0
            RtnArray(8, 1) = "검사"
            RtnArray(8, 2) = "1차검사"
            RtnArray(8, 3) = "2차검사"
            RtnArray(8, 4) = "리워크검사"
            RtnArray(8, 5) = "리워크관리"
            RtnArray(8, 6) = 0
            RtnArray(8, 7) = 0
            RtnArray(8, 8) = 0
            RtnArray(8, 9) = 0
            ' This row has four units, one fewer than full-table row 9, because "교육" is not
            ' included.
            RtnArray(9, 0) = 0
            RtnArray(9, 1) = "공무"
            RtnArray(9, 2) = "전장"
            RtnArray(9, 3) = "기계"
            RtnArray(9, 4) = "장비수리"
            RtnArray(9, 5) = "작업"
            RtnArray(9, 6) = 0
            RtnArray(9, 7) = 0
            RtnArray(9, 8) = 0
            RtnArray(9, 9) = 0

            ' From here to row 25, each branch row N matches full-table row N+50. For example,
            ' branch row 10 is full row 60. The tie holds only for department names: padding
            ' and column 0 can differ.
            RtnArray(10, 0) = 0
            RtnArray(10, 1) = "전기업무"
            RtnArray(10, 2) = "생산1전기"
            RtnArray(10, 3) = "생산2전기"
            RtnArray(10, 4) = ""
            RtnArray(10, 5) = ""
            RtnArray(10, 6) = 0
            RtnArray(10, 7) = 0
            RtnArray(10, 8) = 0
            RtnArray(10, 9) = 0

            RtnArray(11, 0) = 0
            RtnArray(11, 1) = "생산3팀"
            RtnArray(11, 2) = "조립"
            RtnArray(11, 3) = "Vent"
            RtnArray(11, 4) = ""
            RtnArray(11, 5) = ""
            RtnArray(11, 6) = 0
            RtnArray(11, 7) = 0
            RtnArray(11, 8) = 0
            RtnArray(11, 9) = 0

            RtnArray(12, 0) = 0
            RtnArray(12, 1) = "차체물류"
            RtnArray(12, 2) = "물류01"
            RtnArray(12, 3) = "물류02"
            RtnArray(12, 4) = ""
            RtnArray(12, 5) = ""
            RtnArray(12, 6) = 0
            RtnArray(12, 7) = 0
            RtnArray(12, 8) = 0
            RtnArray(12, 9) = 0

            RtnArray(13, 0) = 0
            RtnArray(13, 1) = "품질보증"
            RtnArray(13, 2) = "중문동GQF"
            RtnArray(13, 3) = "상문동GQFG"
            RtnArray(13, 4) = ""
            RtnArray(13, 5) = ""
            RtnArray(13, 6) = 0
            RtnArray(13, 7) = 0
            RtnArray(13, 8) = 0
            RtnArray(13, 9) = 0

            RtnArray(14, 0) = 0
            RtnArray(14, 1) = "생산관리파트"
            RtnArray(14, 2) = "건설조립"
            RtnArray(14, 3) = "새건물"
            RtnArray(14, 4) = ""
            RtnArray(14, 5) = ""
            RtnArray(14, 6) = 0
            RtnArray(14, 7) = 0
            RtnArray(14, 8) = 0
            RtnArray(14, 9) = 0

            RtnArray(15, 0) = 0
            RtnArray(15, 1) = "건설자동화"
            RtnArray(15, 2) = "출고"
            RtnArray(15, 3) = "건설3팀"
            RtnArray(15, 4) = ""
            RtnArray(15, 5) = ""
            RtnArray(15, 6) = 0
            RtnArray(15, 7) = 0
            RtnArray(15, 8) = 0
            RtnArray(15, 9) = 0

            RtnArray(16, 0) = 0
            RtnArray(16, 1) = "생산기술"
            RtnArray(16, 2) = "생산1파트"
            RtnArray(16, 3) = "생산2파트"
            RtnArray(16, 4) = ""
            RtnArray(16, 5) = ""
            RtnArray(16, 6) = 0
            RtnArray(16, 7) = 0
            RtnArray(16, 8) = 0
            RtnArray(16, 9) = 0

            RtnArray(17, 0) = 0
            RtnArray(17, 1) = "창원단면파트"
            RtnArray(17, 2) = "새건물도장"
            RtnArray(17, 3) = "단면조립"
            RtnArray(17, 4) = "단면상차"
            RtnArray(17, 5) = "실행정리"
            RtnArray(17, 6) = 0
            RtnArray(17, 7) = 0
            RtnArray(17, 8) = 0
            RtnArray(17, 9) = 0

            ' Only two units remain here, and column 0 becomes "" where the full table's row
            ' 68 has 0.
            RtnArray(18, 0) = ""
            RtnArray(18, 1) = "공무(I)"
            RtnArray(18, 2) = "전장"
            RtnArray(18, 3) = "보전"
            RtnArray(18, 4) = 0
            RtnArray(18, 5) = 0
            RtnArray(18, 6) = 0
            RtnArray(18, 7) = 0
            RtnArray(18, 8) = 0
            RtnArray(18, 9) = 0

            RtnArray(19, 0) = ""
            RtnArray(19, 1) = "전장성형IND"
            RtnArray(19, 2) = "상차"
            RtnArray(19, 3) = "성형"
            RtnArray(19, 4) = 0
            RtnArray(19, 5) = 0
            RtnArray(19, 6) = 0
            RtnArray(19, 7) = 0
            RtnArray(19, 8) = 0
            RtnArray(19, 9) = 0

            ' This row has two units. It is the shortened form of full-table row 70, and
            ' column 0 is "" here.
            RtnArray(20, 0) = ""
            RtnArray(20, 1) = "창원3팀SMT"
            RtnArray(20, 2) = "SMT"
            RtnArray(20, 3) = "입고&전산"
            RtnArray(20, 4) = 0
            RtnArray(20, 5) = 0
            RtnArray(20, 6) = 0
            RtnArray(20, 7) = 0
            RtnArray(20, 8) = 0
            RtnArray(20, 9) = 0

            RtnArray(21, 0) = ""
            RtnArray(21, 1) = "러북물류"
            RtnArray(21, 2) = "신축"
            RtnArray(21, 3) = "창원3팀"
            RtnArray(21, 4) = 0
            RtnArray(21, 5) = 0
            RtnArray(21, 6) = 0
            RtnArray(21, 7) = 0
            RtnArray(21, 8) = 0
            RtnArray(21, 9) = 0

            ' Here columns 4 and 5 are "" and column 0 is 0, the reverse of full-table row 72.
            RtnArray(22, 0) = 0
            RtnArray(22, 1) = "SMT"
            RtnArray(22, 2) = "SMT1"
            RtnArray(22, 3) = "SMT2"
            RtnArray(22, 4) = ""
            RtnArray(22, 5) = ""
            RtnArray(22, 6) = 0
            RtnArray(22, 7) = 0
            RtnArray(22, 8) = 0
            RtnArray(22, 9) = 0

            RtnArray(23, 0) = 0
            RtnArray(23, 1) = "CN Sliding"
            RtnArray(23, 2) = "본사조립"
            RtnArray(23, 3) = "이동식IND"
            RtnArray(23, 4) = "인서트"
            RtnArray(23, 5) = "몰드"
            RtnArray(23, 6) = 0
            RtnArray(23, 7) = 0
            RtnArray(23, 8) = 0
            RtnArray(23, 9) = 0

            RtnArray(24, 0) = ""
            RtnArray(24, 1) = "IND1"
            RtnArray(24, 2) = "성형PU"
            RtnArray(24, 3) = "상차검사"
            RtnArray(24, 4) = 0
            RtnArray(24, 5) = 0
            RtnArray(24, 6) = 0
            RtnArray(24, 7) = 0
            RtnArray(24, 8) = 0
            RtnArray(24, 9) = 0

            ' This is the last branch row, matching the ReDim upper bound of 25. It is the
            ' only branch row with more units than its full-table counterpart.
            RtnArray(25, 0) = 0
            RtnArray(25, 1) = "창원3생산물류"
            RtnArray(25, 2) = "포워드"
            RtnArray(25, 3) = "리어드"
            RtnArray(25, 4) = "지게차"
            RtnArray(25, 5) = "N/G"
            RtnArray(25, 6) = "가전/완제품"
            RtnArray(25, 7) = 0
            RtnArray(25, 8) = 0
            RtnArray(25, 9) = 0

            ' This assignment replaces the earlier result with the 26-row array. After it,
            ' callers read an upper bound of 25 rather than 86 for the first dimension.
            LoadGita8_개별처리환경 = RtnArray

        End If


        '▣개별처리환경 설정  : SPEAR 데이터 : [End]


    End Function

#End Region
#Region " 함수모음 "

#End Region

End Class
