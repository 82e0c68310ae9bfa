Imports System.Data.OleDb

Partial Public Class SMS_kt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' alyk holds the clinic's row from lormelia_sms건수. Row 0 must exist before any quota method
    ''' runs, because they read 클리닉코드 and 발송년월 from it first; F송신건수인증 and F송신건수갱신 then replace it
    ''' with a fresh query result.
    ''' </summary>
    Private alyk As DataTable
    ''' <summary>
    ''' alyl is bound as the lower bound on 보낸날짜 in every count query of F송신건수재계산; Nothing is bound
    ''' as an empty string.
    ''' </summary>
    Private alyl As String
    Private alym As Boolean
    Private alyn As fp유틸
    ''' <summary>
    ''' alyr records the column of the last entered grid cell; EditModeOn reads it once and resets
    ''' it to 0, so the editor colouring applies only to an edit that follows entry into a column
    ''' above 0.
    ''' </summary>
    Private alyr As Integer
    ''' <summary>
    ''' When config.x종료 is set and alyx is 1 or 2, the timer calls F로그아웃.
    ''' </summary>
    Private alyx As Integer

    ''' <summary>
    ''' Totals sent messages over every monthly table from 2008-01 through the host server's current
    ''' month, plus [sheet$1], skipping the filtered text patterns. It then hands the total to
    ''' F송신건수갱신, which stores it and refreshes the counter display, and returns that result. It
    ''' returns False only if the table list or host date cannot be read.
    ''' </summary>
    Public Function F송신건수재계산(ByVal SMSConn As OleDbConnection) As Boolean
        Dim chk As New ArrayList()
        Dim da As OleDbDataAdapter, cmd As OleDbCommand, sql As String, sqlWhere As String
        Dim 년월 As String, dt년월 As DataTable
        Dim 현재 As Date, 최종 As Date
        Dim iSendCount As Integer
        Dim HostConn As New OleDbConnection(config.HostConnStr)
        Dim i As Integer, table As DataTable

        Try
            ' Column 2 of each schema row is the table name; collecting the names lets the loop
            ' skip months whose table does not exist instead of failing the query.
            table = SMSConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For i = 0 To table.Rows.Count - 1
                chk.Add(table.Rows(i).ItemArray(2).Trim)
            Next

            HostConn.Open()
            cmd = HostConn.CreateCommand
            ' Style 102 cut to seven characters gives the host's year and month, so the server
            ' clock rather than the local one decides the last month counted.
            cmd.CommandText = "select CONVERT(VARCHAR(7),getdate(),102)"
            최종 = cmd.ExecuteScalar
            HostConn.Close()
        Catch ex As Exception
            MsgBox("연결 체크 실패", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "데이터베이스 []")
            HostConn.Close()
            Return False
        End Try

        년월 = util.NullToStr(alyk.Rows(0)("발송년월"))
        If 년월 < "2008-01" Then 년월 = "2008-01"
        현재 = CDate("2008-01-01")
        sqlWhere = " And 보낸날짜 >= ?"

        ' Walks month by month from 2008-01 and stops once the year-month text of 현재 passes that
        ' of 최종; with 최종 in March 2024, the last table name built is Msg202403.
        Do Until util.drLEFT(util.DTOC4(현재, False), 7) > util.drLEFT(util.DTOC4(최종, False), 7)

            년월 = "Msg" & CStr(현재.Year) & util.STRZERO(현재.Month, 2)

            ' The name is "Msg" plus the year and the zero-padded month, e.g. May 2009 gives
            ' Msg200905; it is queried only when chk lists it.
            If chk.IndexOf(년월) > -1 Then
                ' The * wildcards are Jet/ACE LIKE syntax through OleDb, so each pattern matches
                ' the word anywhere in 문자내용.
                sql = "Select count(*) 건수 from [" & 년월 & "] where 문자내용 not like '*WAP*' And 문자내용 Not Like '*찌라시*' And 문자내용 not Like '*불량주부*'" & sqlWhere
                da = New OleDbDataAdapter(sql, SMSConn)
                da.SelectCommand.Parameters.AddWithValue("@보낸날짜", If(alyl, ""))
                dt년월 = New DataTable
                da.Fill(dt년월)
                ' count(*) comes back in row 0, column 0 and is added to the running total.
                iSendCount += dt년월.Rows(0)(0)
            End If
            현재 = 현재.AddMonths(1)
        Loop

        ' [sheet$1] is counted with the same text filters and date bound and added after the
        ' monthly tables.
        sql = " Select count(*) 건수 from [sheet$1] where 문자내용 not like '*WAP*' And 문자내용 Not Like '*찌라시*' And 문자내용 not Like '*불량주부*'" & sqlWhere
        da = New OleDbDataAdapter(sql, SMSConn)
        da.SelectCommand.Parameters.AddWithValue("@보낸날짜", If(alyl, ""))
        dt년월 = New DataTable
        da.Fill(dt년월)

        iSendCount += dt년월.Rows(0)(0)

        Return F송신건수갱신(CStr(iSendCount))
    End Function

    ''' <summary>
    ''' Re-reads the quota row and allows the send only if the planned count fits in 허용건수 minus
    ''' 사용건수. With 1000 allowed and 990 used, 15 planned gives 10 − 15 &lt; 0: it returns False and
    ''' disables the send, bulk-send and search buttons. With 10 planned, the remainder is exactly
    ''' zero and the send passes.
    ''' </summary>
    Public Function F송신건수인증(ByVal n발송예정건수 As Integer) As Boolean
        ' The clinic code is taken from the current alyk before alyk is replaced, so the previous
        ' row decides which clinic is looked up.
        Dim n클리닉코드 As Integer = alyk.Rows(0)("클리닉코드")
        Dim da As OleDbDataAdapter

        Dim MsgConn As New OleDbConnection(config.HostConnStr)

        da = New OleDbDataAdapter(" select * from lormelia_sms건수 where 클리닉코드=" & n클리닉코드, MsgConn)
        alyk = New DataTable
        da.Fill(alyk)
        MsgConn.Close()
        If alyk.Rows.Count = 0 Then
            MsgBox("일치하는 문자에이전트 계약자료가 없습니다.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "문자에이전트")
            Return False
        End If
        Dim dr As DataRow
        dr = alyk.Rows(0)

        Dim iSERVER건수 As Integer = Convert.ToInt32(util.NullToNum(dr("사용건수")))
        Dim i허용건수 As Integer = Convert.ToInt32(util.NullToNum(dr("허용건수")))
        Dim iDiff As Integer

        iDiff = i허용건수 - iSERVER건수

        If (iDiff - n발송예정건수) < 0 Then
            MsgBox("문자에이전트 발송건 부족!" & vbCrLf & "현재 사용량 : " & iSERVER건수 & ", 허용건수 : " & iDiff & vbCrLf & "건수충전 후 다시 확인하세요.")
            bt송신.Enabled = False
            bt문자일괄발송.Enabled = False
            bt검색.Enabled = False
            Return False
        End If
        dr = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Writes the given count into 사용건수 for the clinic, re-reads the row into alyk and shows used
    ''' and remaining counts on lb송신건수. It disables sending when nothing remains; nothing here
    ''' re-enables the buttons.
    ''' </summary>
    Public Function F송신건수갱신(ByVal sql건수 As String) As Boolean
        Dim da As OleDbDataAdapter
        Dim n클리닉코드 As Integer = alyk.Rows(0)("클리닉코드")
        Dim MsgConn As New OleDbConnection(config.HostConnStr)
        MsgConn.Open()
        Dim RecCnt As OleDbCommand = MsgConn.CreateCommand
        ' OleDb binds ? placeholders by position, so the @사용건수 name is only a label.
        RecCnt.CommandText = "update lormelia_sms건수 set 사용건수 = ? where 클리닉코드=" & n클리닉코드
        RecCnt.Parameters.AddWithValue("@사용건수", If(sql건수, ""))
        Try
            ' A failed update returns False before alyk is reloaded, so alyk keeps the previous
            ' row.
            RecCnt.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("DB Update 중 장애 발생!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MsgConn []")
            MsgConn.Close()
            Return False
        End Try
        'lormelia_sms건수 테이블 재select 후 클래스변수 alyk 셋팅
        da = New OleDbDataAdapter(" select * from lormelia_sms건수 where 클리닉코드=" & n클리닉코드, MsgConn)
        alyk = New DataTable
        da.Fill(alyk)
        MsgConn.Close()
        If alyk.Rows.Count = 0 Then
            MsgBox("일치하는 문자에이전트 계약자료가 없습니다.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "문자에이전트")
            Return False
        End If
        Dim dr As DataRow
        dr = alyk.Rows(0)

        Dim iSERVER건수 As Integer = Convert.ToInt32(util.NullToNum(dr("사용건수")))
        Dim i허용건수 As Integer = Convert.ToInt32(util.NullToNum(dr("허용건수")))
        Dim iDiff As Integer

        iDiff = i허용건수 - iSERVER건수

        lb송신건수.Text = "현재건수 : " & iSERVER건수 & vbTab & "받은건수 : " & iDiff & "건"
        ' With 500 allowed and 500 used, iDiff is 0 and all three buttons are disabled; unlike
        ' F송신건수인증, no planned count is considered.
        If iDiff < 1 Then
            bt송신.Enabled = False
            bt문자일괄발송.Enabled = False
            bt검색.Enabled = False
        End If
        dr = Nothing
        Return True
    End Function

    ''' <summary>
    ''' On each tick, when alym is set and config.xSMS연동금지 is not, every entry queued in
    ''' config.xSMS메시지 becomes a new grid row and the queue is emptied.
    ''' </summary>
    Private Sub 문자메세지_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmxSMS메시지.Tick
        If config.x종료 AndAlso (alyx = 1 Or alyx = 2) Then
            F로그아웃()
        End If

        If alym Then
            If config.xSMS연동금지 Then Exit Sub

            Dim i As Integer, row As Integer
            ' Only a single queued entry also fills the single-recipient text boxes; tb전화걸기1
            ' repeats field 0 and tb전화걸기2 takes field 7.
            If config.xSMS메시지.Count = 1 Then
                tb휴대폰번호.Text = config.xSMS메시지(0)(0).Trim
                tb수신처메모.Text = config.xSMS메시지(0)(1).Trim
                tb비고사항메모.Text = config.xSMS메시지(0)(2).Trim
                tb전화걸기1.Text = config.xSMS메시지(0)(0).Trim
                tb전화걸기2.Text = config.xSMS메시지(0)(7).Trim
            End If
            If config.xSMS메시지.Count > 0 Then
                For i = 0 To config.xSMS메시지.Count - 1
                    fpS.RowCount = fpS.RowCount + 1
                    row = fpS.RowCount - 1
                    ' Columns are located through alyn.pos with the header text; the 전송 check is
                    ' set only when F휴대폰검사 accepts field 0, so other rows stay unticked.
                    If F휴대폰검사(CStr(config.xSMS메시지(i)(0))) Then fpS.Cells(row, alyn.pos("전송", True, True)).Value = True
                    fpS.Cells(row, alyn.pos("휴대전화", True, True)).Text = config.xSMS메시지(i)(0).Trim
                    fpS.Cells(row, alyn.pos("수신처메모", True, True)).Text = config.xSMS메시지(i)(1).Trim
                    fpS.Cells(row, alyn.pos("비고", True, True)).Text = config.xSMS메시지(i)(2).Trim
                    fpS.Cells(row, alyn.pos("전화1", True, True)).Text = config.xSMS메시지(i)(3).Trim
                    fpS.Cells(row, alyn.pos("전화2", True, True)).Text = config.xSMS메시지(i)(4).Trim
                    fpS.Cells(row, alyn.pos("이름", True, True)).Text = config.xSMS메시지(i)(5).Trim
                    fpS.Cells(row, alyn.pos("내용", True, True)).Text = config.xSMS메시지(i)(6)
                Next
                ' Replacing the queue after copying keeps the next tick from appending the same
                ' entries again.
                config.xSMS메시지 = New ArrayList
                ' The red save button flags rows not yet saved; bt저장_Click restores its colours.
                bt저장.BackColor = Color.Red : bt저장.ForeColor = Color.White : Me.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering a cell switches straight into edit mode, which raises EditModeOn with alyr already
    ''' set.
    ''' </summary>
    Private Sub SMS_kt_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        alyr = e.Column
        fp.EditMode = True

    End Sub

    Private Sub SMS_kt_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        If alyr > 0 Then
            Dim g As FarPoint.Win.Spread.CellType.GeneralEditor = CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
            g.BackColor = Color.GreenYellow
            g.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
        End If
        alyr = 0
    End Sub

    ''' <summary>
    ''' With an empty grid, only #수신처메모# and #비고# are filled from the text boxes. Otherwise the
    ''' active row's five columns fill their placeholders, and the result may be wrapped before it
    ''' is shown.
    ''' </summary>
    Private Sub bt가변항목미리보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt가변항목미리보기.Click
        Dim 상병명 As String, 검진결과 As String, 처방내역 As String, 검진시행일자 As String, 검진종합소견 As String
        Dim 전달내용 As String = tb전달내용.Text
        Dim row As Integer
        If fpS.RowCount = 0 Then
            전달내용 = util.STRT(전달내용, "#수신처메모#", tb수신처메모.Text)
            전달내용 = util.STRT(전달내용, "#비고#", tb비고사항메모.Text)
            MsgBox(전달내용, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "현재 설정된 가변항목 예시 (자동)")
        Else
            row = fpS.ActiveRowIndex
            상병명 = fpS.Cells(row, alyn.pos("상병명", True, True)).Text
            검진결과 = fpS.Cells(row, alyn.pos("검진결과", True, True)).Text
            처방내역 = fpS.Cells(row, alyn.pos("처방내역", True, True)).Text
            검진시행일자 = fpS.Cells(row, alyn.pos("검진시행일자", True, True)).Text
            검진종합소견 = fpS.Cells(row, alyn.pos("검진종합소견", True, True)).Text

            전달내용 = util.STRT(전달내용, "#상병명#", 상병명)
            전달내용 = util.STRT(전달내용, "#검진결과#", 검진결과)
            전달내용 = util.STRT(전달내용, "#처방내역#", 처방내역)
            전달내용 = util.STRT(전달내용, "#검진시행일자#", 검진시행일자)
            전달내용 = util.STRT(전달내용, "#검진종합소견#", 검진종합소견)

            Dim txtLEN As Integer = util.prtLEN(전달내용)
            Dim CRLFLEN As Integer = util.prtLEN(util.STRT(전달내용, vbCrLf, ""))

            ' adj is the length that the removed line breaks account for, so txtLEN ends equal to
            ' CRLFLEN, the util.prtLEN length without breaks. For example, 95 with two vbCrLf
            ' pairs (4 characters) gives 91, which is above 90.
            Dim adj As Integer = txtLEN - CRLFLEN
            txtLEN = txtLEN - adj

            ' The text is broken at 90 with util.prtASPACE only when multi-part sending is
            ' unchecked and that length exceeds 90.
            If ck80자초과복수전송.Checked = False And txtLEN > 90 Then
                전달내용 = util.prtASPACE(전달내용, 90, vbCrLf)
            End If

            ' The figure in the title is 전달내용.Length after any wrapping.
            MsgBox(전달내용, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "현재 설정된 가변항목 예시 (automatic) [바이트수 : " & CStr(전달내용.Length) & "]")
        End If
    End Sub

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim fd As New SaveFileDialog
        fd.InitialDirectory = config.XDIR
        fd.FileName = "SMS"
        fd.Filter = "xml 파일 (*.xml)|*.xml"
        Try
            If fd.ShowDialog() = DialogResult.OK Then
                If fd.FileName.Trim() <> "" Then
                    FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(fp, fd.FileName, True)
                    ' The colours are reset only after the save completes.
                    bt저장.BackColor = Color.Transparent : bt저장.ForeColor = Color.Black
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
