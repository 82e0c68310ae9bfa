Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Data.OleDb


Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    <WebMethod()> _
   Public Function TioSPR_Load(ByVal key As String) As DataTable
        Dim Parameters() As String
        Dim sDBCode As String

        ' The key is split into fields. Field 0 is the database code, field 1 the sales closing
        ' date text, and fields 2 to 5 are read as numbers through drVAL, so the key must carry at
        ' least six fields.
        Parameters = drSPLIT(key, e4, 10, 1000)
        sDBCode = Parameters(0) : idr_CD매출마감일 = Parameters(1)
        idr_CD계산서자동 = CInt(drVAL(Parameters(2), True)) : idr_CD부가세신고 = CInt(drVAL(Parameters(3), True))
        idr_CD계약명칭_계산서 = CInt(drVAL(Parameters(4), True)) : idr_CD취소계산서자동 = CInt(drVAL(Parameters(5), True))

        Dim dtSPR As New DataTable

        ' drSS is not declared in this method. It is rebuilt on every call with the columns NO, 구분
        ' and 내용, so no rows from an earlier call remain. NO is never filled below.
        drSS = New DataTable
        drSS.TableName = "SPR_고객정보"
        drColumn = New DataColumn
        drColumn.DataType = System.Type.GetType("System.Int32")
        drColumn.ColumnName = "NO"
        drSS.Columns.Add(drColumn)
        drColumn = New DataColumn
        drColumn.DataType = System.Type.GetType("System.String")
        drColumn.ColumnName = "구분"
        drSS.Columns.Add(drColumn)
        drColumn = New DataColumn
        drColumn.DataType = System.Type.GetType("System.String")
        drColumn.ColumnName = "내용"
        drSS.Columns.Add(drColumn)

        Dim ConnStr As String = ""
        Dim sUser As String = ""
        Dim sID As String = ""
        Dim sERR As String = ""
        Dim sPWD As String = ""
        Dim hoIO As New WS_EOrder

        ' The database code is turned into a connection string through WS_EOrder. sID and sPWD are
        ' then copied onto drDB, so they must hold the credentials by the time the next lines run.
        ConnStr = hoIO.UserKeyConStr_With_Log(sDBCode, sUser, sID, sPWD, "")

        drDB.ConnStr = ConnStr
        drDB.xID = sID : drDB.xPASSWORD = sPWD
        ' The client connection is opened here and stays open until the method ends, because
        ' GEJONG_READ, the ini read, LoadCfg and the later queries all use drDB.Conn.
        drDB.ini = New Dr_ini_Web : drDB.Conn = New OleDbConnection(drDB.ConnStr) : drDB.ParamConn = drDB.Conn : drDB.Conn.Open()
        Try
        Call drDB.GEJONG_READ(drDB.Conn)
        '초기화 설정값이 없는 경우 처리
        sERR = drDB.ini.F공통처리초기화읽기(drDB)
        ' A non-empty result means the initial settings could not be read. The caller then gets a
        ' table with a single message row dated today, and no further checks run.
        If sERR <> "" Then
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = sERR
            drSSRow.Item("") = ""
            drSS.Rows.Add(drSSRow)

            Return drSS
        End If
        Call drDB.LoadCfg(False)

        '세금계산서 작성일자 체크
        Dim txtYYYY As String
        Dim txtGubun As String
        ' Only the year of the closing date and the unit "월" go to the date check. Any result
        ' whose first five characters are "에러번호:" counts as an error and ends the call.
        txtYYYY = util.YEAR4(idr_CD매출마감일)
        txtGubun = "월"
        sERR = CStr(F전자계산서작성일자체크(txtYYYY, txtGubun, "", False))
        If drLEFT(sERR, 5) = "에러번호:" Then
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = sERR
            drSSRow.Item("") = ""
            drSS.Rows.Add(drSSRow)
            Return drSS
        End If

        Dim cntUPDATE As Integer = 0

        Dim txt공급자사업자등록번호 As String
        Dim txt공급자종사업장번호 As String

        ' Hyphens are stripped from the supplier's registration and sub-site numbers, so they
        ' match the stored keys in TB_사업자별마감.
        txt공급자사업자등록번호 = STRT(sv공급자대체(drDB, "사업자등록번호", "", "", False, 0), "-", "")
        txt공급자종사업장번호 = STRT(sv공급자대체(drDB, "종사업장번호", "", "", False, 0), "-", "")


        Dim saveDB As OleDbConnection
        ' This lookup uses the host database, not the client connection. Fill opens and closes
        ' this connection itself.
        saveDB = New OleDbConnection(config.HostConnStr)


        Dim drt As DataTable
        Dim strsql As String
        Dim da As OleDbDataAdapter


        drt = New DataTable
        '사업자별 마감일 체크
        strsql = "Select 전자세금종료일,전자계산서종료일,발급여부 AS 마감구분코드 FROM TB_사업자별마감 " & _
        "Where 종사업장번호 = ? AND 사업자고유번호 = ? "
        ' OleDb binds ? placeholders by position and ignores the parameter names. The sub-site
        ' number must therefore be added before the registration number. If(…, "") passes an empty
        ' string instead of Nothing.
        Try
            da = New OleDbDataAdapter(strsql, saveDB)
            da.SelectCommand.Parameters.AddWithValue("@종사업장번호", If(txt공급자종사업장번호, ""))
            da.SelectCommand.Parameters.AddWithValue("@사업자고유번호", If(txt공급자사업자등록번호, ""))
            da.Fill(drt)
        Catch ex As Exception
            ' A failed lookup is reported as a single "데이터접속에러" row instead of an exception
            ' reaching the web service caller.
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = "데이터접속에러"
            drSSRow.Item("") = ex.Message
            drSS.Rows.Add(drSSRow)
            Return drSS
        End Try

        ' Only the first matching closing row is used. When there is none, the call ends with the
        ' "no closing data" message.
        If drt.Rows.Count > 0 Then
            Dim drSelect As DataRow
            drSelect = drt.Rows(0)
            Dim sTax신고마감일 As String = NullToStr(drt.Rows(0).Item("전자세금종료일"))
            Dim sBill계산서마감일 As String = NullToStr(drt.Rows(0).Item("전자계산서종료일"))
            Dim s마감구분 As String = NullToStr(drt.Rows(0).Item("마감구분코드"))
            ' Only the first character of the closing code decides the branch. For example, "1X"
            ' gives 1 (issue closed) and "0" gives 0 (year closed). Any other value falls through
            ' to the rows after this block.
            Dim d마감구분 As Object = drVAL(drLEFT(NullToStr(drt.Rows(0).Item("마감구분코드")), 1), True)
            ' The current-date condition compares the text form DTOC4 returns with a literal of
            ' the same shape, so it is a string comparison.
            If d마감구분 = 0 AndAlso DTOC4(Now, False) >= "20100101" Then
                '당년도 마감(해당사항없음)
                drSSRow = drSS.NewRow
                drSSRow.Item("구분") = DTOC4(Today, False)
                drSSRow.Item("내용") = "당년도 마감되었습니다.(1)"
                drSSRow.Item("") = ""
                drSS.Rows.Add(drSSRow)
                Return drSS
            ElseIf d마감구분 = 1 Then
                '세금계산서 발행마감
                drSSRow = drSS.NewRow
                drSSRow.Item("구분") = DTOC4(Today, False)
                drSSRow.Item("내용") = "세금계산서 발행마감입니다."
                drSSRow.Item("") = s마감구분
                drSS.Rows.Add(drSSRow)

                Dim 마감완료 As Boolean

                ' A blank deadline or one before today ends the call. Those comparisons are
                ' ordinal on the text DTOC produces, so both sides must share one fixed-width
                ' form.
                If sTax신고마감일.Trim.Length = 0 Then
                    drSSRow = drSS.NewRow
                    drSSRow.Item("구분") = DTOC4(Today, False)
                    drSSRow.Item("내용") = "신고마감일이 입력되지 않았습니다.(환경설정메뉴 : 세금계산서)"
                    drSSRow.Item("") = ""
                    drSS.Rows.Add(drSSRow)
                    Return drSS
                ElseIf sTax신고마감일 < DTOC(Now, False, 0) Then
                    drSSRow = drSS.NewRow
                    drSSRow.Item("구분") = DTOC4(Today, False)
                    drSSRow.Item("내용") = "신고마감일이 영업일자보다 이전입니다.....(1)"
                    drSSRow.Item("") = "신고마감일 : " & YEAR4(sTax신고마감일)
                    drSS.Rows.Add(drSSRow)
                    Return drSS
                ElseIf sTax신고마감일 = DTOC(Now, False, 0) OrElse sTax신고마감일 < DTOC(Now.AddDays(20), False, 0) Then
                    마감완료 = True
                End If
                If 마감완료 Then
                    drSSRow = drSS.NewRow
                    drSSRow.Item("구분") = DTOC4(Today, False)
                    drSSRow.Item("내용") = "이미 신고가 완료되었습니다."
                    drSSRow.Item("") = "신고마감일 : " & YEAR4(sTax신고마감일)
                    drSS.Rows.Add(drSSRow)
                End If

            End If

            ' These rows are added for every closing code except 0, which has already returned,
            ' and for code 1 only when the deadline checks passed.
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = "전자계산서 발행마감 자료"
            drSSRow.Item("") = YEAR4(sTax신고마감일)
            drSS.Rows.Add(drSSRow)

            Dim i마감이전월수, i마감월수 As Integer
            i마감이전월수 = CInt(NullToNum(drSelect.Item("전자계산서종료월")))
            i마감월수 = CInt(NullToNum(drSelect.Item("전자계산서종료월")))
            ' Both month values come from the same column and cntUPDATE stays 0. With a stored
            ' value of 3, this gives 3 - 3 - 0 = 0.
            Dim iJimgan As Integer = CInt(i마감월수 - i마감이전월수 - cntUPDATE)
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = "세금계산서마감월"
            drSSRow.Item("") = iJimgan
            drSS.Rows.Add(drSSRow)

            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = "마감일자"
            drSSRow.Item("") = NullToStr(drSelect.Item("전자계산서종료일"))
            drSS.Rows.Add(drSSRow)

            drSelect = Nothing

        Else
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = "전자계산서발급을 위한 마감데이터가 없습니다."
            drSSRow.Item("") = ""
            drSS.Rows.Add(drSSRow)
            Return drSS
        End If


        ' The month passed on defaults to field 3 of the key. When field 5 is 22, 23, 28 or 31,
        ' field 4 is used instead. For example, fields 3=4, 4=7, 5=23 give 7.
        Dim st작성일자월 As Integer = idr_CD부가세신고
        If idr_CD취소계산서자동 = 22 Or idr_CD취소계산서자동 = 23 _
            Or idr_CD취소계산서자동 = 28 Or idr_CD취소계산서자동 = 31 Then st작성일자월 = idr_CD계약명칭_계산서
        Dim sStatus As String

        Dim dt계세금상태 As DataTable
        Dim ERR_CNT, Err_CNT2, Err_CNT3 As Integer
        sStatus = "" : dt계세금상태 = New DataTable
        Dim sResult As String = ""
        ' The re-issue runs before the export table is read. sStatus and dt계세금상태 are read
        ' afterwards as its outputs, and an "에러번호:" result ends the call.
        sResult = F계산서재발행(drDB.Conn, idr_CD매출마감일, st작성일자월, idr_CD계산서자동, True, ERR_CNT, Err_CNT2, Err_CNT3, sStatus, dt계세금상태)
        If drLEFT(sResult, 5) = "에러번호:" Then
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = sResult
            drSSRow.Item("") = ""
            drSS.Rows.Add(drSSRow)
            Return drSS
        End If
        Dim dt19 As DataTable
        dt19 = New DataTable
        ' The export row is read on the client connection. When no row exists for this month, the
        ' call ends with a message row.
        da = New OleDbDataAdapter("SELECT * FROM 계산서Export TG " & " Where 전표일자 = " & st작성일자월, drDB.Conn)
        da.Fill(dt19)
        If dt19.Rows.Count = 0 Then
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = "계산서 전송자료가 없습니다."
            drSS.Rows.Add(drSSRow)
            Return drSS
        End If
        Dim drDBRow As DataRow
        drDBRow = dt19.Rows(0)

        ' Columns 11 to 13 are taken by position and joined. A message row is added only when the
        ' joined text is non-empty.
        Dim st11 As String = "" & STRT(NullToStr(drDBRow.Item(11)), "", "") &
                             "" & STRT(NullToStr(drDBRow.Item(12)), "", "") &
                             "" & STRT(NullToStr(drDBRow.Item(13)), "", "")
        If st11 <> "" Then
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = ""
            drSSRow.Item("") = st11
            drSS.Rows.Add(drSSRow)
        End If

        ' Columns named "1" to "9" are read in turn. ReDim Preserve pads each split to six
        ' elements so indexes 0 to 5 always exist, with missing ones left as Nothing and skipped.
        ' SUBS then drops the last character of the joined text.
        For i19 As Integer = 1 To 9
            Dim stBlank As String = NullToStr(drDBRow.Item("" & i19))
            Dim sTemp() As String = Split(stBlank, "")
            ReDim Preserve sTemp(5)
            Dim stBlank2 As String = ""
            For ik As Integer = 0 To 5
                If sTemp(ik) Is Nothing Then
                    stBlank2 &= ""
                Else
                    stBlank2 &= STRT(sTemp(ik), "", "") & ""
                End If
            Next
            st11 = SUBS(stBlank2, 1, stBlank2.Length - 1)
            If st11 <> "" Then
                drSSRow = drSS.NewRow
                drSSRow.Item("구분") = DTOC4(Today, False)
                drSSRow.Item("내용") = ""
                drSSRow.Item("") = st11
                drSS.Rows.Add(drSSRow)
            End If
        Next
        drDBRow = Nothing

        Dim s계산서취소 As String = ""

        ' A non-blank DATA_TAX_DAY adds a row labelled with the cancellation date.
        Dim sTaxDate As String = NullToStr(dt19.Rows(0).Item("DATA_TAX_DAY")).Trim
        If sTaxDate.Length > 0 Then
            s계산서취소 &= "" & "취소일자 : " & dt19.Rows(0).Item("DATA_TAX_DAY")
            s계산서취소 = s계산서취소.Trim
        End If
        Dim Temp() As String
        Temp = drSPLIT(NullToStr(dt19.Rows(0).Item("전송시작날짜")), "~", 2, 1000)
        If s계산서취소.Length > 0 Then
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = DTOC4(Today, False)
            drSSRow.Item("내용") = "테스트 전송은 다음단위로 처리되었습니다."
            drSSRow.Item("") = s계산서취소
            drSS.Rows.Add(drSSRow)
        End If

        ' The supplier list must be built before the month's site selection is checked against its
        ' Count.
        F복수공급자배열작성(drDB)
        Dim 사업장구분선택 As Integer = GuraeReadFast(drDB.Conn, "해당월 복수사업장선택START", st작성일자월, False, False)
        '복수사업장선택
        If 사업장구분선택 > 0 And 사업장구분선택 < drDB.xl복수공급자.Count Then
            xC복수공급자 = 사업장구분선택
            drSSRow = drSS.NewRow
            drSSRow.Item("구분") = "사업장구분"
            drSSRow.Item("내용") = ""
            drSSRow.Item("") = drDB.xl복수공급자(xC복수공급자)(1) & "]" & drDB.xl복수공급자(xC복수공급자)(0)
            drSS.Rows.Add(drSSRow)
        Else
            If drDB.x복수공급자고정 > 0 And drDB.x복수공급자고정 < drDB.xl복수공급자.Count Then
                xC복수공급자 = drDB.x복수공급자고정
                drSSRow = drSS.NewRow
                drSSRow.Item("구분") = "사업장구분"
                drSSRow.Item("내용") = ""
                drSSRow.Item("") = drDB.xl복수공급자(xC복수공급자)(1) & "[" & drDB.xl복수공급자(xC복수공급자)(0)
                drSS.Rows.Add(drSSRow)
            Else
                ' With no valid choice, every site is listed up to the last one whose element 1 is
                ' non-empty. For example, with four entries where only 0 and 1 are filled, rows
                ' are added for 0 and 1. If none are filled, all entries are listed. The shared
                ' xC복수공급자 is left one past last복수 when the loop ends.
                Dim last복수 As Integer = drDB.xl복수공급자.Count - 1
                For xC복수공급자 = drDB.xl복수공급자.Count - 1 To 0 Step -1
                    If drDB.xl복수공급자(xC복수공급자)(1) <> "" Then
                        last복수 = xC복수공급자 : Exit For
                    End If
                Next
                For xC복수공급자 = 0 To last복수
                    drSSRow = drSS.NewRow
                    drSSRow.Item("구분") = "사업장구분"
                    drSSRow.Item("내용") = ""
                    drSSRow.Item("") = drDB.xl복수공급자(xC복수공급자)(1) & "[" & drDB.xl복수공급자(xC복수공급자)(0)
                    drSS.Rows.Add(drSSRow)
                Next
            End If
        End If

        ' The listed codes add an "already issued" row. IY also adds an approval-pending row when
        ' today's DTOC text equals the closing date from the key. I, E and C add nothing here.
        Select Case sStatus
            Case "IY", "IE", "IC", "Y", "YE", "YC", "N"
                drSSRow = drSS.NewRow
                drSSRow.Item("구분") = DTOC4(Today, False)
                drSSRow.Item("내용") = "이미 발행되어 있습니다."
                drSSRow.Item("") = sStatus
                drSS.Rows.Add(drSSRow)
                Select Case sStatus
                    Case "IY"
                        If DTOC(Today, False, 0) = idr_CD매출마감일 Then
                            drSSRow = drSS.NewRow
                            drSSRow.Item("구분") = DTOC4(Today, False)
                            drSSRow.Item("내용") = "승인요청중입니다..."
                            drSSRow.Item("") = sStatus
                            drSS.Rows.Add(drSSRow)
                        End If
                End Select
            Case "I", "E", "C"
                '미승인
        End Select

        ' An empty status is replaced before it is formatted, so the final status row always has a
        ' value to show.
        If sStatus = "" Then
            sStatus = "미발행"
        End If

        '재발행 관련 정보 전달
        If Not dt계세금상태 Is Nothing AndAlso dt계세금상태.Rows.Count > 0 Then
            Dim drRow As DataRow = dt계세금상태.Rows(0)

            s계산서취소 = NullToStr(drRow.Item("이월금액"))
            If s계산서취소.Length > 0 Then
                drSSRow = drSS.NewRow
                drSSRow.Item("구분") = DTOC4(Today, False)
                drSSRow.Item("내용") = "전월계산서마감완료, 계산서 재발행 정보"
                drSSRow.Item("") = s계산서취소
                drSS.Rows.Add(drSSRow)
            End If
            drRow = Nothing

        End If

        ' The formatted invoice status is always the last row returned on the success path.
        drSSRow = drSS.NewRow
        drSSRow.Item("구분") = DTOC4(Today, False)
        drSSRow.Item("내용") = "계산서상태"
        drSSRow.Item("") = P전자계산서상태(sStatus, False)
        drSS.Rows.Add(drSSRow)

        Return drSS

        Finally
            drDB.Conn.Close()
        End Try
    End Function


End Class
