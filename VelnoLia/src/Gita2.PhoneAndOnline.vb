Imports System.Data.SqlClient
Imports System.Drawing.Printing


Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win


Partial Public Class Gita2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and returns the smartphone note table as a 14-row by 15-column Object array. The
    ''' return type is Array, so a caller must cast it back to a two-dimensional array or read it
    ''' through Array.GetValue. Each call fills a new array from literals, so a caller can edit the
    ''' result without changing what later calls return.
    ''' </summary>
    Function LoadGita10_스마트폰환경() As Array

        ' A only receives the finished reference to Gita at the end and is never filled on its
        ' own.
        Dim A(,) As Object
        Dim Gita(,) As Object
        ' Upper bounds in VB are inclusive, so (13, 14) gives rows 0 to 13 and columns 0 to 14. A
        ' new row needs the first bound raised before its assignments, or they throw
        ' IndexOutOfRangeException.
        ReDim Gita(13, 14)


        ' In each row, column 0 is a number, column 1 a yyyy-MM-dd date string, column 2 the
        ' topic, and columns 3 onward free text. Rows run in ascending date order.
        Gita(0, 0) = 0
        Gita(0, 1) = "2012-09-02"
        Gita(0, 2) = "구)아크로폰(부)"
        Gita(0, 3) = "스마트폰건식발송"
        Gita(0, 4) = "드시는 시간"
        Gita(0, 5) = "이시간에 먹는 약 5알"


        ' Unused columns are set to Integer 0 rather than left Nothing. Every row assigns all 15
        ' columns, so no cell in this table is ever Nothing.
        Gita(0, 6) = 0
        Gita(0, 7) = 0
        Gita(0, 8) = 0
        Gita(0, 9) = 0
        Gita(0, 10) = 0
        Gita(0, 11) = 0
        Gita(0, 12) = 0
        Gita(0, 13) = 0
        Gita(0, 14) = 0

        Gita(1, 0) = 0
        Gita(1, 1) = "2012-09-02"
        Gita(1, 2) = "구)이모티콘일부"
        Gita(1, 3) = "스마트폰건식발송"
        Gita(1, 4) = "드시는 시간"
        Gita(1, 5) = "이시간에 먹는 약 5알asdfasdf"

        Gita(1, 6) = 0
        Gita(1, 7) = 0
        Gita(1, 8) = 0
        Gita(1, 9) = 0
        Gita(1, 10) = 0
        Gita(1, 11) = 0
        Gita(1, 12) = 0
        Gita(1, 13) = 0
        Gita(1, 14) = 0

        Gita(2, 0) = 0
        Gita(2, 1) = "2012-09-02"
        Gita(2, 2) = "아이콘사이즈"
        Gita(2, 3) = "스마트폰건식발송"
        Gita(2, 4) = "드시는 시간"
        Gita(2, 5) = "이시간에 먹는 약 5알asdfasdf"

        Gita(2, 6) = 0
        Gita(2, 7) = 0
        Gita(2, 8) = 0
        Gita(2, 9) = 0
        Gita(2, 10) = 0
        Gita(2, 11) = 0
        Gita(2, 12) = 0
        Gita(2, 13) = 0
        Gita(2, 14) = 0

        Gita(3, 0) = 0
        Gita(3, 1) = "2012-09-02"
        Gita(3, 2) = "1/4 사이즈"
        Gita(3, 3) = "스마트폰건식발송"
        Gita(3, 4) = "드시는 시간"
        Gita(3, 5) = "이시간에 먹는 약 5알asdfasdf"

        Gita(3, 6) = 0
        Gita(3, 7) = 0
        Gita(3, 8) = 0
        Gita(3, 9) = 0
        Gita(3, 10) = 0
        Gita(3, 11) = 0
        Gita(3, 12) = 0
        Gita(3, 13) = 0
        Gita(3, 14) = 0

        Gita(4, 0) = 0
        Gita(4, 1) = "2012-09-02"
        Gita(4, 2) = "A4/7.jpg"
        Gita(4, 3) = "스마트폰건식발송"
        Gita(4, 4) = "드시는 시간"
        Gita(4, 5) = "이시간에 먹는 약 5알asdfasdf"
        Gita(4, 6) = 0
        Gita(4, 7) = 0
        Gita(4, 8) = 0
        Gita(4, 9) = 0
        Gita(4, 10) = 0
        Gita(4, 11) = 0
        Gita(4, 12) = 0
        Gita(4, 13) = 0
        Gita(4, 14) = 0

        Gita(5, 0) = 0
        Gita(5, 1) = "2012-09-02"
        Gita(5, 2) = "구)아크로폰(주)"
        Gita(5, 3) = "스마트폰건식발송"
        Gita(5, 4) = "드시는 시간"
        Gita(5, 5) = "이시간에 먹는 약 5알"
        Gita(5, 6) = 0
        Gita(5, 7) = 0
        Gita(5, 8) = 0
        Gita(5, 9) = 0
        Gita(5, 10) = 0
        Gita(5, 11) = 0
        Gita(5, 12) = 0
        Gita(5, 13) = 0
        Gita(5, 14) = 0

        Gita(6, 0) = 0
        Gita(6, 1) = "2012-09-02"
        Gita(6, 2) = "아크로폰롤메이커"
        Gita(6, 3) = "스마트폰건식발송"
        Gita(6, 4) = "드시는 시간"
        Gita(6, 5) = "이시간에 먹는 약 5알"
        Gita(6, 6) = 0
        Gita(6, 7) = 0
        Gita(6, 8) = 0
        Gita(6, 9) = 0
        Gita(6, 10) = 0
        Gita(6, 11) = 0
        Gita(6, 12) = 0
        Gita(6, 13) = 0
        Gita(6, 14) = 0
        ' This is the first row with a nonzero value in column 0. Only columns 1 to 3 carry text
        ' here, and columns 4 onward are 0.
        Gita(7, 0) = 100
        Gita(7, 1) = "2012-10-26"
        Gita(7, 2) = "LP 스마트폰만 선택 수정 가능"
        Gita(7, 3) = "CBT DB 추가"
        Gita(7, 4) = 0
        Gita(7, 5) = 0

        Gita(7, 6) = 0
        Gita(7, 7) = 0
        Gita(7, 8) = 0
        Gita(7, 9) = 0
        Gita(7, 10) = 0
        Gita(7, 11) = 0
        Gita(7, 12) = 0
        Gita(7, 13) = 0
        Gita(7, 14) = 0

        Gita(8, 0) = 100
        Gita(8, 1) = "2012-10-26"
        Gita(8, 2) = "57 x 101, 57인치"
        Gita(8, 3) = "롤기계에서만"
        Gita(8, 4) = 0
        Gita(8, 5) = 0

        Gita(8, 6) = 0
        Gita(8, 7) = 0
        Gita(8, 8) = 0
        Gita(8, 9) = 0
        Gita(8, 10) = 0
        Gita(8, 11) = 0
        Gita(8, 12) = 0
        Gita(8, 13) = 0
        Gita(8, 14) = 0

        ' Column 0 goes back to 0 after the two rows above, so values in that column do not follow
        ' date order.
        Gita(9, 0) = 0
        Gita(9, 1) = "2012-10-27"
        Gita(9, 2) = "배송조회method에 따라 기타에서 수정"
        Gita(9, 3) = "이건 불가능, method에 따라 수정"
        Gita(9, 4) = "소스수정해서 가능"
        Gita(9, 5) = "소스수정해서 가능"

        Gita(9, 6) = 0
        Gita(9, 7) = 0
        Gita(9, 8) = 0
        Gita(9, 9) = 0
        Gita(9, 10) = 0
        Gita(9, 11) = 0
        Gita(9, 12) = 0
        Gita(9, 13) = 0
        Gita(9, 14) = 0
        Gita(10, 0) = 0
        Gita(10, 1) = "2012-11-04"
        Gita(10, 2) = "스마트폰 업무일지에서"
        Gita(10, 3) = "건식발송입력에서 접수번호하고"
        Gita(10, 4) = "금액이랑 수정하면 가격에 반영되는게 있어요"
        Gita(10, 5) = "나비효과에 있는 대금수정을 반영해주셔"

        ' This row is the only one in the table that uses columns 6 to 8. Column 6 holds a second
        ' date, one day earlier than the row's column 1 date, and columns 7 and 8 hold two more
        ' notes.
        Gita(10, 6) = "2012-11-03"
        Gita(10, 7) = "스마트폰에서는 금액에 가격에 반영 x, 6번째 열에 금액이 있어"
        Gita(10, 8) = "6번째 수정후 엔터해서 메모보고 수정사항 반영해주기"
        Gita(10, 9) = 0
        Gita(10, 10) = 0
        Gita(10, 11) = 0
        Gita(10, 12) = 0
        Gita(10, 13) = 0
        Gita(10, 14) = 0
        Gita(11, 0) = 0
        Gita(11, 1) = "2012-11-30"
        Gita(11, 2) = "상ㄴ준"
        Gita(11, 3) = "ㅁㅇㄴㅁㅇㄴ"
        Gita(11, 4) = "ㅣ냐위ㅓ넝"
        Gita(11, 5) = "ㅣㄴ"

        Gita(11, 6) = 0
        Gita(11, 7) = 0
        Gita(11, 8) = 0
        Gita(11, 9) = 0
        Gita(11, 10) = 0
        Gita(11, 11) = 0
        Gita(11, 12) = 0
        Gita(11, 13) = 0
        Gita(11, 14) = 0
        ' This is the largest value in column 0 of this table. Like rows 7 and 8, the row puts
        ' text only in columns 1 to 3.
        Gita(12, 0) = 2200
        Gita(12, 1) = "2012-11-30"
        Gita(12, 2) = "더키보드있는휴대용으로"
        Gita(12, 3) = "년도변경후 활동내역에도 년도반영"

        Gita(12, 4) = 0
        Gita(12, 5) = 0
        Gita(12, 6) = 0
        Gita(12, 7) = 0
        Gita(12, 8) = 0
        Gita(12, 9) = 0
        Gita(12, 10) = 0
        Gita(12, 11) = 0
        Gita(12, 12) = 0
        Gita(12, 13) = 0
        Gita(12, 14) = 0
        Gita(13, 0) = 0
        Gita(13, 1) = "2012-12-11"
        Gita(13, 2) = "a4/5단"
        Gita(13, 3) = "문건식발송시 5번째열에 입력해주셔"
        Gita(13, 4) = "드시는시간 content 기존에는 - 적용안되었지만"
        Gita(13, 5) = "이제 - 도 적용되요."

        Gita(13, 6) = 0
        Gita(13, 7) = 0
        Gita(13, 8) = 0
        Gita(13, 9) = 0
        Gita(13, 10) = 0
        Gita(13, 11) = 0
        Gita(13, 12) = 0
        Gita(13, 13) = 0
        Gita(13, 14) = 0

        ' Arrays are reference types, so the caller receives the same array object built above,
        ' not a copy.
        A = Gita
        Return A
    End Function


    ''' <summary>
    ''' Builds the online-order note table as 17 rows by 9 columns. It follows the same topic and
    ''' description layout as the smartphone table but is narrower. Code that reads both tables must
    ''' take each array's own bounds, for example from GetUpperBound(1), rather than a fixed column
    ''' count.
    ''' </summary>
    Function LoadGita11_온라인주문환경() As Array
        Dim A(,) As Object

        Dim Gita(,) As Object
        ' Bounds are inclusive, so this gives rows 0 to 16 and columns 0 to 8.
        ReDim Gita(16, 8)

        ' Column 0 holds an empty string in some rows and Integer 0 in others. Any comparison on
        ' this column has to allow for both types.
        Gita(0, 0) = ""
        ' Rows 0 to 9 give the date as month/day with no year, as here. Sorted as text, "11/13"
        ' would come before "9/4", so column 1 cannot be ordered by plain string comparison.
        Gita(0, 1) = "9/4"
        Gita(0, 2) = "a4/4단"
        Gita(0, 3) = "문건식발송시 4번째열에 입력해주셔"

        Gita(0, 4) = 0
        Gita(0, 5) = 0
        Gita(0, 6) = 0
        Gita(0, 7) = 0
        Gita(0, 8) = 0
        Gita(1, 0) = ""
        Gita(1, 1) = "11/13"
        Gita(1, 2) = "스마트폰 단일800, 420, 용량대별 탭의 800, 420금액에 반영됨"
        Gita(1, 3) = "건식발송에 600,420 입력해주시면 용량대별 탭에 금액 반영됨"

        Gita(1, 4) = 0
        Gita(1, 5) = 0
        Gita(1, 6) = 0
        Gita(1, 7) = 0
        Gita(1, 8) = 0
        Gita(2, 0) = ""
        Gita(2, 1) = "11/15"
        Gita(2, 2) = "54용지 53, 54용지 21일 이후 일사량계산x"
        Gita(2, 3) = "21일 ~ 20일까지 이니셀농사 54, 53 체크하면 일사량자동계산"

        Gita(2, 4) = 0
        Gita(2, 5) = 0
        Gita(2, 6) = 0
        Gita(2, 7) = 0
        Gita(2, 8) = 0
        ' This is the first row that puts Integer 0 in column 0 instead of an empty string.
        Gita(3, 0) = 0
        Gita(3, 1) = "11/19"
        Gita(3, 2) = "이니셀 사이즈 규격계산법"
        Gita(3, 3) = "X - 46 x 57"
        ' Columns 4 and 5 hold a formula only as display text. Nothing in this method evaluates
        ' it.
        Gita(3, 4) = "(2*(X+5+57+5)) + (2*63) + 6 = 1. 둘레계산"
        Gita(3, 5) = "1번 / 16 올림 해서 16을 곱하면 = 2. 전체 계산, 기계길이"

        Gita(3, 6) = 0
        Gita(3, 7) = 0
        Gita(3, 8) = 0

        Gita(4, 0) = ""
        Gita(4, 1) = "11/30"
        Gita(4, 2) = "귤11pcs용.jpg"
        Gita(4, 3) = "JPK로 찾아주세요. 줄임말"

        Gita(4, 4) = 0
        Gita(4, 5) = 0
        Gita(4, 6) = 0
        Gita(4, 7) = 0
        Gita(4, 8) = 0
        Gita(5, 0) = 0
        Gita(5, 1) = "12/13"
        Gita(5, 2) = "법인스마트폰추가"
        ' Some unused cells in this table hold the string "0" instead of Integer 0, as in columns
        ' 3 and 5 of this row. Code that hides empty cells must treat both forms alike.
        Gita(5, 3) = "0"
        Gita(5, 4) = "선불폰번호 서버에서 꺼내와서 인서트시만들어주세요"
        Gita(5, 5) = "0"

        Gita(5, 6) = 0
        Gita(5, 7) = 0
        Gita(5, 8) = 0
        Gita(6, 0) = ""
        Gita(6, 1) = "12/16"
        Gita(6, 2) = "a4/1단"
        Gita(6, 3) = "문건식발송시 1번째열에 입력해주셔"

        Gita(6, 4) = 0
        Gita(6, 5) = 0
        Gita(6, 6) = 0
        Gita(6, 7) = 0
        Gita(6, 8) = 0
        Gita(7, 0) = 0
        Gita(7, 1) = "12/19"
        Gita(7, 2) = "적용소프트웨어"
        Gita(7, 3) = "구) 아크로폰, 아크로폰gold, gentus"
        Gita(7, 4) = "신)LP3, 아크로폰라인일부(홀로그램을 이동,스마트폰에서)"
        Gita(7, 5) = "스마트폰에서 뭔가 바꿔주는거"
        Gita(7, 6) = 0
        Gita(7, 7) = 0
        Gita(7, 8) = 0

        Gita(8, 0) = ""
        Gita(8, 1) = "12/21"
        Gita(8, 2) = "a4/9단"
        Gita(8, 3) = "문건식발송시 9번째열에 입력해주셔"
        Gita(8, 4) = 0

        Gita(8, 5) = 0
        Gita(8, 6) = 0
        Gita(8, 7) = 0
        Gita(8, 8) = 0
        Gita(9, 0) = 0
        Gita(9, 1) = "12/22"
        Gita(9, 2) = "건식현재날짜"
        Gita(9, 3) = "그 떄의 층 유지"

        Gita(9, 4) = "별도로 조절하지 않음"
        Gita(9, 5) = "0"
        Gita(9, 6) = 0
        Gita(9, 7) = 0
        Gita(9, 8) = 0
        Gita(10, 0) = 0
        ' From this row on, column 1 uses the full yyyy-MM-dd form, the same as the smartphone
        ' table.
        Gita(10, 1) = "2013-02-21"
        Gita(10, 2) = "필터값"
        Gita(10, 3) = "필터는 소스에서맡음 genus와 toktak인것만 추가해주세요"

        Gita(10, 4) = "단품이아니면 제외해주세요"
        Gita(10, 5) = "0"
        Gita(10, 6) = "0"
        Gita(10, 7) = 0
        Gita(10, 8) = 0
        Gita(11, 0) = 0
        Gita(11, 1) = "2013-06-13"
        Gita(11, 2) = "스마트폰 금액입력방식"
        Gita(11, 3) = "버튼클릭 삭제"
        Gita(11, 4) = 0
        Gita(11, 5) = 0
        Gita(11, 6) = 0
        Gita(11, 7) = 0
        Gita(11, 8) = 0
        Gita(12, 0) = 0
        Gita(12, 1) = "2013-06-13"
        Gita(12, 2) = "건식이 D12"
        Gita(12, 3) = "대금, link, 주문번호 append 되게 수정"
        Gita(12, 4) = "clearcontents를 clearformat으로 바꿈"
        Gita(12, 5) = "0"
        Gita(12, 6) = "0"
        ' Columns 5 to 7 hold the string "0" while column 8 holds Integer 0, so both forms can
        ' appear within one row.
        Gita(12, 7) = "0"
        Gita(12, 8) = 0
        Gita(13, 0) = 0
        Gita(13, 1) = "2013-06-28"
        Gita(13, 2) = "소스정보공유"
        Gita(13, 3) = "트리거와 매크로"
        Gita(13, 4) = "소스정보"
        Gita(13, 5) = "0"
        Gita(13, 6) = 0
        Gita(13, 7) = 0
        Gita(13, 8) = 0
        Gita(14, 0) = 0
        Gita(14, 1) = "2013-10-21"
        Gita(14, 2) = "사이즈랑 프린트타입 분리"
        Gita(14, 3) = "예전에는 합쳐져있었음"
        Gita(14, 4) = "두개로 분리시켜서 스마트폰 업무일지에 반영"
        Gita(14, 5) = "포토북사이트 같은경우 따로 만들어야함"
        Gita(14, 6) = "0"
        Gita(14, 7) = "0"
        Gita(14, 8) = 0
        Gita(15, 0) = 0
        Gita(15, 1) = "2013-10-24"
        Gita(15, 2) = "링크의 형태가 달라짐"
        Gita(15, 3) = "시큐리티 관련"
        Gita(15, 4) = "service.html -> index.html"
        Gita(15, 5) = "소스내임, js파일명 shop_photobook_new-> photobook"
        ' Besides row 10 of the smartphone table, this is the only row in either table whose
        ' column 6 holds real text.
        Gita(15, 6) = "css파일명 photobook_new -> photobook로 수정해야함"
        Gita(15, 7) = 0
        Gita(15, 8) = 0
        Gita(16, 0) = 0
        Gita(16, 1) = "2014-01-26"
        Gita(16, 2) = "사고 3년도 온라인 주문면에서 처리되는 방식"
        Gita(16, 3) = "스마트폰 또는 건식발송에서 생성:확정"
        ' Columns 4 and 5 of this row carry the longest text in either table.
        Gita(16, 4) = "온라인 주문 생성시 주문번호,주문날짜, 사고년도에 구( 아크로폰, genus, toktak, 지퍼북 체크가 있을 경우:  년수 1년, 사고년도는 현재의 년도+1년,  신)아크로폰, LP3인 경우 년수 2년 사고년도는, 현재년도 + 2년"
        Gita(16, 5) = "사유 변경 (사고 -> 탈퇴) 의 경우,  아크로폰, Genus, Toktak, 지퍼북  -> 사고년도 현재년도 +1년  LP3 인 경우-> 사고년도 현재년도+2년"
        Gita(16, 6) = 0
        Gita(16, 7) = 0
        Gita(16, 8) = 0

        ' As with the smartphone table, the caller receives the array built here, which is newly
        ' created on every call.
        A = Gita
        Return A
    End Function

End Class
