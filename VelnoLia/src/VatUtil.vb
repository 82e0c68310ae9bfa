Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FA = FarPoint.Excel
Imports EX = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

Partial Module VatUtil

    '거래명세서 항목....
    Public Function F거래표인쇄() As String(,)

        Dim i As Integer
        Dim temp(,) As String

        ' The bounds 37 and 1 give 38 rows of label/value pairs (indexes 0 through 37); column 1
        ' is left empty on every row except the last.
        Dim rtnString(37, 1) As String

        rtnString(0, 0) = "* 거래내역"
        rtnString(0, 1) = ""
        rtnString(1, 0) = "거래일자"
        rtnString(1, 1) = ""
        rtnString(2, 0) = "혈액형"
        rtnString(2, 1) = ""
        rtnString(3, 0) = "Rh검사"
        rtnString(3, 1) = ""
        rtnString(4, 0) = "Extra Phenotype"
        rtnString(4, 1) = ""
        rtnString(5, 0) = "혈소판검사"
        rtnString(5, 1) = ""
        rtnString(6, 0) = "PK-Screen"
        rtnString(6, 1) = ""
        rtnString(7, 0) = "PK-Antibody"
        rtnString(7, 1) = ""
        rtnString(8, 0) = "Biochemistry"
        rtnString(8, 1) = ""
        rtnString(9, 0) = "PIVKA-II"
        rtnString(9, 1) = ""
        rtnString(10, 0) = "Infection"
        rtnString(10, 1) = ""
        rtnString(11, 0) = "Other  Preparation"
        rtnString(11, 1) = ""
        rtnString(12, 0) = "  수혈자 인식표"
        rtnString(12, 1) = ""
        rtnString(13, 0) = "  혈액백"
        rtnString(13, 1) = ""
        rtnString(14, 0) = "  Filter"
        rtnString(14, 1) = ""
        rtnString(15, 0) = "  1cc Syring"
        rtnString(15, 1) = ""
        rtnString(16, 0) = "  3cc Syring"
        rtnString(16, 1) = ""
        rtnString(17, 0) = "  5cc Syring"
        rtnString(17, 1) = ""
        rtnString(18, 0) = "  Infusion set"
        rtnString(18, 1) = ""
        rtnString(19, 0) = "  Neddle-21G"
        rtnString(19, 1) = ""
        rtnString(20, 0) = "  Buterfly(21G)"
        rtnString(20, 1) = ""
        rtnString(21, 0) = "  Buterfly(23G)"
        rtnString(21, 1) = ""
        rtnString(22, 0) = "    ENT"
        rtnString(22, 1) = ""
        rtnString(23, 0) = "    Cover tape"
        rtnString(23, 1) = ""
        rtnString(24, 0) = "    Gauze"
        rtnString(24, 1) = ""
        rtnString(25, 0) = "    Alcohol pad"
        rtnString(25, 1) = ""
        rtnString(26, 0) = "    사용후기"
        rtnString(26, 1) = ""
        rtnString(27, 0) = "Prematch"
        rtnString(27, 1) = ""
        rtnString(28, 0) = "Master Request"
        rtnString(28, 1) = ""
        rtnString(29, 0) = "Compatibility"
        rtnString(29, 1) = ""
        rtnString(30, 0) = "  총Unit수"
        rtnString(30, 1) = ""
        rtnString(31, 0) = "  총수혈량"
        rtnString(31, 1) = ""
        rtnString(32, 0) = "  수혈용건 반환일자"
        rtnString(32, 1) = ""
        rtnString(33, 0) = "  미사용 Unit수"
        rtnString(33, 1) = ""
        rtnString(34, 0) = "* 조혈모세포 관련"
        rtnString(34, 1) = ""
        rtnString(35, 0) = "  HMC번호"
        rtnString(35, 1) = ""
        rtnString(36, 0) = "  이식일"
        rtnString(36, 1) = ""
        rtnString(37, 0) = "  이식전"
        ' Row 37 is the only row with text in both columns, so it prints as two labels rather than
        ' a label and a value.
        rtnString(37, 1) = "이식후"
        ' rtnString이 면수 변경되면 여기 다시 해주어야.... ~~~~~~~~~

        temp = rtnString

        ' Each pass hands five two-element rows, prefixed "TBL1." through "TBL5." and followed by
        ' PSTR(i), to AADD2, so the 48 passes make 240 calls after the 38 fixed rows.
        For i = 1 To 48
            AADD2(temp, New String() {"TBL1." & util.PSTR(i), ""})
            AADD2(temp, New String() {"TBL2." & util.PSTR(i), ""})
            AADD2(temp, New String() {"TBL3." & util.PSTR(i), ""})
            AADD2(temp, New String() {"TBL4." & util.PSTR(i), ""})
            AADD2(temp, New String() {"TBL5." & util.PSTR(i), ""})
        Next

        Return temp

    End Function

    Public Function F전자계산서작성일자체크(c작성일자 As String, c수정사유 As String, c추가표시정보 As String, Optional ByRef b자동반복플래그 As Boolean = False) As Boolean
        Dim c익월 As String
        Dim c월 As String
        Dim c당월 As String
        Dim m As CSchedule

        ' c월 holds the server clock's day of the month, zero-padded to two characters so it can be
        ' compared as a string further down.
        c월 = STRZERO(x서버시계.Day, 2)

        ' c당월 is the first seven characters of DTOC4's text for one month before the server clock,
        ' plus "-01", i.e. the first day of the previous month; c익월 is the 5th of the current
        ' month built the same way.
        c당월 = drLEFT(DTOC4(x서버시계.AddMonths(-1), False), 7) & "-01"
        c익월 = drLEFT(DTOC4(x서버시계, False), 7) & "-05"

        ' Dates are compared as strings, so c작성일자 must use the same text format as DTOC4 for these
        ' checks to order correctly.
        If c작성일자 > DTOC4(x서버시계, False) Then  '거래일자가 오늘보다 미래이면....
            MsgBox("현재로는 미래의 작성일을 입력할 수 없습니다.", MsgBoxStyle.Critical, "체크 : " & c작성일자)
            Return False
        End If

        ' Any non-empty c수정사유 returns True before the closing-period prompt, although the
        ' future-date check above still applies.
        If c수정사유 <> "" Then Return True ' 수정은 단순 수정과 수정 계산서 모두 포함 전자계산서전송 상황에서 제한하니까....

        ' The caller's ByRef flag stays True once the user has answered Yes, so repeated calls in
        ' a loop ask only once.
        If b자동반복플래그 = True Then GoTo skipAsk

        '마감일부터는 personal마감(전전월26일~전월25일자료를 5일까지는 입력가능하여야)...
        '2009년11월13일부터 personal마감돼어도 다음달 5일까지 입력가능.... 지하철화재사고관련 행정지시로...
        Dim m마감문구 As String = "전월 자료의 수정은 그 차월 5일까지만 가능합니다."
        m = New CSchedule

        ' This is a string comparison, which only works because c월 is two digits. For example, if
        ' F전자계산서마감일 returns "05", day "03" takes this branch and only dates before the first of
        ' the previous month prompt. Day "10" takes the Else branch, where anything before the 5th
        ' of the current month prompts.
        If c월 >= "01" AndAlso c월 <= m.F전자계산서마감일() Then   '5일 이전이면....
            If c작성일자 < c당월 Then
                ' Answering No rejects the date. Answering Yes sets the flag and falls through to
                ' return True.
                If MsgBox(m마감문구, MsgBoxStyle.YesNo, "체크 : " & c작성일자 & " " & c추가표시정보) = MsgBoxResult.No Then
                    Return False
                Else
                    b자동반복플래그 = True '^^
                End If
            End If
        Else        ' 마감 후(5일 이후)이면.....
            If c작성일자 < c익월 Then
                If MsgBox(m마감문구, MsgBoxStyle.YesNo, "체크 : " & c작성일자 & " " & c추가표시정보) = MsgBoxResult.No Then
                    Return False
                Else
                    b자동반복플래그 = True '^^
                End If
            End If
        End If

skipAsk:

        Return True

    End Function

    Public Function F전자계산서수신체크() As Boolean  '다른수혈원의 전자계산서발행(쉐어링) 시...
        Dim c조회일 As String
        Dim tax As System.Data.DataTable
        Dim cB사업번호 As Integer
        Dim cB사업번호리스트 As String
        Dim cB사업번호리스트V As String
        Dim m조회일 As DateTime
        Dim adapter As OleDbDataAdapter
        Dim c조회키 As String
        Dim i As Integer
        Dim n As Integer
        Dim sqlStr As String = ""

        ' Returns False immediately, without querying, when "1029" appears in config전자계산서().
        If drAT("1029", config전자계산서(), False) > 0 Then Return False  '전자계산서 업체는 무시 : 1029
        ' The lookup window starts seven months before the server clock; hyphens are stripped when
        ' it is put into the query.
        m조회일 = config.x서버시계.AddMonths(-7)
        c조회일 = DTOC4(m조회일, False)

        cB사업번호리스트 = "HOSPITAL_ID IN ("
        cB사업번호리스트V = "HOSPITAL_VNO IN ("

        F복수공급자배열작성()
        For i = 0 To xl복수공급자.Count - 1
            c조회키 = xl복수공급자(i)(1) ' 복수 공급자의 경우 숫자가 12자리 아닌 경우도....
            ' Only keys whose trimmed length is 12 are counted and added, with hyphens stripped,
            ' to both the HOSPITAL_ID and HOSPITAL_VNO lists.
            If c조회키.Trim.Length = 12 Then
                cB사업번호 += 1
                cB사업번호리스트 += "'" & STRT(c조회키, "-", "") & "',"
                cB사업번호리스트V += "'" & STRT(c조회키, "-", "") & "',"
            End If
        Next

        ' The trailing comma is cut and the list closed only when more than one key qualified;
        ' with zero or one key, both lists are replaced by sv데모실사업번호 alone, so a single qualifying
        ' key is not used.
        If cB사업번호 > 1 Then      '공급되는 사업장이 여럿이면....
            cB사업번호리스트 = drLEFT(cB사업번호리스트, cB사업번호리스트.Length - 1) & ")"
            cB사업번호리스트V = drLEFT(cB사업번호리스트V, cB사업번호리스트V.Length - 1) & ")"  '여기서는 sCompany() 아직 셋팅 전...
        Else
            cB사업번호리스트 = "HOSPITAL_ID IN ('" & STRT(config.sv데모실사업번호, "-", "") & "')"
            cB사업번호리스트V = "HOSPITAL_VNO IN ('" & STRT(config.sv데모실사업번호, "-", "") & "')"
        End If
        tax = New System.Data.DataTable

        Try
            Dim oleConn As New OleDbConnection(config.HostTax싱크ConnStr)
            ' Matches rows by either ID column whose ISSUE_DATE is 'VIRGIN' or on or after the
            ' window start, ordered by HOSPITAL_VNO then INVOICE_NO.
            sqlStr = "SELECT INVOICE_NO, ISSUE_PURPOSE, ISSUE_DATE, HOSPITAL_VNO, HOSPITAL_NAME, BRANCH, VPATH  FROM TAX1 WHERE ((ISSUE_DATE = 'VIRGIN' OR ISSUE_DATE >= '" & STRT(c조회일, "-", "") & _
                      "') AND " & cB사업번호리스트 & ") OR ((ISSUE_DATE = 'VIRGIN' OR ISSUE_DATE >= '" & STRT(c조회일, "-", "") & _
                      "') AND " & cB사업번호리스트V & ") ORDER BY HOSPITAL_VNO, INVOICE_NO"
            adapter = New OleDbDataAdapter(sqlStr, oleConn)
            ' Fill opens and closes the connection itself, because the connection is passed in
            ' closed.
            adapter.Fill(tax)
        Catch ex As Exception
            F에러리포트("전자계산서수신체크() 외부쿼리 조회 실패 => " & ex.Message, "F전자계산서수신체크", False)
            ' A failed external query is reported and treated the same as the early exit,
            ' returning False.
            Return False
        End Try

        '자료 있으면....
        If tax.Rows.Count > 0 Then    '거래처별로 조회....
            Dim dt = New DataTable  'local table 이므로 dataadapter.fill 로 받아도 됨.....
            Dim rcntX As Integer
            Dim rcnt As Integer
            '추가적으로 내부(server)와 조회 및 비교요함.....- virgin으로 처리되더라도 등록된 것 제외요함.... 2010년1월14일
            rcntX = tax.Rows.Count   '추가조회(제외)전 건수....

            Dim m첫건Idx As Integer '최신거래 index

            ' Only 'REG' rows are checked against the local A1 table to find invoices that are
            ' already registered.
            tax.DefaultView.RowFilter = "ISSUE_PURPOSE = 'REG'"

            If tax.DefaultView.Count > 0 Then

                Dim oleConn2 As New OleDbConnection(config.ConnStr)
                Dim cmd2 As New OleDbCommand("", oleConn2)

                c조회키 = ""
                For i = 0 To tax.DefaultView.Count - 1
                    ' OleDb binds "?" placeholders by position, so the parameter names are ignored
                    ' and the order of AddWithValue calls must match the placeholders.
                    c조회키 += "?,"
                    cmd2.Parameters.AddWithValue("@p" & i, tax.DefaultView(i)("INVOICE_NO"))
                Next
                c조회키 = drLEFT(c조회키, c조회키.Length - 1)
                cmd2.CommandText = "SELECT A1.INVOICE_NO FROM A1 WHERE (INVOICE_NO IN (" & c조회키 & "))"
                adapter = New OleDbDataAdapter(cmd2)
                adapter.Fill(dt)
                rcnt = dt.Rows.Count
                If rcnt > 0 Then    '제외할 전자계산서가 있으면....
                    tax.DefaultView.RowFilter = Nothing
                    dt.DefaultView.Sort = "INVOICE_NO"
                    ' The index keeps being overwritten, so m첫건Idx ends as the last tax row, in
                    ' query order, whose INVOICE_NO is not in A1. If nothing matched in A1, it
                    ' stays 0.
                    For i = 0 To tax.Rows.Count - 1 '거래일순으로 있는 것임....
                        n = dt.DefaultView.Find(tax.Rows(i)("INVOICE_NO"))
                        If n = -1 Then  '첫 거래건으로....
                            m첫건Idx = i
                        End If
                    Next
                End If
            End If

            ' The message is built only when fewer invoices matched in A1 than the external query
            ' returned.
            If rcntX - rcnt > 0 Then
                tax.DefaultView.RowFilter = Nothing
                Dim drTax1 As DataRow = tax.Rows(m첫건Idx)

                Dim 거래년월 As String = NullToStr(drTax1("ISSUE_DATE"))
                Dim vn As String = NullToStr(drTax1("HOSPITAL_VNO"))

                거래년월 = SUBS(거래년월, 1, 4) & "-" & SUBS(거래년월, 5, 2) & "-" & SUBS(거래년월, 7, 2)
                vn = SUBS(vn, 1, 4) & "-" & SUBS(vn, 5, 2) & "-" & SUBS(vn, 7, 2)
                config.x금일첫전자계산서수신체크결과 = "전자계산서 수신체크 : " & NullToStr(drTax1("HOSPITAL_NAME")) & "에서 수신된 " & 거래년월 & _
                    "거래분 전자계산서(" & vn & ")의 Vendor성실도는 " & TRG(NullToNum(drTax1("BRANCH")), config.xxPICGUM, "양호하지않음") & "로 처리되었습니다."
                ' This flag and the message above are the only ways the result reaches the caller.
                config.is금일첫전자계산서수신체크요망 = True
                drTax1 = Nothing
            End If
            ' False is returned whenever the external query returned any rows, even if every one
            ' was already registered; True is returned only when it returned none.
            Return False
        End If
        Return True
    End Function

    Public Sub make부서담당combo(dt부서담당 As DataTable, cb부서담당호출 As ComboBox)
        Dim st() As String
        Dim c성명 As String    '부서담당테이블에 성명, 전화, 팩스, 과명...총6개의 정보가 매건마다 배열로 대입되어 있음.....
        Dim c전화 As String
        Dim c과명 As String
        Dim i As Integer
        Dim k As Integer
        Dim m As String
        Dim n As String
        Dim dr As DataRow

        ' Only the first row is read, and an empty table throws here.
        dr = dt부서담당.Rows(0)
        ' The nested STRT calls first turn each "@" into "@ " and then drop the "@", leaving a
        ' space where each "@" was.
        c과명 = STRT(STRT(NullToStr(dr("dpt01")), "@", "@ "), "@", "")
        c성명 = STRT(STRT(NullToStr(dr("dpt02")), "@", "@ "), "@", "")
        c전화 = STRT(STRT(NullToStr(dr("dpt03")), "@", "@ "), "@", "")
        cb부서담당호출.Items.Clear()
        '콤보박스에 선택 디폴트 부서추가..
        cb부서담당호출.Items.Add("부서 : " & c과명 & "  담당자 : " & c성명 & "  전화번호 : " & c전화)

        For i = 1 To 20
            ' The loop reads columns named "dpt" & i (dpt1 to dpt20), while the default entry
            ' above uses dpt01 to dpt03.
            m = NullToStr(dr("dpt" & i))  '콤보박스에 추가할 부서는 20개라고 했잖아. 그래서 20번의 loop가...
            st = Split(m, "$")
            ' ReDim Preserve forces exactly six slots: parts past the sixth are dropped, and
            ' missing parts become Nothing.
            ReDim Preserve st(5)
            n = ""
            For k = 0 To 5
                ' A missing part adds a single space with no "@" after it. For example, "A$B"
                ' gives "A@B@" plus four spaces.
                If st(k) Is Nothing Then
                    n += " "
                Else
                    n += STRT(STRT(st(k), "@", ""), "@", "") & "@"
                End If
            Next
            ' Dropping the last character removes the trailing "@", or one space when the sixth
            ' part was missing, so "A@B@" plus four spaces becomes "A@B@" plus three spaces.
            cb부서담당호출.Items.Add(SUBS(n, 1, n.Length - 1))
        Next
        dr = Nothing
        ' Shows the default department entry added before the loop.
        cb부서담당호출.Text = cb부서담당호출.Items(0)

    End Sub


End Module
