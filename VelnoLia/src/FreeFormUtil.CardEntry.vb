Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports dNet

Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds the column layouts for two grid screens as two-dimensional Object arrays. Neither
    ''' function declares a return type, so each array comes back as a plain Object. In each array,
    ''' row 0 column 0 holds the screen title, and each later row is one grid column: caption in
    ''' column 1, field in column 2, width in column 3 and marker text in column 4. Row order is
    ''' therefore column order. Each call allocates a new array, so changing one result never
    ''' affects another call's result.
    ''' </summary>
    Public Function F025_명함등록화면()
        ' Declared with two dimensions so that every entry is addressed as (row, slot); the ReDim
        ' below sets the actual size.
        Dim mArray(,) As Object
        ' The bounds are inclusive upper indices, so (34, 4) gives 35 rows of 5 slots: the title
        ' row plus 34 column rows. A new column needs this 34 raised, or its assignment throws
        ' IndexOutOfRangeException.
        ReDim mArray(34, 4)

        ' Only slot 0 of row 0 is filled. The other slots of row 0, and slot 0 of every later row,
        ' stay Nothing.
        mArray(0, 0) = "명함등록화면"
        mArray(1, 1) = "사업자명"
        mArray(1, 2) = "Sa_Ja_Name"
        ' Widths go in as boxed Integers, so a reader must convert them from Object before doing
        ' arithmetic.
        mArray(1, 3) = 5
        mArray(1, 4) = "" '검색대상 들어옴
        mArray(2, 1) = "사업자번호"
        mArray(2, 2) = "Sa_Ja_No"
        mArray(2, 3) = 8
        mArray(2, 4) = ""
        mArray(3, 1) = "대표자명"
        mArray(3, 2) = "Dae_Pyo_Name"
        mArray(3, 3) = 20
        mArray(3, 4) = ""
        mArray(4, 1) = "부점명"
        mArray(4, 2) = "Bu_Jeom_Name"
        mArray(4, 3) = 10
        mArray(4, 4) = ""
        mArray(5, 1) = "부서명"
        mArray(5, 2) = "Buseo_Name"
        mArray(5, 3) = 8
        mArray(5, 4) = ""
        mArray(6, 1) = "담당자명"
        mArray(6, 2) = "Name"
        mArray(6, 3) = 10
        mArray(6, 4) = ""
        mArray(7, 1) = "직위"
        mArray(7, 2) = "Job_title"
        mArray(7, 3) = 20
        mArray(7, 4) = ""
        mArray(8, 1) = "진행상태"
        mArray(8, 2) = "step_gubun"
        mArray(8, 3) = 8
        mArray(8, 4) = ""
        mArray(9, 1) = "등록구분"
        mArray(9, 2) = "Step_Gubun"
        mArray(9, 3) = 8
        mArray(9, 4) = ""
        mArray(10, 1) = "담당팀"
        mArray(10, 2) = "Dam_Dang_Su"
        mArray(10, 3) = 10
        mArray(10, 4) = ""
        mArray(11, 1) = "연락처1"
        mArray(11, 2) = "Ypn1"
        mArray(11, 3) = 7
        mArray(11, 4) = ""
        mArray(12, 1) = "연락처2"
        mArray(12, 2) = "Tel1"
        mArray(12, 3) = 50
        mArray(12, 4) = ""
        mArray(13, 1) = "연락처3"
        mArray(13, 2) = "Fax1"
        mArray(13, 3) = 7
        mArray(13, 4) = ""
        mArray(14, 1) = "이메일"
        mArray(14, 2) = "Mail1"
        mArray(14, 3) = 50
        mArray(14, 4) = ""
        mArray(15, 1) = "홈페이지"
        mArray(15, 2) = "Hom_Page"
        mArray(15, 3) = 13
        mArray(15, 4) = ""
        mArray(16, 1) = "등록자ID"
        mArray(16, 2) = "in_User_id"
        mArray(16, 3) = 13
        mArray(16, 4) = ""
        mArray(17, 1) = "등록일자"
        mArray(17, 2) = "in_sysdate"
        mArray(17, 3) = 13
        mArray(17, 4) = ""
        mArray(18, 1) = "수정자ID"
        mArray(18, 2) = "up_User_id"
        mArray(18, 3) = 20
        mArray(18, 4) = ""
        mArray(19, 1) = "수정일자"
        mArray(19, 2) = "up_sysdate"
        mArray(19, 3) = 60
        mArray(19, 4) = ""
        mArray(20, 1) = "사업자주소"
        mArray(20, 2) = "Jeom_Add"
        mArray(20, 3) = 60
        mArray(20, 4) = ""
        mArray(21, 1) = "도로주소"
        mArray(21, 2) = "Jeom_Add1"
        mArray(21, 3) = 60
        mArray(21, 4) = ""
        mArray(22, 1) = "지번주소"
        mArray(22, 2) = "Juso1"
        mArray(22, 3) = 60
        mArray(22, 4) = ""
        ' Rows 23, 24, 29, 30 and 31 carry "DVALUE" in slot 4, and every other row carries an
        ' empty string, so that text is the only per-row flag in this layout.
        mArray(23, 1) = "주소좌표X1"
        mArray(23, 2) = "LAT1"
        mArray(23, 3) = 4
        mArray(23, 4) = "DVALUE" '원래값
        mArray(24, 1) = "주소좌표Y1"
        mArray(24, 2) = "LNG1"
        mArray(24, 3) = 8
        mArray(24, 4) = "DVALUE"
        mArray(25, 1) = "주소좌표X2"
        mArray(25, 2) = "LAT2"
        mArray(25, 3) = 4
        mArray(25, 4) = ""
        mArray(26, 1) = "주소좌표Y2"
        mArray(26, 2) = "LNG2"
        mArray(26, 3) = 8
        mArray(26, 4) = ""
        mArray(27, 1) = "접수담당자"
        mArray(27, 2) = "Mem_Num4"
        mArray(27, 3) = 6
        mArray(27, 4) = ""
        mArray(28, 1) = "설계담당자"
        mArray(28, 2) = "Mem_Num3"
        mArray(28, 3) = 10
        mArray(28, 4) = ""
        mArray(29, 1) = "승인담당자"
        mArray(29, 2) = "Mem_Num6"
        mArray(29, 3) = 6
        mArray(29, 4) = "DVALUE"
        mArray(30, 1) = "보상담당자"
        mArray(30, 2) = "Mem_Num1"
        mArray(30, 3) = 6
        mArray(30, 4) = "DVALUE"
        mArray(31, 1) = "수금담당자"
        mArray(31, 2) = "sugum_mem_num3"
        mArray(31, 3) = 8
        mArray(31, 4) = "DVALUE"
        mArray(32, 1) = "비고"
        mArray(32, 2) = "bigo"
        mArray(32, 3) = 20
        mArray(32, 4) = ""
        mArray(33, 1) = "생성M"
        mArray(33, 2) = "BACK_MAIL_DAY"
        mArray(33, 3) = 13
        mArray(33, 4) = ""
        ' The last row index equals the ReDim bound of 34, so the array is filled exactly with no
        ' empty trailing rows.
        mArray(34, 1) = "사원코드"
        mArray(34, 2) = "sawon_code"
        mArray(34, 3) = 8
        mArray(34, 4) = ""


        ' Assigning to the function name sets the return value. Callers receive Object and must
        ' cast it to Object(,) or rely on late binding, which Option Strict Off permits.
        F025_명함등록화면 = mArray
    End Function

    ''' <summary>
    ''' Uses the same row and slot scheme as the business-card layout, with 26 column rows for the
    ''' employee screen.
    ''' </summary>
    Public Function F028_사원등록화면()
        Dim mArray(,) As Object
        ' (26, 4) gives 27 rows: the title row plus column rows 1 through 26.
        ReDim mArray(26, 4)

        mArray(0, 0) = "사원등록화면"
        ' Unlike the business-card layout, the very first column row is flagged "DVALUE"; rows 3
        ' and 23 carry the same flag.
        mArray(1, 1) = "사번"
        mArray(1, 2) = "Mem_Num1"
        mArray(1, 3) = 5
        mArray(1, 4) = "DVALUE"  '검색대상 들어옴
        ' The caption is built on each call by appending "명" to what config.SaName returns for an
        ' empty argument, so it reflects that value at call time rather than a fixed text.
        mArray(2, 1) = config.SaName("") & "명"
        mArray(2, 2) = "sa_ja_name"
        mArray(2, 3) = 20
        mArray(2, 4) = ""
        mArray(3, 1) = "부서"
        mArray(3, 2) = "Buseo_Name"
        mArray(3, 3) = 22
        mArray(3, 4) = "DVALUE"
        mArray(4, 1) = "사원명"
        mArray(4, 2) = "Usr_Name"
        mArray(4, 3) = 14
        mArray(4, 4) = ""
        mArray(5, 1) = "호칭"
        mArray(5, 2) = "Jik_Wi"
        mArray(5, 3) = 13
        mArray(5, 4) = ""
        mArray(6, 1) = "근속년수"
        mArray(6, 2) = "GUNSOK"
        mArray(6, 3) = 8
        mArray(6, 4) = ""
        mArray(7, 1) = "입사일"
        mArray(7, 2) = "Ipsa_Ilja"
        mArray(7, 3) = 45
        mArray(7, 4) = ""
        mArray(8, 1) = "퇴사일"
        mArray(8, 2) = "Toesa_Ilja"
        mArray(8, 3) = 6
        mArray(8, 4) = ""
        mArray(9, 1) = "퇴사여부"
        mArray(9, 2) = "Toesa_Yn"
        mArray(9, 3) = 6
        mArray(9, 4) = ""
        mArray(10, 1) = "신용등급"
        mArray(10, 2) = "GRADE"
        mArray(10, 3) = 6
        mArray(10, 4) = ""
        mArray(11, 1) = "사용가능"
        mArray(11, 2) = "Yg_Yn"
        mArray(11, 3) = 8
        mArray(11, 4) = ""
        mArray(12, 1) = "결재여부"
        mArray(12, 2) = "Yg_Use_Yn"
        mArray(12, 3) = 8
        mArray(12, 4) = ""
        mArray(13, 1) = "결재순번"
        mArray(13, 2) = "Yg_order"
        mArray(13, 3) = 8
        mArray(13, 4) = ""
        mArray(14, 1) = "권한"
        mArray(14, 2) = "Auth_Name"
        mArray(14, 3) = 10
        mArray(14, 4) = ""
        mArray(15, 1) = "Data범위"
        mArray(15, 2) = "Data_Range_Desc"
        mArray(15, 3) = 8
        mArray(15, 4) = ""
        mArray(16, 1) = "결재단계"
        mArray(16, 2) = "Seq_Desc"
        mArray(16, 3) = 8
        mArray(16, 4) = ""
        mArray(17, 1) = "통화경로"
        mArray(17, 2) = "Communi_Path_Name"
        mArray(17, 3) = 8
        mArray(17, 4) = ""
        mArray(18, 1) = "아이디"
        mArray(18, 2) = "User_Id"
        mArray(18, 3) = 8
        mArray(18, 4) = ""
        mArray(19, 1) = "분석레벨"
        mArray(19, 2) = "Data_Conflict_Level"
        mArray(19, 3) = 18
        mArray(19, 4) = ""
        mArray(20, 1) = "분석성별"
        mArray(20, 2) = "Data_Conflict_Sex"
        mArray(20, 3) = 12
        mArray(20, 4) = ""
        mArray(21, 1) = "정렬순번"
        mArray(21, 2) = "SORT1"
        mArray(21, 3) = 13
        mArray(21, 4) = ""
        mArray(22, 1) = "텔레폰번호"
        mArray(22, 2) = "Telephone_Num"
        mArray(22, 3) = 10
        mArray(22, 4) = ""
        mArray(23, 1) = "화면분석"
        mArray(23, 2) = "My_Analy"
        mArray(23, 3) = 10
        mArray(23, 4) = "DVALUE"
        mArray(24, 1) = "지사코드"
        mArray(24, 2) = "jisa_code"
        mArray(24, 3) = 10
        mArray(24, 4) = ""
        mArray(25, 1) = "지사"
        mArray(25, 2) = "jisa_name"
        mArray(25, 3) = 8
        mArray(25, 4) = ""
        mArray(26, 1) = "팀장" '조직장 팀장여부
        ' Row 26 uses the last index the ReDim allows, so adding a column after it requires
        ' raising that bound first.
        mArray(26, 2) = "is_team_leader"
        mArray(26, 3) = 10
        mArray(26, 4) = ""


        ' The array returned is the one allocated by this call's ReDim, so separate calls never
        ' hand back the same instance.
        F028_사원등록화면 = mArray
    End Function

End Module
