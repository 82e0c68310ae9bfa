Imports System.Data.OleDb
''' <summary>
''' Edits one bulletin-board row in the table named by pTABLE: pID 0 starts a new post from a
''' template, any other value loads that row on Load and updates it on save. The caller sets the
''' public fields before showing the form, and the save handler writes the title, body, public flag
''' and p공지조건 back through an OleDbDataAdapter and OleDbCommandBuilder. p공지조건 is held in the form
''' between load, the notice settings dialog and save. The form closes with OK after a save and with
''' Cancel from the exit button.
''' </summary>
Public Class Desk직원게시판작성
    ''' <summary>
    ''' Table name put into every SELECT; the caller can replace this default before Load.
    ''' </summary>
    Public pTABLE As String = [ARASET].p서버시계
    ''' <summary>
    ''' 0 means a new post; any other value is the ID of the row to load and update.
    ''' </summary>
    Public pID As Integer
    ''' <summary>
    ''' Bound to the phrase combo on Load; a chosen item is appended to the body.
    ''' </summary>
    Public a메뉴모음() As String = {}
    ''' <summary>
    ''' The loaded row can only set this to True, never back to False; at save it is overwritten
    ''' from the checkbox.
    ''' </summary>
    Public is문서공개 As Boolean = False
    Public is직원게시판 As Boolean = False

    Dim p제목 As String, p내용 As String, p공지조건 As String
    ''' <summary>
    ''' Setting the combo DataSource on Load fires SelectedIndexChanged; without this flag the first
    ''' phrase would be appended to the body before the user picks anything.
    ''' </summary>
    Dim is로딩완료 As Boolean = False

    Private Sub Form메일작성_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If pID = 0 Then
            p제목 = ""
            If is직원게시판 Then
                p내용 += "*********************************************" + ControlChars.CrLf
                p내용 += "  공지사항을 작성하세요." + ControlChars.CrLf
                p내용 += "*********************************************" + ControlChars.CrLf + "  1. 전달사항? 그것을 배포하고자하는 목적" + ControlChars.CrLf
                p내용 += "  2. 문의사항" + ControlChars.CrLf + "  3. 요청사항" + ControlChars.CrLf
                p내용 += "  4. 건의사항" + ControlChars.CrLf + "  5. 유용사이트" + ControlChars.CrLf
                p내용 += "  6. 연구실정보? 우리가 공유할정보" + ControlChars.CrLf
                p내용 += "  7. 개인사항은 다른사람이 아닌 본인의 실수를 공개적으로 기술" + ControlChars.CrLf + "  8. 그외 모든사항" + ControlChars.CrLf
                p내용 += "**************************************" + ControlChars.CrLf + "  위의 내용은 삭제하시고하세요." + ControlChars.CrLf + "**************************************" + ControlChars.CrLf
            Else
                ' Other boards start with a short placeholder body instead of the staff-board
                ' template.
                p내용 = "- 내용"
            End If
            p공지조건 = ""

        Else
            Dim con본문 As String = "SELECT * FROM " & Me.pTABLE & " WHERE ID=" & Me.pID
            Dim da본문 As New OleDbDataAdapter(con본문, New OleDbConnection(config.HostConnStr))
            Dim cmd본문 As New OleDbCommandBuilder(da본문)
            Dim dt본문 As New DataTable
            Try
                da본문.Fill(dt본문)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            ' No row means the post was deleted since the list was read; saving is disabled so no
            ' update runs against a missing row.
            If dt본문.Rows.Count > 0 Then
                With dt본문.Rows(0)
                    p제목 = CStr(.Item("제목"))
                    p내용 = CStr(.Item("내용"))
                    p공지조건 = NullToStr(.Item("공지조건"))
                    If NullToNum(.Item("문서공개")) > 0 Then Me.is문서공개 = True
                End With
            Else
                Call SIGN("글이 삭제되었습니다.", 2D, , True, False, True)
                Me.bt저장.Enabled = False
            End If
        End If
        Me.tb제목.Text = p제목
        Me.tb내용.Text = p내용
        Me.cb자주사용.DataSource = Me.a메뉴모음
        Me.ck문서공개.Checked = Me.is문서공개
        ' The update button is shown only when xID equals "sysadmin".
        Me.bt업데이트처리.Visible = xID = "sysadmin"
        ' On the staff board the date-change box starts checked and the public checkbox is
        ' relabelled.
        Me.ck갱신일자저장.Checked = Me.is직원게시판
        If Me.is직원게시판 Then Me.ck문서공개.Text = "내림"
        Me.is로딩완료 = True
    End Sub

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' Checks run in order: clock, then title, then body; the first failure leaves the form
        ' open with nothing written.
        If Not F시계동기화(True, False) Then MsgBox("정상적 처리를 위해 시계동기화를 추천합니다.", MsgBoxStyle.Information, "시계동기화...") : Exit Sub
        If Me.tb제목.Text.Trim = "" Then Call SIGN("제목을 입력하지않았습니다.", 2D, , True, False, True) : Me.tb제목.Focus() : Exit Sub
        If Me.tb내용.Text.Trim = "" Then Call SIGN("내용을 입력하지않았습니다.", 2D, , True, False, True) : Me.tb내용.Focus() : Exit Sub
        Me.is문서공개 = Me.ck문서공개.Checked
        Dim con본문 As String, da본문 As OleDbDataAdapter, cmd본문 As OleDbCommandBuilder, dt본문 As DataTable
        Dim L본문 As OleDbConnection = New OleDbConnection(config.HostConnStr)
        If Me.pID = 0 Then
            ''''게시물 신규
            con본문 = "SELECT * FROM " & Me.pTABLE & " WHERE ID=0"
            ' The SELECT gives the table's columns for NewRow, and the command builder derives the
            ' INSERT from it.
            da본문 = New OleDbDataAdapter(con본문, L본문)
            cmd본문 = New OleDbCommandBuilder(da본문)
            dt본문 = New DataTable
            Try
                da본문.Fill(dt본문)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Dim dr직원게시판 As DataRow = dt본문.NewRow
            ' New posts take the server clock, while edits take the date picker only when its box
            ' is checked.
            dr직원게시판("게시일") = Format(x서버시계, TIME_MASK)
            dr직원게시판("작성직원") = config.xJIGWON명
            dr직원게시판("제목") = Me.tb제목.Text
            dr직원게시판("내용") = Me.tb내용.Text
            dr직원게시판("VIEW") = 0
            ' The comparison ignores case, so "Department" also sets 부서자료 to 1.
            If Me.pTABLE.ToLower = "department" Then
                dr직원게시판("부서자료") = 1
            Else
                dr직원게시판("부서자료") = 0
            End If
            dr직원게시판("공지조건") = p공지조건
            If Me.is문서공개 Then
                dr직원게시판("문서공개") = 1
            Else
                dr직원게시판("문서공개") = 0
            End If

            dt본문.Rows.Add(dr직원게시판)
            da본문.Update(dt본문)
            ' Mail goes out only for new posts, and the table name must match "ORDER09" exactly in
            ' case.
            If Me.pTABLE = "ORDER09" Then
                Call F메일송신("SYSTEM", "", "외주배송 : " + config.xJIGWON명 + " -> " + Me.tb제목.Text.ToString, Me.tb내용.Text.ToString, "", False)
            End If
        Else
            con본문 = "SELECT * FROM " & Me.pTABLE & " WHERE ID=" & Me.pID
            da본문 = New OleDbDataAdapter(con본문, L본문)
            cmd본문 = New OleDbCommandBuilder(da본문)
            dt본문 = New DataTable
            Try
                da본문.Fill(dt본문)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            ' If the row has vanished since Load, nothing is written but the form still closes
            ' with OK.
            If dt본문.Rows.Count > 0 Then
                With dt본문.Rows(0)
                    dt본문.Rows(0).Item("제목") = Me.tb제목.Text
                    dt본문.Rows(0).Item("내용") = Me.tb내용.Text
                    dt본문.Rows(0).Item("공지조건") = p공지조건
                    If Me.ck갱신일자저장.Checked Then dt본문.Rows(0).Item("게시일") = Format(Me.dt1.Value, TIME_MASK)
                    If Me.ck갱신직원명저장.Checked Then dt본문.Rows(0).Item("작성직원") = config.xJIGWON명
                    ' The view count is reset to 0 only when this box is checked; otherwise it is
                    ' kept.
                    If Me.ck카운트ZERO.Checked Then dt본문.Rows(0).Item("VIEW") = 0
                    If Me.is문서공개 Then
                        dt본문.Rows(0).Item("문서공개") = 1
                    Else
                        dt본문.Rows(0).Item("문서공개") = 0
                    End If

                End With

                da본문.Update(dt본문)
            End If
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb자주사용_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb자주사용.SelectedIndexChanged
        If Not Me.is로딩완료 Then Exit Sub
        If Me.cb자주사용.SelectedIndex >= 0 Then
            ' A phrase "X" is appended as CrLf + "▶X" + CrLf + Tab; putting the caret at Length -
            ' 1 leaves it just before that trailing tab.
            Me.tb내용.Text += ControlChars.CrLf + "▶" + cb자주사용.Items(cb자주사용.SelectedIndex) + ControlChars.CrLf + vbTab
            Me.tb내용.SelectionStart = Me.tb내용.Text.Length - 1
            Me.tb내용.Focus()
        End If
    End Sub

    Private Sub ck문서공개_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck문서공개.CheckedChanged
        If Me.ck문서공개.Checked Then
            Me.ck문서공개.ForeColor = Color.Red
        Else
            Me.ck문서공개.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The dialog's value is copied back however it is closed; it reaches the database only when 저장
    ''' is clicked.
    ''' </summary>
    Private Sub bt공지발송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt공지발송.Click
        Dim f설정 As New GongJiCFG
        f설정.p공지조건 = p공지조건
        f설정.ShowDialog()
        p공지조건 = f설정.p공지조건
    End Sub

    ''' <summary>
    ''' Enter runs the same search as the button.
    ''' </summary>
    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bt거래처검색_Click(sender, e)
        End If
    End Sub

    Private Sub bt거래처검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처검색.Click
        ' A positive first element is taken as the customer ID; otherwise the body is left
        ' unchanged.
        Dim sb As String() = G_EDIT(0, tb거래처.Text, False, True, False, False)
        If sb(0) > 0 Then
            ' Four customer fields are prepended with commas, so a body "메모" becomes
            ' "Kor,Eng,Code,Phone,메모".
            Me.tb내용.Text = DBUtil.GuraeRead(EM_GURAE.회사명Kor, CInt(sb(0)), False, False) & "," & _
                DBUtil.GuraeRead(EM_GURAE.회사명Eng, CInt(sb(0)), False, False) & "," & _
                DBUtil.GuraeRead(EM_GURAE.DRCODE, CInt(sb(0)), False, False) & "," & _
                DBUtil.GuraeRead(EM_GURAE.전화1, CInt(sb(0)), False, False) & "," & _
                Me.tb내용.Text
        End If
    End Sub

    Private Sub bt업데이트처리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt업데이트처리.Click
        ' When drAT reports "[U]" at a positive position, the title is rebuilt with a "[U]" prefix
        ' and the trimmed text from SUBS, then marked public and copied to the clipboard; nothing
        ' is saved until 저장 is clicked.
        Dim 절단위 As Integer = drAT("[U]", tb제목.Text, False)
        If 절단위 > 0 Then
            Me.tb제목.Text = "[U]" + SUBS(tb제목.Text, 절단위 + 1, 10000000).Trim()
            Me.ck문서공개.Checked = True
            Clipboard.SetText(tb제목.Text)
        End If
    End Sub

End Class
