' Checks whether a web ID holds a current VIP registration, looks up VIP customer rows and
' employees, and builds one customer's summary line for the web form. VIP인증 and dt거래처읽기 open their
' own connections from HostConnStr and VipConnStr, while dt사원읽기 and F용지읽기 work on a connection the
' caller passes in. F용지읽기 first reads the credit rows to adjust the caller's grade score, then
' updates and reads the 거래처 row, adds delivery and unpaid-invoice effects to the same score, and
' finally maps the score to a grade label. Its tab-separated output string is filled field by
' field in a fixed order that readers split by position.
Imports System.Web.Services
Imports System.Data.OleDb
Imports System.Net.Mail

Partial Module WS_Util1

    ''' <summary>
    ''' Returns True only when a row exists for the ID and its 종료일 is not earlier than today as
    ''' formatted by DTOC4. cErrMsg carries the end date on success and a message text on failure.
    ''' The date check compares strings, so it orders correctly only when 종료일 is stored in the same
    ''' fixed-width layout that DTOC4 produces.
    ''' </summary>
    Public Function VIP인증(ByVal cWEBID As String, ByRef cErrMsg As String) As Boolean
        cErrMsg = ""
        Dim cSQL As String = "SELECT 종료일 FROM STDCUIS_VIP수용가 WHERE 이지웹번호=?"
        ' The ID is upper-cased before it is bound, so "ab12" is looked up as "AB12".
        Dim cWEBID대문자 As String = cWEBID.ToUpper()
        Try
            Dim oDA As OleDbDataAdapter
            Dim Conn As OleDbConnection = New OleDbConnection(HostConnStr)
            Dim DT As DataTable = New DataTable()
            Try
                oDA = New OleDbDataAdapter(cSQL, Conn)
                oDA.SelectCommand.Parameters.AddWithValue("@이지웹번호", cWEBID대문자)
                ' Fill opens the closed connection itself and closes it again. The Finally block
                ' still closes it when Fill throws, and that case returns False with the exception
                ' text.
                oDA.Fill(DT)
            Catch ex As Exception
                cErrMsg = ex.Message
                Return False
            Finally
                Conn.Close()
            End Try

            ' Only the first matching row is used; further rows for the same ID are ignored.
            If DT.Rows.Count > 0 Then
                Dim c인증종료일 As String = NullToStr(DT.Rows(0).Item("종료일"))
                If c인증종료일 < DTOC4(Now, False) Then
                    cErrMsg = "인증종료일지남"
                    Return False
                Else
                    cErrMsg = c인증종료일
                    Return True
                End If
            Else
                cErrMsg = "존재하지않는 아이디"
                Return False
            End If
        Catch ex As Exception
            cErrMsg = ex.Message
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Strips parentheses and hyphens from the phone number before matching, so "(0)1-2" is
    ''' compared as "012".
    ''' </summary>
    Public Function dt거래처읽기(ByVal c상호 As String, ByVal c전화번호 As String, ByVal c사업번호 As String) As DataTable


        c전화번호 = STRT(c전화번호, "(", "")
        c전화번호 = STRT(c전화번호, ")", "")
        c전화번호 = STRT(c전화번호, "-", "")
        Dim oDA As OleDbDataAdapter
        Dim Conn As OleDbConnection = New OleDbConnection(VipConnStr)
        Dim DT As DataTable = New DataTable()
        Dim cSql As String = ""
        Try
            ' Apostrophes are removed from the name before it is bound, so the match runs against
            ' the name without them.
            Dim c검색상호 As String = STRT(c상호, "'", "")
            ' An empty business number selects matching by name plus phone; any other value
            ' selects name plus business number.
            If c사업번호.Length = 0 Then
                cSql = "SELECT VIP.*,웹결제.웹결제 FROM STDCUIS_VIP수용가 VIP " & _
                            "LEFT OUTER JOIN 웹결제 ON VIP.이지웹번호=웹결제.이지웹번호 " & _
                            "WHERE 상호=? AND 전화번호=? " & _
                            "AND STDCUIS_VIP수용가<getdate() "
                oDA = New OleDbDataAdapter(cSql, Conn)
                ' If(x, "") binds an empty string when the argument is Nothing.
                oDA.SelectCommand.Parameters.AddWithValue("@상호", If(c검색상호, ""))
                oDA.SelectCommand.Parameters.AddWithValue("@전화번호", If(c전화번호, ""))
            Else
                cSql = "SELECT VIP.*,웹결제.웹결제 FROM STDCUIS_VIP수용가 VIP " & _
                        "LEFT OUTER JOIN 웹결제 ON VIP.이지웹번호=웹결제.이지웹번호 " & _
                        "WHERE 상호=? AND 사업번호=? " & _
                        "AND STDCUIS_VIP수용가<getdate() "
                oDA = New OleDbDataAdapter(cSql, Conn)
                oDA.SelectCommand.Parameters.AddWithValue("@상호", If(c검색상호, ""))
                oDA.SelectCommand.Parameters.AddWithValue("@사업번호", c사업번호)
            End If

            ' Any exception is swallowed, so the caller receives an empty table and cannot tell a
            ' failure from a lookup with no match.
            oDA.Fill(DT)
        Catch ex As Exception

        End Try

        Return DT
    End Function
    ''' <summary>
    ''' Runs on the caller's connection and wraps the name in % wildcards, so "kim" becomes "%kim%"
    ''' and matches anywhere in the text. Errors are swallowed and give an empty table.
    ''' </summary>
    Public Function dt사원읽기(ByVal Conn As OleDbConnection, ByVal c이름 As String) As DataTable
        Dim oDA As OleDbDataAdapter
        Dim DT As DataTable = New DataTable()
        Dim cSql As String = ""
        cSql = "SELECT 영업소코드,영업소,성명 FROM STDCUIS_직원 IJ INNER JOIN 영업소 ON IJ.소속영업소=영업소.영업소코드  WHERE STDCUIS_직원 LIKE ?"
        Try
            oDA = New OleDbDataAdapter(cSql, Conn)
            oDA.SelectCommand.Parameters.AddWithValue("@이름", "%" & c이름 & "%")
            oDA.Fill(DT)
        Catch ex As Exception

        End Try

        Return DT
    End Function
    ''' <summary>
    ''' The whole body runs only when WEBTEST_Magam_읽기YN is set. Otherwise every ByRef output keeps
    ''' the value the caller passed. p고객등급점수 is adjusted in place and is never reset here, so
    ''' callers supply the starting score.
    ''' </summary>
    Public Sub F용지읽기(ByVal oDr As Dr_Web, ByVal HostConn As OleDbConnection, ByVal p거래처코드 As Integer, ByVal lb선택거래처 As String, ByVal p사업자번호 As String, ByVal p직원명 As String, ByVal isVIP As Boolean, ByRef p고객등급점수 As Integer, ByRef p고객전화상담 As Integer, ByRef tb거래처다운 As String)
        If WEBTEST_Magam_읽기YN Then
            Dim cSQL As String = ""

            Dim oDA As OleDbDataAdapter
            ' The selection text loses its "[" characters and is spliced directly into the WHERE
            ' clause, so it must already be a valid SQL condition.
            Dim cOperSql As String = STRT(lb선택거래처, "[", "")

            Dim cCO15Sql As String
            cCO15Sql = "SELECT * FROM 여신내역 "
            cCO15Sql = cCO15Sql + "WHERE 구분<4 AND " & cOperSql & " "
            cSQL = "SELECT * FROM (" & cCO15Sql & ")Q ORDER BY IJ"

            oDA = New OleDbDataAdapter(cSQL, HostConn)
            Dim DT As DataTable = New DataTable()
            oDA.Fill(DT)
            Dim m As Integer
            Dim lt4YN As Boolean
            Dim i고객4기 As Integer, i고객4기건수 As Integer, i일반고객총금액 As Integer
            Dim cOper As String

            ' Each credit row adds its 미도착 amount times 1000 to one of two totals. Rows whose 미도착
            ' text contains ▲, ★, ▼, F, 증정 or 삼성 go into the marked total; all other rows go into
            ' the general total. For example, an amount of 3 adds 3000.
            For m = 0 To DT.Rows.Count - 1
                Dim r As DataRow
                r = DT.Rows(m)
                Dim p1 As Integer = m
                cOper = NullToStr(r("영업"))
                Dim c미도착 As String = NullToStr(r("미도착"))
                Dim c도착 As String = NullToStr(r("도착"))
                Dim i발행량 As Integer = CInt(drVAL(c미도착, True))
                If (drAT("▲", c미도착, False) > 0 Or drAT("★", c미도착, False) > 0 Or drAT("▼", c미도착, False) > 0 Or drAT("F", c미도착, False) > 0 Or drAT("증정", c미도착, False) > 0 Or drAT("삼성", c미도착, False) > 0) Then
                    lt4YN = True
                    i고객4기건수 = i고객4기건수 + 1
                    i고객4기 = i고객4기 + i발행량 * 1000

                Else
                    i일반고객총금액 = i일반고객총금액 + i발행량 * 1000
                End If
                r = Nothing
            Next

            ' When at least one marked row exists, only the marked total is added and the general
            ' total is ignored. Otherwise the general total is subtracted.
            If lt4YN = True Then
                p고객등급점수 = p고객등급점수 + i고객4기
            Else
                p고객등급점수 = p고객등급점수 - i일반고객총금액
            End If

            Dim cmdCount As System.Data.OleDb.OleDbCommand = HostConn.CreateCommand()
            ' Stamps the last web access date and employee only when cfg영업고정코드 is above zero. The
            ' connection is opened only if it was closed, and it is closed again only in that
            ' case, so the caller's connection state is kept.
            If oDr.cfg영업고정코드 > 0 Then
                cmdCount.CommandText = "UPDATE 거래처 SET 마지막웹접속일='" & DTOC4(Now, False) & "',최종접속직원='" & p직원명 & "' WHERE 거래처코드=?"
                cmdCount.Parameters.AddWithValue("@거래처코드", p거래처코드)
                Dim lOpened As Boolean = (HostConn.State <> ConnectionState.Open)
                If lOpened Then HostConn.Open()
                Try
                    cmdCount.ExecuteNonQuery()
                Finally
                    If lOpened Then HostConn.Close()
                End Try
            End If


            ' Looks up by partner code first. The business-number lookup runs only when no row was
            ' found and the number is neither empty nor "-".
            cSQL = "SELECT * FROM 거래처 Where 거래처코드=" & p거래처코드 & ""

            oDA = New OleDbDataAdapter(cSQL, HostConn)
            DT = New DataTable()
            oDA.Fill(DT)
            If DT.Rows.Count = 0 _
                        AndAlso p사업자번호.Length > 0 _
                        AndAlso p사업자번호 <> "-" Then

                cSQL = "SELECT * FROM 거래처 Where 사업자번호=?"

                oDA = New OleDbDataAdapter(cSQL, HostConn)
                oDA.SelectCommand.Parameters.AddWithValue("@사업자번호", p사업자번호)
                DT = New DataTable()
                oDA.Fill(DT)

            End If

            tb거래처다운 = ""


            Dim c접수자 As String = ""
            Dim c접수일시 As String = "", i사무실배달비 As Integer, i사무실배달비2 As Integer

            ' Without a partner row, tb거래처다운 stays empty and only the grade fields are appended at
            ' the end.
            If DT.Rows.Count > 0 Then
                Dim a미회수계산서 As New ArrayList()
                Dim r As DataRow
                r = DT.Rows(0)
                i사무실배달비 = CInt(NullToNum(r("매출배달비")))
                Dim s미회수 As String = NullToStr(r("미회수")).Trim
                Dim s미회수월 As String = NullToStr(r("미회수월")).Trim
                ' The month field is queued unless it is empty or ends in "[0000]".
                If drRIGHT(s미회수월, 6) <> "[0000]" AndAlso s미회수월 <> "" Then
                    a미회수계산서.Add(s미회수월)
                End If

                ' The semicolon-separated entries are queued only when they are exactly 12
                ' characters long, do not end in "[0000]" and are not already in the list.
                Dim s미회수List() As String = Split(s미회수, ";")
                Dim n As Integer
                For n = 0 To s미회수List.Length - 1
                    s미회수 = s미회수List(n)
                    If a미회수계산서.IndexOf(s미회수) = -1 AndAlso s미회수.Length = 12 AndAlso drRIGHT(s미회수, 6) <> "[0000]" Then
                        a미회수계산서.Add(s미회수)
                    End If
                Next
                Dim s배달 As String = NullToStr(r("배달요청"))
                ' The first character of 배달요청 selects the delivery mode, and the remainder is read
                ' as a number. "S" and "Q" leave the score unchanged, and "강" adds 100000. Any
                ' other first character looks up the instruction text and adds that number times
                ' 100000, so a remainder of 3 adds 300000.
                Dim i배달요청 As Integer = CInt(drVAL(SUBS(s배달, 2, 10000000), True))
                Dim c배달요청 As String = drLEFT(s배달, 1)
                Select Case c배달요청
                    Case "S"
                        s배달 = "STATION"
                    Case "Q"
                        s배달 = "퀵"
                    Case "강"
                        s배달 = "강남빌딩"
                        p고객등급점수 = p고객등급점수 + 100000
                    Case Else
                        s배달 = "지정:" & oDr.TRA(i배달요청, "지 정 사 항", "").Trim
                        p고객등급점수 = p고객등급점수 + i배달요청 * 100000
                End Select

                Dim s배달일 As String = ""
                Dim c배달일 As String = ""

                Dim DT2 As New DataTable()
                Try
                    ' Reads the default delivery date from the first 웹용지보관 row with 기본정렬 true.
                    ' Errors are ignored, and c배달일 stays unchanged when no such row exists.
                    oDA = New OleDbDataAdapter("SELECT * FROM 웹용지보관", HostConn)
                    oDA.Fill(DT2)
                    If DT2.Rows.Count > 0 Then
                        Dim dv As DataView = DT2.DefaultView
                        dv.RowFilter = "기본정렬=true"
                        If dv.Count > 0 Then
                            c배달일 = CStr(dv(0)("배달날짜"))
                        End If

                        dv = Nothing
                    End If

                Catch ex As Exception

                End Try




                ' Compares only the leading part of the stored 배달일, cut to the length of the
                ' default date. A match shows no notice; otherwise the two-working-days notice is
                ' shown.
                If c배달일 = drLEFT(NullToStr(r("배달일")), c배달일.Length) Then
                    s배달일 = ""
                Else
                    s배달일 = "주말제외 2일 후"
                End If

                ' Sixteen tab-separated fields are written in a fixed order, and readers split
                ' them by position, so the order must not change.
                tb거래처다운 = NullToStr(r("거래처코드")) + vbTab + NullToStr(r("상호1")) + vbTab + NullToStr(r("대표자1")) + vbTab + s배달 + vbTab + NullToStr(r("배달장소")) + vbTab + s배달일 + vbTab + NullToStr(r("첨부파일")) + vbTab + NullToStr(r("특이사항")) + vbTab + CStr(NullToNum(r("수정용지종류"))) + vbTab + NullToStr(r("수정용지내역")) + vbTab + NullToStr(r("수정인쇄내역")) + vbTab + NullToStr(r("결제방법")) + vbTab + NullToStr(r("결제일")) + vbTab + NullToStr(r("개인정보1")) + vbTab + NullToStr(r("개인정보2")) + vbTab + NullToStr(r("개인정보2"))

                c접수자 = NullToStr(r("접수자")) + " " + NullToStr(r("접수일"))
                c접수일시 = NullToStr(r("접수일시"))

                tb거래처다운 = tb거래처다운.Trim

                r = Nothing
                If a미회수계산서.Count > 0 Then
                    ' Builds a quoted IN list. The items A and B give 'A','B',' and the SUBS call
                    ' then drops the trailing ,' to leave 'A','B'.
                    cSQL = "'"
                    For m = 0 To a미회수계산서.Count - 1
                        cSQL = cSQL + a미회수계산서(m) & "','"
                    Next

                    cSQL = SUBS(cSQL, 1, cSQL.Length - 2)
                    cSQL = "SELECT * FROM 계산서 WHERE 사무실배달비의뢰YN=false AND 계산서월 IN (" + cSQL + ") ORDER BY 계산서월"

                    oDA = New OleDbDataAdapter(cSQL, HostConn)
                    DT = New DataTable()
                    oDA.Fill(DT)

                    ' Each listed invoice not yet requested for office delivery lowers the score
                    ' by 1000. The count is also kept for the output string.
                    p고객등급점수 = p고객등급점수 - (DT.Rows.Count * 1000)

                    i사무실배달비2 = DT.Rows.Count

                End If

            End If

            Dim c등급 As String = ""

            Dim c등급Pic As String = ""
            ' Maps the score to a grade by descending thresholds: 150000 gives 점수10, 50000 gives
            ' 점수3 and any negative score gives 점수M. A VIP replaces the grade, then ★ is appended
            ' for a marked total or ▼ for a general total.
            Select Case p고객등급점수
                Case Is >= 200000
                    c등급 = "점수1"

                Case Is >= 100000
                    c등급 = "점수10"
                Case Is >= 70000
                    c등급 = "점수7"
                Case Is >= 30000
                    c등급 = "점수3"
                Case Is >= 0
                    c등급 = "점수0"
                Case Else
                    c등급 = "점수M"
            End Select
            If isVIP Then
                c등급 = "점수안전"
            End If
            If i고객4기 > 0 Then
                c등급 = c등급 & "★"

            ElseIf i일반고객총금액 > 0 Then
                c등급 = c등급 & "▼"
            End If

            c등급Pic = oDr.TRG(p고객등급점수, oDr.xxPICGUM, "점수").Trim()
            ' Appends the grade fields to the customer line. The phone-consult and invoice counts
            ' are weighted 3000 and 1000 for their picture lookup, so 2 consults and 3 invoices
            ' look up 9000.
            tb거래처다운 &= vbTab & c등급 & vbTab & c등급Pic & vbTab & p고객전화상담 & vbTab & i사무실배달비2 & vbTab & oDr.TRG((p고객전화상담 * 3000) + (i사무실배달비2 * 1000), oDr.xxPICGUM, "거래처").Trim & vbTab & "한전4기" & vbTab & oDr.TRG(i고객4기, oDr.xxPICGUM, "거래처").Trim & vbTab & "일반고객" & vbTab & oDr.TRG(i일반고객총금액, oDr.xxPICGUM, "거래처").Trim & vbTab & c접수자 & vbTab & c접수일시

        End If

    End Sub
End Module
