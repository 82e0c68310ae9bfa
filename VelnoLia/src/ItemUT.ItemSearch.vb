' Builds the item-search filter text from a main and a sub search term, with the mode number
' p임시검색법 choosing among prefix, contains, exact, numeric and full-text match forms. Both terms go
' through the same preparation: an optional trim, a cut at a configured marker, removal of "[P]"
' on the person database, and doubling of backslashes and single quotes before being put inside
' quotes. On DB_SERVER, MyAnswer adds an " OR 출고건수>0" condition in most modes. Afterwards, a
' configured character list can rewrite part of the result. When both terms are blank, an empty
' string is returned.
Option Strict Off
Option Explicit On

Partial Module ItemUT

    ''' <summary>
    ''' Modes 1 to 16 and the fallback begin with "WHERE", modes 17 and 18 begin with " WHERE", and
    ''' modes 19 to 21 return bare concatenations with no WHERE keyword, so a caller must know which
    ''' form its mode produces.
    ''' </summary>
    Function F품목검색문자열(ByVal p임시검색법 As Integer, ByVal SEEK_MAIN As String, ByVal SEEK_SUB As String) As String
        '------------------------------------------- [2015.05.08]
        Dim MyAnswer As String
        Dim 입력 As Integer, 하이픈 As Integer
        Dim RtnValue As String = ""
        '------------------------------------------- [2015.05.08]
        '[관리번호][품목명:규격] 형식
        If cfg숫자(FN_SH_ITEM_PART, FN_SH_ITEM_CTL, "") = 1 Then
            SEEK_MAIN = SEEK_MAIN.Trim
            SEEK_SUB = SEEK_SUB.Trim
        End If
        ' TrimEnd alone decides emptiness, so terms made only of spaces still return "" here even
        ' when the full trim above was skipped.
        If SEEK_MAIN.TrimEnd = "" And SEEK_SUB.TrimEnd = "" Then
            RtnValue = ""
            F품목검색문자열 = RtnValue
            Exit Function
        End If
        '------------------------------------------
        '검색자에 하이픈 있는지 점검
        입력 = drAT(FN_SH_ITEM_CODE, SEEK_MAIN, False)
        하이픈 = drAT(FN_SH_ITEM_SPEC, SEEK_SUB, False)
        ' 입력 is the position drAT reports for FN_SH_ITEM_CODE inside the main term; when it is
        ' positive the term keeps only the characters before it, e.g. a marker at position 5
        ' leaves the first 4 characters.
        If 입력 > 0 Then SEEK_MAIN = SUBS(SEEK_MAIN, 1, 입력 - 1)
        ' The same cut is applied to the sub term, using the position of FN_SH_ITEM_SPEC.
        If 하이픈 > 0 Then SEEK_SUB = SUBS(SEEK_SUB, 1, 하이픈 - 1)
        If XDB = DB_PERSON Then
            SEEK_MAIN = STRT(SEEK_MAIN, "[P]", "")
            SEEK_SUB = STRT(SEEK_SUB, "[P]", "")
        End If
        ' 원문 keeps the main term before escaping so that case 7 can cut its first 12 characters
        ' and escape them afterwards; cutting already-escaped text could end between the two
        ' quotes of a doubled pair.
        Dim 원문 As String = SEEK_MAIN
        ' Backslashes are doubled before quotes, so the backslashes added here are not doubled
        ' again: O'K\1 becomes O''K\\1.
        SEEK_MAIN = SEEK_MAIN.Replace("\", "\\").Replace("'", "''")
        SEEK_SUB = SEEK_SUB.Replace("\", "\\").Replace("'", "''")
        '---------------------------------------

        MyAnswer = ""

        ' MyAnswer stays empty on other databases, so every concatenation of it below adds nothing
        ' there.
        If XDB = DB_SERVER Then

            MyAnswer = "OR 출고건수>0"
        End If

        Select Case p임시검색법
            Case 17
                ' Mode 17 matches 관리번호 by prefix and adds a 규격 contains-condition only when a sub
                ' term is given.
                If EMPTY(SEEK_SUB) Then
                    RtnValue = " WHERE 관리번호 LIKE '" & SEEK_MAIN & "%' " & MyAnswer
                Else
                    RtnValue = " WHERE 관리번호 LIKE '" & SEEK_MAIN & "%' " & MyAnswer & " AND 규격 LIKE '%" & SEEK_SUB & "%' "
                End If
            Case 18
                ' When cfgFWORK is 38, only the 관리번호 prefix is tested, without MyAnswer; otherwise
                ' a prefix on 품목명, a second 품목명 pattern that declares "[" as its ESCAPE character,
                ' and an exact 첫글자규격1 match are also accepted.
                If config.cfgFWORK = 38 Then
                    RtnValue = " WHERE (관리번호 LIKE '" & SEEK_MAIN & "%') "
                Else
                    '과일EDI 비교
                    RtnValue = " WHERE (관리번호 LIKE '" & SEEK_MAIN & "%' " & MyAnswer & " OR 품목명 LIKE '" & SEEK_MAIN & "%'" & " OR 품목명 LIKE '[%]" & SEEK_MAIN & "%' ESCAPE '[' OR 첫글자규격1 = '" & SEEK_MAIN & "') "
                End If
            Case 19
                If EMPTY(SEEK_SUB) Then
                    ' Modes 19 to 21 remove all spaces from the main term only when the server
                    ' flag FN_SH_ITEM_SEARCH_PRE reads 0; the sub term is never stripped.
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_SEARCH_PRE, FN_SH_ITEM_CTL, "") = 0 Then
                        RtnValue = "" & STRT(SEEK_MAIN, " ", "") & "" & MyAnswer
                    Else
                        RtnValue = "" & SEEK_MAIN & "" & MyAnswer
                    End If
                Else
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_SEARCH_PRE, FN_SH_ITEM_CTL, "") = 0 Then
                        RtnValue = "" & STRT(SEEK_MAIN, " ", "") & "" & MyAnswer & "" & SEEK_SUB & ""
                    Else
                        RtnValue = "" & SEEK_MAIN & "" & MyAnswer & "" & SEEK_SUB & ""
                    End If
                End If
            Case 20
                ' Mode 20 joins the main term, MyAnswer, drVAL's numeric reading of the main term,
                ' and the main term twice more, with no separators.
                RtnValue = "" & SEEK_MAIN & "" & MyAnswer & "" & drVAL(SEEK_MAIN, True) & "" & SEEK_MAIN & "" & SEEK_MAIN & ""
            Case 21
                If EMPTY(SEEK_SUB) Then
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_SEARCH_PRE, FN_SH_ITEM_CTL, "") = 0 Then
                        RtnValue = "" & STRT(SEEK_MAIN, " ", "") & "" & MyAnswer & "" & SEEK_MAIN & "" & SEEK_MAIN & ""
                    Else
                        RtnValue = "" & SEEK_MAIN & "" & MyAnswer & "" & SEEK_MAIN & "" & SEEK_MAIN & ""
                    End If
                Else
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_SEARCH_PRE, FN_SH_ITEM_CTL, "") = 0 Then
                        RtnValue = "" & STRT(SEEK_MAIN, " ", "") & "" & MyAnswer & "" & SEEK_MAIN & "" & SEEK_MAIN & "" & SEEK_SUB & "" & MyAnswer & "" & SEEK_SUB & ""
                    Else
                        RtnValue = "" & SEEK_MAIN & "" & MyAnswer & "" & SEEK_MAIN & "" & SEEK_MAIN & "" & SEEK_SUB & "" & MyAnswer & "" & SEEK_SUB & ""
                    End If
                End If
            Case 1
                ' Mode 1 compares 일련번호 to the numeric value of the main term without quotes and
                ' ignores MyAnswer.
                RtnValue = "WHERE 일련번호 = " & drVAL(SEEK_MAIN, True)
            Case 2 '관리번호일발치환
                ' Hyphens are removed on both sides inside SQL, so a search for 12-34 matches a
                ' stored 1234 and the reverse.
                RtnValue = "WHERE drREPLACE(관리번호, '-', '') = drREPLACE('" & SEEK_MAIN & "', '-', '')" & MyAnswer
            Case 3 '관리번호검색(정렬된것1개)
                RtnValue = "WHERE 관리번호 = '" & SEEK_MAIN & "'" & MyAnswer
            Case 4 '관리번호와 규격검색
                If EMPTY(SEEK_SUB) Then
                    ' With no sub term, mode 4 requires the main term in both 관리번호 and 규격; with a
                    ' sub term it requires the main term in 관리번호 and 품목명 and the sub term in 규격.
                    RtnValue = "WHERE 관리번호 LIKE '%" & SEEK_MAIN & "%'" & MyAnswer & " AND 규격 LIKE '%" & SEEK_MAIN & "%'"
                Else
                    RtnValue = "WHERE 관리번호 LIKE '%" & SEEK_MAIN & "%'" & MyAnswer & " AND 품목명 LIKE '%" & SEEK_MAIN & "%' AND 규격 LIKE '%" & SEEK_SUB & "%'" & MyAnswer
                End If
            Case 5 '관리번호검색(1.10건까지읶는것)
                RtnValue = "WHERE 관리번호 LIKE '" & SEEK_MAIN & "%'" & MyAnswer
            Case 6
                RtnValue = "WHERE 관리번호 LIKE '%" & SEEK_MAIN & "%'" & MyAnswer & " OR 품목명 LIKE '%" & SEEK_MAIN & "%'"
            Case 7 '관리번호검색(1.10건까지읶는것)
                ' The 품목명 prefix uses at most the first 12 characters of the unescaped main term,
                ' escaped here the same way as above.
                RtnValue = "WHERE 관리번호 LIKE '%" & SEEK_MAIN & "%'" & MyAnswer & " OR 품목명 LIKE '" & drLEFT(원문, 12).Replace("\", "\\").Replace("'", "''") & "%'"
            Case 8
                RtnValue = "WHERE 관리번호 LIKE '%" & SEEK_MAIN & "%'" & MyAnswer & " OR 품목명 LIKE '%" & SEEK_MAIN & "%' OR  첫글자규격1 LIKE '" & SEEK_MAIN & "%'"
            Case 9
                ' The hyphen after the term means "AB" matches AB-01 but not ABC.
                RtnValue = "WHERE 관리번호 LIKE '" & SEEK_MAIN & "-%'" & MyAnswer
            Case 10 '관리번호검색(1.10건까지읶는것)
                ' Mode 10 builds exactly the same text as mode 6.
                RtnValue = "WHERE 관리번호 LIKE '%" & SEEK_MAIN & "%'" & MyAnswer & " OR 품목명 LIKE '%" & SEEK_MAIN & "%'"
            Case 11
                '------------------------------------------------------------ [2015.05.08]
                '코드와 규격이 모두 존재하면, 앞에 검색어가 있는 것도 검색
                If EMPTY(SEEK_SUB) Then
                    ' Mode 11 uses full-text MATCH ... AGAINST in BOOLEAN MODE, where "+term*"
                    ' requires a word starting with the term. Without a sub term, it takes the
                    ' union of codes whose name matches in DB_ITEM_NAME and codes whose 관리번호첫글자
                    ' matches in DB_ITEM_SUB. With a sub term, it nests a second IN that needs
                    ' both "+main*" and "+sub*". Only the first main-term occurrence loses its
                    ' spaces in the server variant.
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_SEARCH_PRE, FN_SH_ITEM_CTL, "") = 0 Then
                        RtnValue = "WHERE 관리번호 IN (" _
                        & "SELECT 관리번호 FROM " & DB_ITEM_NAME _
                        & " WHERE 품목명첫글자=1 AND MATCH(품목명) AGAINST ('+" & STRT(SEEK_MAIN, " ", "") & "*' IN BOOLEAN MODE)" _
                        & MyAnswer _
                        & " UNION SELECT 관리번호 FROM " & DB_ITEM_SUB _
                        & " WHERE MATCH(관리번호첫글자) AGAINST ('+" & SEEK_MAIN & "' IN BOOLEAN MODE))"
                    Else
                        RtnValue = "WHERE 관리번호 IN ( " _
                        & "SELECT 관리번호 FROM " & DB_ITEM_NAME _
                        & " WHERE 품목명첫글자=1 AND MATCH(품목명) AGAINST ('+" & SEEK_MAIN & "*' IN BOOLEAN MODE)" _
                        & MyAnswer _
                        & " UNION SELECT 관리번호 FROM " & DB_ITEM_SUB _
                        & " WHERE MATCH(관리번호첫글자) AGAINST ('+" & SEEK_MAIN & "' IN BOOLEAN MODE))"
                    End If
                Else
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_SEARCH_PRE, FN_SH_ITEM_CTL, "") = 0 Then
                        RtnValue = "WHERE 관리번호 IN (" _
                        & "SELECT 관리번호 FROM " & DB_ITEM_NAME _
                        & " WHERE 품목명첫글자=1 AND MATCH(품목명) AGAINST ('+" & STRT(SEEK_MAIN, " ", "") & "*' IN BOOLEAN MODE)" _
                        & MyAnswer _
                        & " AND 관리번호 IN (" _
                        & "SELECT 관리번호 FROM " & DB_ITEM_NAME _
                        & " WHERE 품목명첫글자=1 AND MATCH(품목명) AGAINST ('+" & SEEK_MAIN & "* +" & SEEK_SUB & "*' IN BOOLEAN MODE))) " _
                        & MyAnswer
                    Else
                        RtnValue = "WHERE 관리번호 IN (" _
                        & "SELECT 관리번호 FROM " & DB_ITEM_NAME _
                        & " WHERE 품목명첫글자=1 AND MATCH(품목명) AGAINST ('+" & SEEK_MAIN & "*' IN BOOLEAN MODE)" _
                        & MyAnswer _
                        & " AND 관리번호 IN (SELECT 관리번호 FROM " & DB_ITEM_NAME _
                        & " WHERE 품목명첫글자=1 AND MATCH(품목명) AGAINST ('+" & SEEK_MAIN & "* +" & SEEK_SUB & "*' IN BOOLEAN MODE))) " _
                        & MyAnswer
                    End If
                End If
                '------------------------------------------------------------ [2015.05.08]
            Case 12
                ' 첫글자규격1 is compared with the numeric reading of the term, while 첫글자규격2 is
                ' compared with the text itself.
                RtnValue = "WHERE 관리번호 LIKE '%" & SEEK_MAIN & "%'" & MyAnswer & " OR 첫글자규격1 = '" & drVAL(SEEK_MAIN, True) & "' OR  첫글자규격2='" & SEEK_MAIN & "'"
            Case 13
                RtnValue = "WHERE 관리번호 LIKE '" & SEEK_MAIN & "-%'" & MyAnswer & " OR 첫글자규격1 = '" & SEEK_MAIN & "' OR 일련번호 = " & drVAL(SEEK_MAIN, True)
            Case 14
                ' Modes 14 to 16 use the separate FN_SH_ITEM_GETA_CHK flag; here the server
                ' variant searches 첫글자규격1 through a DB_ITEM_SUB sub-select, while the other
                ' variant tests the column directly.
                If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_GETA_CHK, FN_SH_ITEM_CTL, "") = 0 Then
                    '과일EDI 비교
                    RtnValue = "WHERE (관리번호 LIKE '" & STRT(SEEK_MAIN, " ", "") & "%'" & MyAnswer & " OR 관리번호 IN (" _
                    & "SELECT 관리번호 FROM " & DB_ITEM_SUB & " WHERE 첫글자규격1 LIKE '%" & SEEK_MAIN & "%')) " & MyAnswer
                Else
                    RtnValue = "WHERE (관리번호 LIKE '" & SEEK_MAIN & "%'" & MyAnswer & " OR  첫글자규격1 LIKE '%" & SEEK_MAIN & "%') " & MyAnswer
                End If
            Case 15
                ' The server variant looks for the term inside 규격, while the other variant looks
                ' inside 첫글자규격2.
                If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_GETA_CHK, FN_SH_ITEM_CTL, "") = 0 Then
                    '과일EDI 비교
                    RtnValue = "WHERE (관리번호 LIKE '" & STRT(SEEK_MAIN, " ", "") & "%'" & MyAnswer & " OR 규격 LIKE '%" & SEEK_MAIN & "%')"
                Else
                    RtnValue = "WHERE (관리번호 LIKE '" & SEEK_MAIN & "%'" & MyAnswer & " OR  첫글자규격2 LIKE '%" & SEEK_MAIN & "%')"

                End If
            Case 16
                '--- 20131022 발주
                If config.cfgFWORK = 38 Then
                    ' When cfgFWORK is 38, four column tests are used; in the other setting, codes
                    ' whose 첫글자규격2 contains the term in DB_JUMUN or DB_ITEM_SUB are also accepted.
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_GETA_CHK, FN_SH_ITEM_CTL, "") = 0 Then
                        '기존식 오라클품목관리 비교
                        RtnValue = "WHERE (관리번호 LIKE '" & STRT(SEEK_MAIN, " ", "") & "%'" & MyAnswer & " OR 품목명 LIKE '" & SEEK_MAIN & "%'" & " OR 첫글자규격1 LIKE '" & SEEK_MAIN & "%'" & " OR  첫글자규격2 LIKE '%" & SEEK_MAIN & "%')"
                    Else
                        RtnValue = "WHERE (관리번호 LIKE '" & SEEK_MAIN & "%'" & MyAnswer & " OR 품목명 LIKE '" & SEEK_MAIN & "%'" & " OR 첫글자규격1 LIKE '" & SEEK_MAIN & "%'" & " OR  첫글자규격2 LIKE '%" & SEEK_MAIN & "%')"

                    End If
                Else
                    '--- 20131022 발주
                    If XDB = DB_SERVER AndAlso cfg숫자(FN_SH_ITEM_GETA_CHK, FN_SH_ITEM_CTL, "") = 0 Then
                        '과일EDI 비교
                        RtnValue = "WHERE (관리번호 LIKE '" & STRT(SEEK_MAIN, " ", "") & "%'" & MyAnswer & " OR 품목명 LIKE '" & SEEK_MAIN & "%'" & " OR 첫글자규격1 LIKE '" & SEEK_MAIN & "%'" & " OR  첫글자규격2 LIKE '%" & SEEK_MAIN & "%'" & _
                            " OR 관리번호 IN ( SELECT 관리번호 FROM " & DB_JUMUN & " WHERE 첫글자규격2 LIKE '%" & SEEK_MAIN & "%'" & _
                            " UNION SELECT 관리번호 FROM " & DB_ITEM_SUB & " WHERE 첫글자규격2 LIKE '%" & SEEK_MAIN & "%'))"
                    Else
                        RtnValue = "WHERE (관리번호 LIKE '" & SEEK_MAIN & "%'" & MyAnswer & " OR 품목명 LIKE '" & SEEK_MAIN & "%'" & " OR 첫글자규격1 LIKE '" & SEEK_MAIN & "%'" & " OR  첫글자규격2 LIKE '%" & SEEK_MAIN & "%'" & _
                            " OR 관리번호 IN ( SELECT 관리번호 FROM " & DB_JUMUN & " WHERE 첫글자규격2 LIKE '%" & SEEK_MAIN & "%'" & _
                            " UNION SELECT 관리번호 FROM " & DB_ITEM_SUB & " WHERE 첫글자규격2 LIKE '%" & SEEK_MAIN & "%'))"

                    End If
                End If
            ' Any unlisted mode, including 0 and negative numbers, falls back to a plain 관리번호
            ' prefix match.
            Case Else '-- 중복 임시검색법 [1,1,1] 에서사용
                RtnValue = "WHERE 관리번호 LIKE '" & SEEK_MAIN & "%'" & MyAnswer
        End Select

        ' MyAnswer is reused here for a configured character list, so the 출고건수 text above is no
        ' longer held.
        MyAnswer = cfgRead(FN_SH_ITEM_SEEK_Q_ADD, "", "").Trim
        If XDB = DB_SERVER Then
            If MyAnswer.Length > 0 Then
                ' The first character follows " OR ", and each later character is added after "'%
                ' ", so "ABC" gives " OR A'% B'% C".
                Dim MyAdd As String = " OR " & SUBS(MyAnswer, 1, 1) & ""
                Dim I As Integer
                For I = 2 To MyAnswer.Length
                    MyAdd = "" & MyAdd & "'% " & SUBS(MyAnswer, I, 1) & ""
                Next I
                ' The built text replaces a "(SELECT 규격 FROM" stock sub-select when one is present
                ' in the result; otherwise it replaces the "(SELECT 전량 FROM" form and closes it
                ' with ">0".
                If drAT("(SELECT 규격 FROM " & DB_STOCK, RtnValue, False) > 0 Then
                    RtnValue = STRT(RtnValue, "(SELECT 규격 FROM " & DB_STOCK, MyAdd & "%'")
                Else
                    RtnValue = STRT(RtnValue, "(SELECT 전량 FROM " & DB_STOCK, MyAdd & "%')>0")
                End If
            End If

        End If

        F품목검색문자열 = RtnValue

    End Function
End Module
