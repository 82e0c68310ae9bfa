Imports System.Data.OleDb

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public so the creator can set it; when True, a successful save also sets
    ''' config.is보조메신저_저장OK.
    ''' </summary>
    Public is보조창모드 As Boolean
    ''' <summary>
    ''' is추가모드 is True after bt추가 and False after bt수정; is질문수정 is True only when a claimed inquiry's
    ''' process code starts with Q01, which sends the save down the question-edit branch; hpx, when
    ''' set, makes the next save use the urgent label once and is then cleared.
    ''' </summary>
    Dim is추가모드, is질문수정, hpx As Boolean

    Dim hqk As fp유틸

    ''' <summary>
    ''' hql holds the 번호 of the claimed row, used in both the SELECT and the UPDATE.
    ''' </summary>
    Dim hql As Integer
    Dim hqm As Integer
    Dim hqn As Integer
    Dim hqq As String
    Dim hqt As String
    Dim hqv As String
    Dim hqy As String
    Dim hqz As String
    Dim hrd As String
    ''' <summary>
    ''' 조회테이블명 names the table for the SELECT; the UPDATE always writes to 서비스메신저.
    ''' </summary>
    Dim 조회테이블명 As String


    Private Sub bt추가_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt추가.Click
#If dnLOGIC Then
#Else
        ' The label stays disabled while the handler runs and is re-enabled on every exit path.
        lb평균처리시간라벨.Enabled = False
#End If
        lb첨부파일.Text = ""
        tb질문.Text = ""
        hrd = "N"
        Dim rNo As Integer
        rNo = fpS.ActiveRowIndex

        ' The active row must also be selected in column 0, so a cursor resting on a row without a
        ' selection is rejected.
        If fpS.IsSelected(rNo, 0) = False Then
            SIGN("수정할 서비스메신저를 선택하시기 바랍니다.", 2, "선택사항 없음", True, False, True)
#If dnLOGIC Then
#Else
            lb평균처리시간라벨.Enabled = True
#End If
            Return
        End If

        ' hqo and hqp both start as the same server-clock date and time text.
        hqo = DTOC4(config.x서버시계, False) & " " & drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5)
        hqp = DTOC4(config.x서버시계, False) & " " & drLEFT(Format(config.x서버시계, "HH:mm:ss"), 5)
        hqq = fpS.Cells(rNo, hqk.pos("유형코드", True, True)).Text
        hqt = fpS.Cells(rNo, hqk.pos("처리코드", True, True)).Text
        hqm = 0
        hqn = 0
        tb질문.Text = ""
        hqy = ""
        hqv = ""
        hqz = config.xJIGWON명
        tb답변자.Text = hqz

        tb질문.ReadOnly = True
        tb답변자.ReadOnly = False
        tb답변.ReadOnly = False

        tb답변.Focus()

        is추가모드 = True
        is질문수정 = False

        hse(False)

#If dnLOGIC Then
#Else
        lb평균처리시간라벨.Enabled = True
#End If
    End Sub

    Private Sub bt수정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt수정.Click
        ' On an empty grid the handler returns before touching the label, so no re-enable is
        ' needed.
        If fpS.RowCount = 0 Then
            Return
        End If
        lb평균처리시간라벨.Enabled = False
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim conn As OleDbConnection
        Dim rNo As Integer = fpS.ActiveRowIndex

        If fpS.IsSelected(rNo, 0) = False Then
            SIGN(bt수정.Text & "할 서비스메신저를 선택하시기 바랍니다.", 2, "선택사항 없음", True, False, True)
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        F선택행입력세팅()
        hql = CInt(fpS.Cells(rNo, hqk.pos("번호", True, True)).Value)
        ' hql is an Integer, so only a number is joined into this SQL.
        Dim sql As String = "SELECT * FROM " & 조회테이블명 & " WHERE 번호 = " & hql
        conn = New OleDbConnection(config.HostConnStr)
        conn.Open()
        da = New OleDbDataAdapter(sql, conn)
        dt = New DataTable
        Try
            da.Fill(dt)
        Catch ex As OleDbException
            conn.Close()
            lb평균처리시간라벨.Enabled = True
            F에러리포트("서비스메신저 조회 오류 SQL : " & sql & " / " & ex.Message, "Desk서비스메신저", False)
            Return
        Catch ex As Exception
            conn.Close()
            lb평균처리시간라벨.Enabled = True
            F에러리포트("서비스메신저 조회 예외 SQL : " & sql & " / " & ex.Message, "Desk서비스메신저", False)
            Return
        End Try

        ' No matching row skips the status checks and the UPDATE, but the form is still switched
        ' into answer mode below.
        If dt.Rows.Count > 0 Then
            hqz = config.xJIGWON명
            Dim cmd As OleDbCommand
            Dim dr As DataRow = dt.Rows(0)
            If dr("처리상태") = "완료" Then
                If MsgBox("이미 완료된 서비스메신저입니다. 수정하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    conn.Close()
                    lb평균처리시간라벨.Enabled = True
                    Return
                End If
            ElseIf dr("처리상태") = "처리" Then
                ' AndAlso means the prompt appears only when another person holds the inquiry:
                ' status 처리 with 답변자 equal to the current staff name continues silently, while
                ' another name asks first.
                If hqz <> dr("답변자") AndAlso MsgBox(dr("답변자") + " 님이 처리중입니다. 계속하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    conn.Close()
                    lb평균처리시간라벨.Enabled = True
                    Return
                End If
            ElseIf dr("처리상태") = "취소" Then
                MsgBox("취소된 서비스메신저는 수정할 수 없습니다.", MsgBoxStyle.OkOnly)
                conn.Close()
                lb평균처리시간라벨.Enabled = True
                Return
            End If

            tb답변자.Text = hqz
            ' The UPDATE reuses the connection opened for the SELECT, so it must run before
            ' conn.Close.
            cmd = conn.CreateCommand()
            cmd.CommandText = "UPDATE 서비스메신저 SET 처리상태 = '처리', 답변자 = ? WHERE 번호 = " & hql
            ' If turns a Nothing name into an empty string so the parameter always has a value.
            cmd.Parameters.AddWithValue("@답변자", If(hqz, ""))
            cmd.ExecuteNonQuery()
            ' The grid cells are set to match the database change, so the list shows the claim
            ' without reloading.
            fpS.Cells(rNo, hqk.pos("상태", True, True)).Text = "처리"
            fpS.Cells(rNo, hqk.pos("상태", True, True)).BackColor = Color.Blue
            fpS.Cells(rNo, hqk.pos("상태", True, True)).ForeColor = Color.White
            fpS.Cells(rNo, hqk.pos("답변자", True, True)).Text = hqz
            dr = Nothing
        End If
        conn.Close()

        tb질문.ReadOnly = True
        tb답변자.ReadOnly = False
        tb답변.ReadOnly = False

        is추가모드 = False
        is질문수정 = False

        hse(False)

        tb답변.Focus()

        ' Only process codes beginning with Q01 let staff edit the question, and is질문수정 routes the
        ' next save to the question-edit branch.
        If drLEFT(hqt, 3) = "Q01" Then
            tb질문.ReadOnly = False
            tb질문.Focus()
            is질문수정 = True
        End If

        lb평균처리시간라벨.Enabled = True
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
#If dnLOGIC Then
#Else
        lb평균처리시간라벨.Enabled = False
#End If
        ' The answerer is checked before the answer, so an empty answerer is reported first.
        If tb답변자.Text.Trim = "" Then
            MsgBox("답변자를 입력하시기 바랍니다.")
            tb답변자.Focus()
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        If tb답변.Text.Trim = "" Then
            MsgBox("답변을 입력하시기 바랍니다.")
            tb답변.Focus()
            lb평균처리시간라벨.Enabled = True
            Return
        End If

        ' Taking the name from the text box means a hand-edited answerer is what gets saved.
        hqz = tb답변자.Text
        hqw = tb답변.Text

        If hpx Then
            hqx = "긴급메신저전송"
            hpx = False
        Else
            hqx = "서비스메신저저장"
        End If

        ' This runs after the hpx branch, so a question edit overrides the urgent label; hpx has
        ' already been cleared.
        If is질문수정 Then
            hqx = "질문수정메신저전송"
            ' The question-edit timestamp is one hour ahead of the server clock, and hqp is
            ' blanked.
            hqo = DTOC4(config.x서버시계.AddHours(1), False) & " " & drLEFT(Format(config.x서버시계.AddHours(1), "HH:mm:ss"), 5)
            hqp = ""
            hqv = tb질문.Text
            hqv = STRT(hqv, "600", "").Trim
            ' The edited question text, after STRT, is marked with a prefix before saving.
            hqv = "(질문수정됨)" & hqv

        End If

        If hso() = False Then
            lb평균처리시간라벨.Enabled = True
            Exit Sub
        End If
        ' The flag is set only after hso has saved.
        If is보조창모드 Then config.is보조메신저_저장OK = True
#If dnLOGIC Then
#Else
        lb평균처리시간라벨.Enabled = True
#End If

    End Sub

End Class
