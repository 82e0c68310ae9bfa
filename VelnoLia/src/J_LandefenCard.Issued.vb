Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Imports BarcodeLib
Imports FarPoint.Excel

Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Finishes a warranty card run from the downloaded result XML. It reads the file into a
    ''' DataSet and stops early, setting J_config.isErrorExist, when the first table has an ERRORMSG
    ''' column or when no T_RESULT_AD table exists. Otherwise, for each row of the second table, one
    ''' batched SQL statement inserts the card and an SMS row if they are not already present, then
    ''' returns a count that feeds the final message and history entry. Placeholders come from
    ''' AddSqlParam, so every statement's parameter list must be built in the same order as its SQL
    ''' text. It ends by deleting the html_tabletext_old_*.xml files.
    ''' </summary>
    Private Sub 알디스카드_발급완료()
        '----------------결과 파일도로 부터 문자 전송


        Dim cnt As Integer
        Dim sql As String
        JProgressBar.Value = 80


        Dim ds As New DataSet
        Dim xmlSettings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing}
        ' The reader ignores DTDs and resolves no external resources, so the file is parsed only
        ' as plain data.
        Using resultReader As XmlReader = XmlReader.Create(CStr(J_config.resultFilePath), xmlSettings)
            ds.ReadXml(resultReader)
        End Using


        If ds.Tables(0).Columns.Contains("ERRORMSG") Then
            ' All line breaks become two spaces, which keeps the error on one line in the message
            ' box and the history text.
            Dim ErrMsg As String = Replace(ds.Tables(0).Rows(0).Item("ERRORMSG").ToString, vbCrLf, "  ", 1)
            MsgBox(ErrMsg)
            J_config.히스토리저장(c사업자번호, n사업자번호키, 32, 1, config.xID & "님이(" & System.Net.Dns.GetHostName, cb카드명.Text & " 알디스카드 오류 : " & ErrMsg, J_config.J_DateFormat(c조회시작일), J_config.J_DateFormat(c조회종료일))
            J_config.isErrorExist = True
            Exit Sub
        End If


        ' The loop below reads rows positionally from Tables(1), the second table in the file.
        If Not ds.Tables.Contains("T_RESULT_AD") Then
            J_config.isErrorExist = True
            MsgBox("결과 파일 중 알디스 카드 결과파일이 존재하지 않습니다. 관리자에게 문의 후 처리 하여 주십시요.")
            J_config.히스토리저장(c사업자번호, n사업자번호키, 32, 0, config.xID & "님이(" & System.Net.Dns.GetHostName, cb카드명.Text & "조제 정보에 정보가 존재하지 않습니다.", J_config.J_DateFormat(c조회시작일), J_config.J_DateFormat(c조회종료일))
            J_config.isErrorExist = True
            Exit Sub
        End If


        'sms table
        Dim oCon As OleDbConnection = New OleDbConnection(config.ConnStr)
        oCon.Open()
        Dim cmd As OleDbCommand = oCon.CreateCommand


        Dim isTableExist As Boolean = False


        Dim oData As New OleDbDataAdapter


        Dim dbCon As OleDbConnection = New OleDbConnection(config.ConnStr)
        Dim per As Integer


        Dim Phone As String
        Dim Aname As String
        Dim Cname As String  '고객명
        Dim sid As String


        Dim cnt2 As Integer


        cnt = 0
        ' The division is done in Double before rounding; for example, Value 80 of Maximum 200
        ' shows 40%.
        per = CInt(JProgressBar.Value / JProgressBar.Maximum * 100)
        lbPer.Text = per.ToString & "% 진행"
        For i As Integer = 0 To ds.Tables(1).Rows.Count - 1


            ' PerformStep adds the bar's Step value and stops at Maximum, so a long result file
            ' leaves the bar full rather than overflowing.
            JProgressBar.PerformStep()
            per = CInt(JProgressBar.Value / JProgressBar.Maximum * 100)
            lbPer.Text = per.ToString & "% 진행"


            cnt = cnt + 1


            '핸드폰번호
            Cname = ds.Tables(1).Rows(i).Item("Cname")
            Phone = ds.Tables(1).Rows(i).Item("Phone")
            sid = ds.Tables(1).Rows(i).Item("sid")
            Aname = ""


            ' A new list for each row, because OLE DB placeholders are positional: the values must
            ' be added in exactly the order their ? marks appear in the SQL.
            Dim prms As New List(Of Object)
            ' NOCOUNT suppresses the row-count messages from the inserts, so that ExecuteScalar
            ' receives the final SELECT COUNT as its result.
            sql = "SET NOCOUNT ON "
            ' A card is skipped when a row with the same customer name, sid and tool name already
            ' exists, so rerunning the same file adds no duplicate card.
            sql = sql & "IF NOT EXISTS (SELECT * FROM 알디스카드 WHERE 고객명 = " & AddSqlParam(prms, Cname) & " AND sid = " & AddSqlParam(prms, sid) & " AND 도구명 = " & AddSqlParam(prms, n사업자번호키) & ")"
            sql = sql & " BEGIN INSERT INTO 알디스카드("
            sql = sql & "도구명, "
            sql = sql & "회원명, 회원번호, 병원명, 병원코드, 병원전화번호, 의사명, 병원주소, "
            sql = sql & "휴대폰번호, 수량, 고객명, 생년월일, 성별, 시술일자, 식립개수, "
            sql = sql & "보증기간, 발급매수, 제품명, 제품코드, 시술부위, 비고, sid, "
            sql = sql & "카드번호, 보증만료일, 로트번호, 치아번호, 픽스쳐, 어버트, 내용알디스, 등록일시"
            sql = sql & ") VALUES ("
            sql = sql & "" & AddSqlParam(prms, n사업자번호키) & ""
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("회원명"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("회원번호"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("병원명"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("병원코드"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("병원전화번호"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("의사명"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("병원주소").ToString)
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("Phone").ToString.Replace("-", ""))
            sql = sql & "," & AddSqlParam(prms, CStr(util.NullToNum(ds.Tables(1).Rows(i).Item("수량"))))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("Cname"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("생년월일"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("성별"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("시술일자"))
            sql = sql & "," & AddSqlParam(prms, CStr(util.NullToNum(ds.Tables(1).Rows(i).Item("식립개수"))))
            sql = sql & "," & AddSqlParam(prms, CStr(util.NullToNum(ds.Tables(1).Rows(i).Item("보증기간"))))
            sql = sql & "," & AddSqlParam(prms, CStr(util.NullToNum(ds.Tables(1).Rows(i).Item("발급매수"))))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("제품명").ToString)
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("제품코드"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("시술부위").ToString)
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("비고").ToString)
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("sid"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("카드번호"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("보증만료일"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("로트번호"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("치아번호"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("픽스쳐"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("어버트"))
            sql = sql & "," & AddSqlParam(prms, ds.Tables(1).Rows(i).Item("내용알디스"))
            ' The registration time is taken from the client clock as text in the format
            ' yyyy-MM-dd HH:mm:ss.
            sql = sql & "," & AddSqlParam(prms, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
            sql = sql & ")"
            sql = sql & " END"
            ' A phone gets at most one SMS row with the gubun value 자동, however many cards it
            ' receives.
            sql = sql & " IF NOT EXISTS (SELECT * FROM sms WHERE 휴대폰번호 = " & AddSqlParam(prms, Phone) & " AND SMS_gubun = '자동')"
            sql = sql & " BEGIN"
            sql = sql & " INSERT INTO sms(SMS_gubun, 휴대폰번호, 고객명) VALUES('자동', " & AddSqlParam(prms, Phone) & ", " & AddSqlParam(prms, Cname) & ")"
            sql = sql & " END"
            sql = sql & " SELECT COUNT(*)"
            ' The count covers every card for this sid and tool whose treatment date lies in the
            ' run's date range, not just the row just inserted.
            sql = sql & " FROM 알디스카드 WHERE sid = " & AddSqlParam(prms, sid) & " AND 도구명 = " & AddSqlParam(prms, n사업자번호키) & " AND 시술일자 BETWEEN " & AddSqlParam(prms, c조회시작일) & " AND " & AddSqlParam(prms, c조회종료일) & ""
            sql = sql & " SET NOCOUNT OFF"


            Try
                cmd = oCon.CreateCommand
                cmd.CommandText = sql
                For Each prm As Object In prms
                    cmd.Parameters.AddWithValue("?", prm)
                Next
                ' ExecuteScalar returns Object, which is converted implicitly to Integer.
                cnt2 = cmd.ExecuteScalar
            Catch ex As Exception
                Dim sModule As String = ""
                ' Takes a slice of the SQL text for the error message; when the markers are not
                ' found in the required order, sModule stays empty.
                Dim iop1 As Integer = sql.IndexOf("values") + 1
                Dim iop2 As Integer = sql.IndexOf("',''")
                If iop1 >= 0 AndAlso iop2 > iop1 Then sModule = sql.Substring(iop1, iop2 - iop1)


                Dim sMsg As String = "insert 실패 : " & sModule.ToString & vbCrLf & ex.ToString
                MsgBox(sMsg.ToString)
                ' The failure is logged, and the loop goes on with the next row.
                J_config.히스토리저장(c사업자번호, n사업자번호키, 32, 1, config.xID & "님이(" & System.Net.Dns.GetHostName, cb카드명.Text & " 알디스카드 오류 : " & sMsg, J_config.J_DateFormat(c조회시작일), J_config.J_DateFormat(c조회종료일))


            End Try


        Next


        ' cnt2 holds the count from the last row that executed successfully, or 0 if none did.
        MsgBox("발송 건수 : " & cnt2.ToString)
        lbPer.Text = per.ToString & "% 진행"


        'TEMP 파일 삭제   주의
        For Each FilePath As String In Directory.GetFiles(J_config.landefenFolderPath, "html_tabletext_old_*.xml", SearchOption.TopDirectoryOnly)
            File.Delete(FilePath) '파일 삭제 
        Next
        J_config.히스토리저장(c사업자번호, n사업자번호키, 32, 0, config.xID & "님이(" & System.Net.Dns.GetHostName, cb카드명.Text + "알디스카드" & cnt2.ToString & "개 SMS 발송 완료", J_config.J_DateFormat(c조회시작일), J_config.J_DateFormat(c조회종료일))


        Exit Sub


    End Sub


    ''' <summary>
    ''' Records a value for the next positional parameter and returns its ? placeholder; Nothing and
    ''' DBNull are stored as an empty string, so no parameter is ever null.
    ''' </summary>
    Private Function AddSqlParam(prms As List(Of Object), value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then value = ""
        prms.Add(value)
        Return "?"
    End Function


End Class
