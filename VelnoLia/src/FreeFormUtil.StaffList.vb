Partial Module FreeFormUtil

    Public Function F023_사원등록현황() As Object
        ' Bounds are inclusive upper indexes in VB, so this allocates 26 rows by 5 columns (130
        ' cells). Row 0 uses only column 0, rows 1 to 25 use columns 1 to 4, and column 0 of those
        ' rows stays Nothing. Adding a row without raising the first bound throws
        ' IndexOutOfRangeException.
        Dim vFF(,) As Object = New Object(25, 4) {}

        ' The title is the only value stored in column 0.
        vFF(0, 0) = "사원등록현황"

        ' Each row sets all four cells on one line, using the ":" statement separator. Column 3 is
        ' always an Integer, and column 4 is a format tag string that is empty when a row has
        ' none.
        vFF(1, 1) = "지사명" : vFF(1, 2) = "SaName" : vFF(1, 3) = 5 : vFF(1, 4) = "<FORMAT:W~>"
        ' This cell is computed from config.SaName("") every time the function runs, so unlike the
        ' other cells its text is not fixed.
        vFF(2, 1) = config.SaName("") & "연합" : vFF(2, 2) = "나이" : vFF(2, 3) = 20 : vFF(2, 4) = ""
        vFF(3, 1) = "사원명" : vFF(3, 2) = "KorName" : vFF(3, 3) = 22 : vFF(3, 4) = "<N2>"
        vFF(4, 1) = "TeamName" : vFF(4, 2) = "팀명" : vFF(4, 3) = 14 : vFF(4, 4) = ""
        vFF(5, 1) = "MkName" : vFF(5, 2) = "직급" : vFF(5, 3) = 13 : vFF(5, 4) = ""
        vFF(6, 1) = "Email" : vFF(6, 2) = "이메일" : vFF(6, 3) = 8 : vFF(6, 4) = ""
        vFF(7, 1) = "HpNo" : vFF(7, 2) = "핸드폰" : vFF(7, 3) = 45 : vFF(7, 4) = ""
        vFF(8, 1) = "Tel" : vFF(8, 2) = "전화" : vFF(8, 3) = 6 : vFF(8, 4) = ""
        vFF(9, 1) = "Fax" : vFF(9, 2) = "팩스" : vFF(9, 3) = 6 : vFF(9, 4) = ""
        vFF(10, 1) = "Code" : vFF(10, 2) = "사번" : vFF(10, 3) = 6 : vFF(10, 4) = ""

        ' vbCrLf splits this caption over two lines, so it is the only multi-line caption in this
        ' table.
        vFF(11, 1) = "Job" : vFF(11, 2) = "업무분류" & vbCrLf & "(회계1/관리2)" : vFF(11, 3) = 8 : vFF(11, 4) = ""
        vFF(12, 1) = "Birthday" : vFF(12, 2) = "생년월일" : vFF(12, 3) = 8 : vFF(12, 4) = ""
        vFF(13, 1) = "Etc" : vFF(13, 2) = "기타사항" : vFF(13, 3) = 8 : vFF(13, 4) = ""
        vFF(14, 1) = "WinID" : vFF(14, 2) = "윈도우ID" : vFF(14, 3) = 10 : vFF(14, 4) = ""
        vFF(15, 1) = "ERPID" : vFF(15, 2) = "ERP아이디" : vFF(15, 3) = 8 : vFF(15, 4) = ""
        vFF(16, 1) = "SmID" : vFF(16, 2) = "네이트온ID" : vFF(16, 3) = 8 : vFF(16, 4) = ""
        vFF(17, 1) = "BkName" : vFF(17, 2) = "사용은행" : vFF(17, 3) = 8 : vFF(17, 4) = ""
        vFF(18, 1) = "Account" : vFF(18, 2) = "계좌번호" : vFF(18, 3) = 8 : vFF(18, 4) = ""

        vFF(19, 1) = "LastLoginDate" : vFF(19, 2) = "최근로그인" : vFF(19, 3) = 18 : vFF(19, 4) = ""
        vFF(20, 1) = "LastLoginCount" : vFF(20, 2) = "로긴횟수" : vFF(20, 3) = 12 : vFF(20, 4) = ""

        vFF(21, 1) = "CkName" : vFF(21, 2) = "운행체크" : vFF(21, 3) = 13 : vFF(21, 4) = ""

        vFF(22, 1) = "CkTokenCheck" : vFF(22, 2) = "TOKEN" : vFF(22, 3) = 10 : vFF(22, 4) = ""
        vFF(23, 1) = "" : vFF(23, 2) = "Token비밀번호 리셋시간" : vFF(23, 3) = 10 : vFF(23, 4) = "<PRINT:+>"

        ' Tag strings in column 4 are stored verbatim, and nothing in this module parses them.
        vFF(24, 1) = "SinglePwCheck" : vFF(24, 2) = "PC비밀번호" : vFF(24, 3) = 10 : vFF(24, 4) = "<G=000000|FFFFFF>"
        vFF(25, 1) = "" : vFF(25, 2) = "PC비밀번호 리셋시간" : vFF(25, 3) = 10 : vFF(25, 4) = ""

        ' The array is returned typed as Object, so callers must cast it back to Object(,) or use
        ' late binding before they can index it.
        Return vFF
    End Function

    '20080116 거래명세표.
    Public Function F024_거래명세표날짜란(ByVal oDr As Dr_Web) As Object
        ' Bounds 52 and 3 give 53 rows by 4 columns (212 cells). There is no column 4 here, so
        ' code that reads index 4 as it would for F023 goes out of range.
        Dim vFF(,) As Object = New Object(52, 3) {}

        vFF(0, 0) = "거래명세표Type"
        ' Rows 1 to 3 pack a style into one bracketed string followed by "|" and a class tag. The
        ' size 13 inside the string is repeated in column 3, so changing a size means editing both
        ' places.
        vFF(1, 1) = "1" : vFF(1, 2) = "[NomCss]input_text_fix[][size]13[/size][/NomCss]|<Class=NomCss>" : vFF(1, 3) = 13
        vFF(2, 1) = "1" : vFF(2, 2) = "[OverCss]input_text_fix_on[][size]13[/size][/OverCss]|<Class=OverCss>" : vFF(2, 3) = 13
        vFF(3, 1) = "1" : vFF(3, 2) = "[ClickCss]input_text_fix_on[][size]13[/size][/ClickCss]|<Class=ClickCss>" : vFF(3, 3) = 13

        vFF(4, 1) = "1" : vFF(4, 2) = "[Param]" : vFF(4, 3) = 15

        vFF(5, 1) = "1" : vFF(5, 2) = "예시시 예시구 예시동 123-45 예시빌딩 3층" : vFF(5, 3) = 30

        ' oDr.SaName("") is called separately for rows 6, 15, 16, 46 and 47 rather than cached, so
        ' it runs five times per call.
        vFF(6, 1) = oDr.SaName("") : vFF(6, 2) = "BsNo" : vFF(6, 3) = 20

        ' Rows 7 to 13 keep a name in column 1, an empty column 2 and a width of 1.
        vFF(7, 1) = "IpJupNo" : vFF(7, 2) = "" : vFF(7, 3) = 1
        vFF(8, 1) = "TbCode" : vFF(8, 2) = "" : vFF(8, 3) = 1
        vFF(9, 1) = "UserCode" : vFF(9, 2) = "" : vFF(9, 3) = 1
        vFF(10, 1) = "DrComCode" : vFF(10, 2) = "" : vFF(10, 3) = 1
        vFF(11, 1) = "ProductCode" : vFF(11, 2) = "" : vFF(11, 3) = 1
        vFF(12, 1) = "EtcCode" : vFF(12, 2) = "" : vFF(12, 3) = 1
        vFF(13, 1) = "BsCode" : vFF(13, 2) = "" : vFF(13, 3) = 1

        ' Column 2 holds expression text such as left(IpJupNo,3) as a plain string, and nothing
        ' here evaluates it.
        vFF(14, 1) = " 100-" : vFF(14, 2) = "left(IpJupNo,3)" : vFF(14, 3) = 9
        vFF(15, 1) = oDr.SaName("") & " ....." : vFF(15, 2) = "right(IpJupNo,5)" : vFF(15, 3) = 4

        vFF(16, 1) = oDr.SaName("") & "" : vFF(16, 2) = "Num1" : vFF(16, 3) = 13
        vFF(17, 1) = "" : vFF(17, 2) = "Str1" : vFF(17, 3) = 8
        vFF(18, 1) = "" : vFF(18, 2) = "Str2" : vFF(18, 3) = 30
        vFF(19, 1) = "" : vFF(19, 2) = "Num2" : vFF(19, 3) = 2
        vFF(20, 1) = "" : vFF(20, 2) = "Str3" : vFF(20, 3) = 2
        vFF(21, 1) = "" : vFF(21, 2) = "Str4" : vFF(21, 3) = 2

        vFF(22, 1) = "" : vFF(22, 2) = "SuName" : vFF(22, 3) = 4
        vFF(23, 1) = "" : vFF(23, 2) = "MnNo" : vFF(23, 3) = 4
        vFF(24, 1) = "" : vFF(24, 2) = "BpTel" : vFF(24, 3) = 4
        vFF(25, 1) = "" : vFF(25, 2) = "BpFax" : vFF(25, 3) = 4

        ' The markup and the $BSADDR1 token are stored as literal text, with no substitution in
        ' this function.
        vFF(26, 1) = "" : vFF(26, 2) = "<Attr=2>$BSADDR1</Attr>" : vFF(26, 3) = 32

        vFF(27, 1) = "사업자번호" : vFF(27, 2) = "DrNo" : vFF(27, 3) = 15
        vFF(28, 1) = "대표" : vFF(28, 2) = "" : vFF(28, 3) = 14
        vFF(29, 1) = "Tel" : vFF(29, 2) = "" : vFF(29, 3) = 10
        vFF(30, 1) = "담당자" : vFF(30, 2) = "" : vFF(30, 3) = 10

        vFF(31, 1) = "수신번호" : vFF(31, 2) = "DrFaxNo" : vFF(31, 3) = 13

        vFF(32, 1) = "" : vFF(32, 2) = "Sang" : vFF(32, 3) = 4
        vFF(33, 1) = "" : vFF(33, 2) = "Jung" : vFF(33, 3) = 4
        vFF(34, 1) = "" : vFF(34, 2) = "Ha" : vFF(34, 3) = 4

        ' "Page(0/0)" is stored as a literal string, not computed from any page count here.
        vFF(35, 1) = "PgNo" : vFF(35, 2) = "Page(0/0)" : vFF(35, 3) = 15

        vFF(36, 1) = "" : vFF(36, 2) = "Date1" : vFF(36, 3) = 10
        vFF(37, 1) = "" : vFF(37, 2) = "JoName" : vFF(37, 3) = 13
        vFF(38, 1) = "" : vFF(38, 2) = "Date4" : vFF(38, 3) = 13

        vFF(39, 1) = "" : vFF(39, 2) = "Image1" : vFF(39, 3) = 2

        vFF(40, 1) = "" : vFF(40, 2) = "Date2" : vFF(40, 3) = 4
        vFF(41, 1) = "" : vFF(41, 2) = "BoName" : vFF(41, 3) = 13

        vFF(42, 1) = "사번" : vFF(42, 2) = "" : vFF(42, 3) = 10
        vFF(43, 1) = "" : vFF(43, 2) = "Str5" : vFF(43, 3) = 15

        vFF(44, 1) = "제품코드" : vFF(44, 2) = "" : vFF(44, 3) = 15
        vFF(45, 1) = "위치코드" : vFF(45, 2) = "" : vFF(45, 3) = 15


        vFF(46, 1) = oDr.SaName("") & "위치구분" : vFF(46, 2) = "" : vFF(46, 3) = 13
        vFF(47, 1) = oDr.SaName("") & "관리번호" : vFF(47, 2) = "" : vFF(47, 3) = 15

        vFF(48, 1) = "업종" : vFF(48, 2) = "UpTae" : vFF(48, 3) = 4
        vFF(49, 1) = "업태" : vFF(49, 2) = "JongMok" : vFF(49, 3) = 4
        vFF(50, 1) = "거래처" : vFF(50, 2) = "ComName" : vFF(50, 3) = 4

        ' Rows 51 and 52 carry the same key and width, so a lookup by the column 1 value matches
        ' two rows.
        vFF(51, 1) = "Train" : vFF(51, 2) = "" : vFF(51, 3) = 50
        vFF(52, 1) = "Train" : vFF(52, 2) = "" : vFF(52, 3) = 50

        ' As with F023, the result is typed Object and needs a cast to Object(,) before it can be
        ' indexed.
        Return vFF
    End Function

End Module
