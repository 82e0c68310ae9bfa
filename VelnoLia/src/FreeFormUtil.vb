Imports VelnoLia.DrNetTableAdapters
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports BarcodeLib

Partial Module FreeFormUtil

    ''' <summary>
    ''' Returns the table as Object, since no return type is declared. Callers get a 58-by-5 array
    ''' of Object: row 0 holds only the title in column 0, and each later row holds field name,
    ''' caption, width and format hint in columns 1 to 4, with column 0 left as Nothing.
    ''' </summary>
    Function F001_거래처등록현황(ByVal nForm As Integer)
        Dim Mitem(,) As Object
        ' ReDim upper bounds are inclusive, so 57 and 4 give rows 0 to 57 and columns 0 to 4.
        ' Writing a row 58 without raising the first bound throws IndexOutOfRangeException. Row 0
        ' columns 1 to 4 are never assigned and stay Nothing.
        ReDim Mitem(57, 4)
        Select nForm
            ' Only form number 34 gets the plain title. Every other value, including 0 or a
            ' negative number, falls to Case Else and gets the bracket-prefixed title; for
            ' example, nForm = 35 yields the second string.
            Case 34
                Mitem(0, 0) = "환자등록현황"
            Case Else
                Mitem(0, 0) = "[신]환자등록현황"
        End Select

        ' Each row fills the same four slots in fixed order: field name, caption, width, format
        ' hint. The hint here is a comma-separated pair of a type word and 5, while most rows
        ' leave it empty.
        Mitem(1, 1) = "Code"
        Mitem(1, 2) = "수신번호"
        Mitem(1, 3) = 0
        Mitem(1, 4) = "숫자,5"

        Mitem(2, 1) = "accdate"
        Mitem(2, 2) = "등록일자"
        Mitem(2, 3) = 70
        Mitem(2, 4) = ""

        Mitem(3, 1) = "Doctorcode"
        Mitem(3, 2) = "의료진명"
        Mitem(3, 3) = 0
        Mitem(3, 4) = ""

        Mitem(4, 1) = "ChartNo"
        Mitem(4, 2) = "차트번호"
        Mitem(4, 3) = 10
        Mitem(4, 4) = ""

        Mitem(5, 1) = "Name"
        Mitem(5, 2) = "환자명"
        Mitem(5, 3) = 40
        Mitem(5, 4) = ""

        Mitem(6, 1) = "Perчаст"
        Mitem(6, 2) = "주민번호"
        Mitem(6, 3) = 100
        Mitem(6, 4) = ""

        Mitem(7, 1) = "JuDL_N"
        Mitem(7, 2) = "초진약속일"
        Mitem(7, 3) = 30
        Mitem(7, 4) = ""

        Mitem(8, 1) = "JuDL_Time"
        Mitem(8, 2) = "요청시간"
        Mitem(8, 3) = 30
        Mitem(8, 4) = ""

        Mitem(9, 1) = "Flag"
        Mitem(9, 2) = "플래그"
        Mitem(9, 3) = 30
        Mitem(9, 4) = ""

        Mitem(10, 1) = "JuDL_Time"
        Mitem(10, 2) = "요청시간"
        Mitem(10, 3) = 30
        Mitem(10, 4) = ""

        Mitem(11, 1) = "KamDL_N"
        Mitem(11, 2) = "감염약속일"
        Mitem(11, 3) = 40
        Mitem(11, 4) = ""

        Mitem(12, 1) = "KamDL_Time"
        Mitem(12, 2) = "요청시간"
        Mitem(12, 3) = 40
        Mitem(12, 4) = ""

        Mitem(13, 1) = "Juso1"
        Mitem(13, 2) = "주소"
        Mitem(13, 3) = 150
        Mitem(13, 4) = ""

        Mitem(14, 1) = "Tel1_1"
        Mitem(14, 2) = "전화"
        Mitem(14, 3) = 40
        Mitem(14, 4) = ""

        Mitem(15, 1) = "Eamil"
        Mitem(15, 2) = "이메일"
        Mitem(15, 3) = 150
        Mitem(15, 4) = ""

        Mitem(16, 1) = "Tel_Hp1"
        Mitem(16, 2) = "휴대전화"
        Mitem(16, 3) = 40
        Mitem(16, 4) = ""

        Mitem(17, 1) = "Club"
        Mitem(17, 2) = "연령대"
        Mitem(17, 3) = 20
        Mitem(17, 4) = ""

        Mitem(18, 1) = "Granguage"
        Mitem(18, 2) = "선호언어"
        Mitem(18, 3) = 20
        Mitem(18, 4) = ""

        Mitem(19, 1) = "Catts"
        Mitem(19, 2) = "고양이"
        Mitem(19, 3) = 20
        Mitem(19, 4) = ""

        ' Rows 20 to 22 carry no field or caption. Their format slot holds whatever GUMPIC returns
        ' for each image file rather than a literal string, so code reading column 4 cannot assume
        ' a String in these rows.
        Mitem(20, 1) = ""
        Mitem(20, 2) = ""
        Mitem(20, 3) = 0
        Mitem(20, 4) = GUMPIC("1_Hyun.JPG")

        Mitem(21, 1) = ""
        Mitem(21, 2) = ""
        Mitem(21, 3) = 0
        Mitem(21, 4) = GUMPIC("2_Kyu.JPG")

        Mitem(22, 1) = ""
        Mitem(22, 2) = ""
        Mitem(22, 3) = 0
        Mitem(22, 4) = GUMPIC("3_Sam.JPG")

        ' Rows 23 and 24 likewise have no field or caption, only a width of 7 and an empty hint.
        Mitem(23, 1) = ""
        Mitem(23, 2) = ""
        Mitem(23, 3) = 7
        Mitem(23, 4) = ""

        Mitem(24, 1) = ""
        Mitem(24, 2) = ""
        Mitem(24, 3) = 7
        Mitem(24, 4) = ""

        ' Rows 25 to 28 share one four-part comma-separated hint, a type word followed by three
        ' names, so these columns are marked alike whatever field they bind.
        Mitem(25, 1) = "JC_Doctor"
        Mitem(25, 2) = "예약의사"
        Mitem(25, 3) = 0
        Mitem(25, 4) = "콤보,코드,번호,성명"

        Mitem(26, 1) = "modifydate"
        Mitem(26, 2) = "일시"
        Mitem(26, 3) = 0
        Mitem(26, 4) = "콤보,코드,번호,성명"

        Mitem(27, 1) = "UserName"
        Mitem(27, 2) = "등록자"
        Mitem(27, 3) = 0
        Mitem(27, 4) = "콤보,코드,번호,성명"

        Mitem(28, 1) = "JC_Nurse"
        Mitem(28, 2) = "등록자"
        Mitem(28, 3) = 0
        Mitem(28, 4) = "콤보,코드,번호,성명"

        ' Rows 29 to 40 use a single period as caption rather than an empty string, unlike the
        ' unnamed rows further down.
        Mitem(29, 1) = "ItemFirst"
        Mitem(29, 2) = "."
        Mitem(29, 3) = 255
        Mitem(29, 4) = ""

        Mitem(30, 1) = "ItemSecond"
        Mitem(30, 2) = "."
        Mitem(30, 3) = 255
        Mitem(30, 4) = ""

        Mitem(31, 1) = "ItemThird"
        Mitem(31, 2) = "."
        Mitem(31, 3) = 255
        Mitem(31, 4) = ""

        Mitem(32, 1) = "ItemFourth"
        Mitem(32, 2) = "."
        Mitem(32, 3) = 255
        Mitem(32, 4) = ""

        Mitem(33, 1) = "ItemFifet"
        Mitem(33, 2) = "."
        Mitem(33, 3) = 255
        Mitem(33, 4) = ""

        Mitem(34, 1) = "ItemFifet"
        Mitem(34, 2) = "."
        Mitem(34, 3) = 50
        Mitem(34, 4) = ""

        Mitem(35, 1) = "Part"
        Mitem(35, 2) = "."
        Mitem(35, 3) = 10
        Mitem(35, 4) = ""

        Mitem(36, 1) = "Tday"
        Mitem(36, 2) = "."
        Mitem(36, 3) = 10
        Mitem(36, 4) = ""

        Mitem(37, 1) = "special"
        Mitem(37, 2) = "."
        Mitem(37, 3) = 30
        Mitem(37, 4) = ""

        Mitem(38, 1) = "ChaSu"
        Mitem(38, 2) = "."
        Mitem(38, 3) = 0
        Mitem(38, 4) = ""

        Mitem(39, 1) = "ChaSu_SE"
        Mitem(39, 2) = "."
        Mitem(39, 3) = 0
        Mitem(39, 4) = ""

        Mitem(40, 1) = "JuDL_Time2"
        Mitem(40, 2) = "."
        Mitem(40, 3) = 0
        Mitem(40, 4) = ""

        ' Row 41 binds the same field as row 12 but with its own caption and a width of 50.
        Mitem(41, 1) = "KamDL_Time"
        Mitem(41, 2) = "감염약속시간"
        Mitem(41, 3) = 50
        Mitem(41, 4) = ""

        ' Rows 42 to 56 have an empty field and caption and differ only in width: 255 for rows 42
        ' to 50 and 56, 50 for row 51, and 0 for rows 52 to 55.
        Mitem(42, 1) = ""
        Mitem(42, 2) = ""
        Mitem(42, 3) = 255
        Mitem(42, 4) = ""

        Mitem(43, 1) = ""
        Mitem(43, 2) = ""
        Mitem(43, 3) = 255
        Mitem(43, 4) = ""

        Mitem(44, 1) = ""
        Mitem(44, 2) = ""
        Mitem(44, 3) = 255
        Mitem(44, 4) = ""

        Mitem(45, 1) = ""
        Mitem(45, 2) = ""
        Mitem(45, 3) = 255
        Mitem(45, 4) = ""

        Mitem(46, 1) = ""
        Mitem(46, 2) = ""
        Mitem(46, 3) = 255
        Mitem(46, 4) = ""

        Mitem(47, 1) = ""
        Mitem(47, 2) = ""
        Mitem(47, 3) = 255
        Mitem(47, 4) = ""

        Mitem(48, 1) = ""
        Mitem(48, 2) = ""
        Mitem(48, 3) = 255
        Mitem(48, 4) = ""

        Mitem(49, 1) = ""
        Mitem(49, 2) = ""
        Mitem(49, 3) = 255
        Mitem(49, 4) = ""

        Mitem(50, 1) = ""
        Mitem(50, 2) = ""
        Mitem(50, 3) = 255
        Mitem(50, 4) = ""

        Mitem(51, 1) = ""
        Mitem(51, 2) = ""
        Mitem(51, 3) = 50
        Mitem(51, 4) = ""

        Mitem(52, 1) = ""
        Mitem(52, 2) = ""
        Mitem(52, 3) = 0
        Mitem(52, 4) = ""

        Mitem(53, 1) = ""
        Mitem(53, 2) = ""
        Mitem(53, 3) = 0
        Mitem(53, 4) = ""

        Mitem(54, 1) = ""
        Mitem(54, 2) = ""
        Mitem(54, 3) = 0
        Mitem(54, 4) = ""

        Mitem(55, 1) = ""
        Mitem(55, 2) = ""
        Mitem(55, 3) = 0
        Mitem(55, 4) = ""

        Mitem(56, 1) = ""
        Mitem(56, 2) = ""
        Mitem(56, 3) = 255
        Mitem(56, 4) = ""

        ' The last row sits at the array's upper bound of 57, so a new column needs the ReDim
        ' bound raised first.
        Mitem(57, 1) = "CONECT"
        Mitem(57, 2) = "연결"
        Mitem(57, 3) = 0
        Mitem(57, 4) = ""
        ' Returns the array built here. The title in row 0 is the only entry that depends on
        ' nForm, so every other row is the same for every form number.
        Return Mitem
    End Function
End Module
