Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class SMSimg
    Inherits System.Windows.Forms.Form

    Dim m로그온사번 As String
    ''' <summary>
    ''' Sheet columns are never addressed by fixed index here; mLMSFp유틸.pos resolves each column by its
    ''' header name, so renaming a header breaks every lookup that uses it.
    ''' </summary>
    Dim mLMSFp유틸 As fp유틸
    Dim is헤더클릭 As Boolean
    Dim nLMS선택 As Integer

    ''' <summary>
    ''' Queues one message row into MSGTRAN20 on LMSConn and returns the smallest pending ID greater
    ''' than the pending-row count, or -1 when the insert fails or the quota update fails. For
    ''' example, with three pending rows whose IDs are 10, 11 and 12, the result is 10. When is서비스센터
    ''' is True, the quota update is skipped.
    ''' </summary>
    Public Function LMS송신(c전화번호 As String, c전달내용 As String, c수신처메모 As String, c비고사항메모 As String, Optional is서비스센터 As Boolean = False, Optional 예약발송일시 As String = "") As Integer
        Dim lcmd As OleDbCommand = LMSConn.CreateCommand
        Dim n건수, n인서트 As Integer
        Dim c발송시간 As String

        ' OleDb binds ? placeholders by position, not by name, so the order of these Add calls
        ' must match the column order in the insert text below.
        If dt예약일시.Checked Then lcmd.Parameters.Add("발송일시", OleDbType.DBTimeStamp)
        lcmd.Parameters.Add("제목", OleDbType.VarChar, 60)
        lcmd.Parameters.Add("발신전화번호", OleDbType.VarChar, 15)
        lcmd.Parameters.Add("수신전화번호", OleDbType.VarChar, 15)
        lcmd.Parameters.Add("전달내용", OleDbType.VarChar, 2000)
        lcmd.Parameters.Add("논리팩스번호", OleDbType.VarChar, 32)
        lcmd.Parameters.Add("비고사항", OleDbType.VarChar, 32)
        lcmd.Parameters.Add("거래처", OleDbType.VarChar, 32)
        lcmd.Parameters.Add("XCPU", OleDbType.VarChar, 20)


        If dt예약일시.Checked Then
            lcmd.Parameters("발송일시").Value = dt예약일시.Value
            c발송시간 = "?"
        Else
            ' When no schedule is checked, the send-time column takes the database's own now() as
            ' literal SQL, and the remaining eight columns are bound to parameters.
            c발송시간 = "now()"
        End If

        ' The subject comes from the stored business-name setting and falls back to an empty
        ' string.
        lcmd.Parameters("제목").Value = util.cfgRead("사업자상호", config.svCOMPANY, "")
        lcmd.Parameters("수신전화번호").Value = c전화번호
        lcmd.Parameters("발신전화번호").Value = tb발신전화콜백.Text
        lcmd.Parameters("전달내용").Value = c전달내용
        lcmd.Parameters("논리팩스번호").Value = c수신처메모
        lcmd.Parameters("비고사항").Value = c비고사항메모
        lcmd.Parameters("거래처").Value = config.xCPU
        lcmd.Parameters("XCPU").Value = m로그온사번       '로그온 사번


        lcmd.CommandText = "insert into MSGTRAN20(발신시간,제목,발신전화번호,수신전화번호,전달내용,논리팩스번호,비고사항,거래처,XCPU) values(" _
    + c발송시간 _
    + ",?,?,?,?,?,?,?,?)"

        Try
            lcmd.ExecuteNonQuery()

            lcmd.CommandText = "select count(*) from MSGTRAN20 where 시스템상태=0"
            n건수 = lcmd.ExecuteScalar

            lcmd.CommandText = "select min(ID) as 시작키값 from MSGTRAN20 where 시스템상태=0 and ID>" & n건수
            n인서트 = lcmd.ExecuteScalar

            ' Service-centre sends leave the send counter untouched; all other sends must also
            ' pass F송신건수갱신, otherwise the already inserted row is reported as a failure.
            If Not is서비스센터 Then

                If F송신건수갱신("LMS") = False Then
                    Return -1

                End If
            End If

            Return n인서트

        Catch ex As Exception
            ' Any database error is shown to the user and reported as -1, which the caller treats
            ' as a reason to stop sending.
            MsgBox(ex.Message)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Shared by all three text boxes, so editing either memo re-measures the message after its
    ''' #수신처 and #비고사항 tokens are replaced by the memo text.
    ''' </summary>
    Private Sub tb전달내용_TextChanged(sender As System.Object, e As System.EventArgs) Handles tb수신처메모.TextChanged, tb비고사항메모.TextChanged, tb전달내용.TextChanged

        Dim c전달내용 As String = tb전달내용.Text
        Dim b수신처 As Boolean, c수신처메모, c비고사항메모 As String
        Dim n글자수, n건수 As Integer

        b수신처 = False


        c수신처메모 = tb수신처메모.Text
        c비고사항메모 = tb비고사항메모.Text

        c전달내용 = util.STRT(c전달내용, "#수신처", c수신처메모)
        c전달내용 = util.STRT(c전달내용, "#비고사항", c비고사항메모)


        n글자수 = util.prtLEN(c전달내용)

        n건수 = F송신쪼개기배열(tb수신처메모.Text, tb비고사항메모.Text, "", "", "").Count
        lb글자수.Text = n글자수 & "byte"
        ' The limit is the measured value from util.prtLEN, not the character count: 91 turns the
        ' text red and 90 keeps it black.
        If n글자수 > 90 Then
            tb전달내용.ForeColor = Color.Red
        Else
            tb전달내용.ForeColor = Color.Black
        End If

    End Sub

    Private Sub bt문자일괄발송_Click(sender As System.Object, e As System.EventArgs) Handles bt문자일괄발송.Click

        Dim n리턴값, n송신건수, i, xx, n건수, n중복건수, xdx As Integer
        Dim frm As LMS_ask


        Dim c전화번호, 직전전화번호 As String

        ' Only a Yes answer turns the list option on; No and Cancel both continue with the option
        ' left as it is.
        If ck일괄발송목록.CheckState = CheckState.Unchecked Then
            Select Case MsgBox("일괄발송을 선택하지않았습니다, 일괄발송도 하시면서 목록도 유지하시려면 예를 선택하세요", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton1, "일괄발송")
                Case MsgBoxResult.Yes
                    ck일괄발송목록.CheckState = CheckState.Checked
                Case Else
            End Select

        End If

        If tb발신전화콜백.Text.Length < 7 Then
            util.SIGN("발신자번호를 정확히 입력하세요.", 1, "중지", True, False, True)
            tb발신전화콜백.Focus()
            Exit Sub
        End If

        If tb전달내용.Text = "" Then
            util.SIGN("전달내용을 입력하세요", 1, "입력", True, False, True)
            tb전달내용.Focus()
            Exit Sub
        End If

        frm = New LMS_ask
        frm.is문자일괄발송 = True
        frm.FpS = fpS
        frm.f = mLMSFp유틸
        frm.tb전달내용 = tb전달내용
        frm.p전달내용 = F전달내용(tb수신처메모.Text, tb비고사항메모.Text, "", "", "")

        ' The LMS_ask dialog is shown only when some target exceeds 90; it then supplies both the
        ' expected send count and the choice, and -1 from it cancels the whole send.
        If frm.F90자초과발송대상존재 Then


            frm.ShowDialog()
            nLMS선택 = frm.LMS_ask리턴값
            If nLMS선택 = -1 Then Exit Sub '취소 했음

            n송신건수 = frm.n송신예상건수
        Else
            nLMS선택 = 2 'LMS로
            ' Without the dialog, the send count is simply the number of rows whose 발송 cell is
            ' True.
            For i = fpS.RowCount - 1 To 0 Step -1
                If fpS.Cells(i, mLMSFp유틸.pos("발송", True, True)).Value = True Then
                    xx += 1
                End If
            Next
            n송신건수 = xx
        End If


        '선택목록이 하나라도 없는 경우 ' 예약발송의 경우에도 송신건수만큼 감소되나, 예약댓글건수 구할수 없으므로 선차감
        If fpS.RowCount = 0 OrElse n송신건수 = 0 Then
            util.SIGN("송신할 목록의 행이 존재하지않거나 미선택상태입니다, 반드시 1개이상 선택하세요", 1, "알림", True, False, True)
            Exit Sub
        End If

        ' Each selected row is compared with every later selected row, so n중복건수 counts pairs, not
        ' extra rows. For example, if rows 0, 2 and 5 share a number, the pairs (0,2), (0,5) and
        ' (2,5) give 3, and n건수 keeps row 0.
        n건수 = -1 : c전화번호 = ""
        For i = 0 To fpS.RowCount - 1

            If fpS.Cells(i, mLMSFp유틸.pos("발송", True, True)).Value = True Then
                c전화번호 = fpS.Cells(i, mLMSFp유틸.pos("전화번호", True, True)).Text

                For xdx = i To fpS.RowCount - 1
                    If xdx > i AndAlso fpS.Cells(xdx, mLMSFp유틸.pos("발송", True, True)).Value = True Then
                        직전전화번호 = fpS.Cells(xdx, mLMSFp유틸.pos("전화번호", True, True)).Text
                        If c전화번호 = 직전전화번호 Then
                            n중복건수 += 1
                            If n건수 = -1 Then
                                n건수 = i
                            End If
                        End If
                    End If
                Next

            End If
        Next
        If n중복건수 > 0 Then
            ' n건수 is a zero-based row index, so one is added to show a one-based position.
            If MsgBox("총 " & n건수 + 1 & "번째 목록에서 " _
            & n중복건수 & "건의 중복송신대기 행이 존재합니다, 송신자목록에서 직, 간접연락자등이 순서상 나중에 존재했다면 간접연락자 대기분이 직접연락자에서 늦게 송신되며, 주석입력시 덮어씌여지게 됩니다" _
           & vbCrLf & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "경고") = MsgBoxResult.No Then Exit Sub
        End If



        If MsgBox(n송신건수 & "건을 송신예약하시겠습니까?", MsgBoxStyle.YesNo, "알림") = MsgBoxResult.No Then Exit Sub

        ' The quota is checked for the whole batch before any connection is opened, so a refusal
        ' here sends nothing.
        If F송신건수인증(n송신건수) = False Then Exit Sub

        SMSConn = New OleDbConnection(config.SMSConnStr)
        SMSConn.Open()
        Try

        LMSConn = New OleDbConnection(config.LMSConnStr)
        LMSConn.Open()


        For i = 0 To fpS.RowCount - 1
            If fpS.Cells(i, mLMSFp유틸.pos("발송", True, True)).Value = True Then

                ' Each row sends its own text and memo columns; the form's text boxes are not used
                ' in this loop.
                n리턴값 = F송신(fpS.Cells(i, mLMSFp유틸.pos("전화번호", True, True)).Text _
                        , fpS.Cells(i, mLMSFp유틸.pos("전달내용", True, True)).Text _
                        , fpS.Cells(i, mLMSFp유틸.pos("수신처", True, True)).Text _
                        , fpS.Cells(i, mLMSFp유틸.pos("비고사항", True, True)).Text _
                        , fpS.Cells(i, mLMSFp유틸.pos("관계", True, True)).Text _
                        , fpS.Cells(i, mLMSFp유틸.pos("약칭", True, True)).Text _
                        , fpS.Cells(i, mLMSFp유틸.pos("주석", True, True)).Text)
                ' After the first failed row, the loop stops and later rows are not attempted.
                If n리턴값 = -1 Then Exit For
            End If
        Next i
        Finally
            SMSConn.Close()
            If LMSConn IsNot Nothing Then LMSConn.Close()
        End Try

        util.SIGN("전송완료", 2, "알림", True, False, True)

    End Sub

    ''' <summary>
    ''' Adds the typed number as a selected row and copies the current memos into it. Numbers
    ''' shorter than 7 characters are rejected, and so is any text that exactly matches a number
    ''' already listed.
    ''' </summary>
    Private Sub bt번호추가_Click(sender As System.Object, e As System.EventArgs) Handles bt번호추가.Click

        Dim n As Integer


        ' Adding a number always turns on the keep-list option.
        ck일괄발송목록.CheckState = CheckState.Checked


        If tb휴대폰번호.Text.Length < 7 Then
            util.SIGN("전화번호를 정확히 입력하세요", 1, "입력", True, False, True)
            tb휴대폰번호.Focus()
            Exit Sub
        End If

        If F중복체크(tb휴대폰번호.Text) = False Then
            util.SIGN("이미등록된 번호입니다", 1, "중복경고", True, False, True)
            tb휴대폰번호.Focus()
            Exit Sub
        End If


        fpS.RowCount += 1
        n = fpS.RowCount - 1
        fpS.Cells(n, mLMSFp유틸.pos("발송", True, True)).Value = True
        fpS.Cells(n, mLMSFp유틸.pos("전화번호", True, True)).Text = tb휴대폰번호.Text
        fpS.Cells(n, mLMSFp유틸.pos("수신처", True, True)).Text = tb수신처메모.Text
        fpS.Cells(n, mLMSFp유틸.pos("비고사항", True, True)).Text = tb비고사항메모.Text

        ' The red border on the save button is set whenever a row is added here.
        bt목록저장.FlatAppearance.BorderColor = ColorTranslator.FromHtml("#FF0000")

        fpS.SetActiveCell(n, 0)
        fpS.AddSelection(n, 0, 1, 1)
        ' Scrolls so that the new last row sits at the top of the view.
        fp.ShowRow(0, n, FarPoint.Win.Spread.VerticalPosition.Top)

    End Sub


    ''' <summary>
    ''' Clicking the header of column 0 toggles the selection of every row. Rows with an empty phone
    ''' number are forced off. The first row that has a number decides the new state by inverting
    ''' its own value, and that state is then applied to every numbered row, so if that first row is
    ''' checked, all numbered rows become unchecked.
    ''' </summary>
    Private Sub fp_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick

        Dim i As Integer

        If fpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            Dim b초기화, b선택 As Boolean
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, mLMSFp유틸.pos("전화번호", True, True)).Text = "" Then
                    fpS.Cells(i, 0).Value = False
                Else
                    If b초기화 = False Then
                        b초기화 = True
                        b선택 = Not fpS.Cells(i, 0).Value
                    End If
                    fpS.Cells(i, 0).Value = b선택
                End If
            Next
        End If
        is헤더클릭 = e.ColumnHeader
    End Sub

    ''' <summary>
    ''' Returns True when no row's phone text equals the given text exactly, and also when the sheet
    ''' is empty. Formatting counts, so 010-1234-5678 and 01012345678 are treated as different
    ''' numbers.
    ''' </summary>
    Function F중복체크(ByVal c전화번호 As String) As Boolean
        Dim i As Integer
        F중복체크 = True
        For i = 0 To fpS.RowCount - 1
            If c전화번호 = fpS.Cells(i, mLMSFp유틸.pos("전화번호", True, True)).Text Then
                Return False
            End If
        Next
    End Function




End Class
