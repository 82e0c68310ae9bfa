Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Partial Public Class XMEMO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current user's users_profile row. Only when is저장 is set does it decode the
    ''' profile, replace p컬러 with the colour string made from p내덧글색, encode it and write it back.
    ''' With is저장 false the row is only read and nothing is written.
    ''' </summary>
    Shared Sub profile내덧글색상(ByVal autokey As Integer, ByVal p내덧글색 As Color, ByVal p본문글씨색 As Color, ByVal is저장 As Boolean)
        If Not F시계동기화(False, False) Then
            MsgBox("시계동기화에 실패하였습니다", MsgBoxStyle.Information, "시계동기화")
            Exit Sub
        End If

        Dim p최종수정시간 As String = ""
        ' Joins the server-clock date from DTOC4 with the first five characters of the time, so
        ' 09:41:27 becomes "09:41".
        p최종수정시간 = DTOC4(x서버시계, False) & "-" & drLEFT(Format(x서버시계, "HH:mm:ss"), 5)

        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
        Dim str_profile As String = ""
        cn.Open()
        Dim cmd As OleDb.OleDbCommand
        cmd = cn.CreateCommand

        Dim dr As OleDbDataReader
        Dim str쿼리 As String = "select * from users_profile where id=?"
        cmd.CommandText = str쿼리
        ' If(xID, "") turns a Nothing ID into an empty string, so the parameter never carries a
        ' null.
        cmd.Parameters.Add("id", OleDbType.VarChar, 50).Value = If(xID, "")
        dr = cmd.ExecuteReader
        If dr.Read Then
            str_profile = NullToStr(dr.Item("users_profile"))
            ' The reader is closed before the same command and connection run the updates, because
            ' an open reader blocks further commands on that connection.
            dr.Close()

            '칼라정보만 수정이므로 화면로드와 같은데서 로그만 제외함
            If is저장 Then
                Dim p사용자프로파일 As New USERS_PROFILE
                p사용자프로파일.Decoding(str_profile)

                p사용자프로파일.p컬러 = F컬러문자열생성(p내덧글색)

                ' OLE DB binds "?" placeholders by position, not by name, so the collection is
                ' cleared and refilled in the order the placeholders appear.
                cmd.Parameters.Clear()
                cmd.CommandText = "update users_profile set users_profile=? where id=?"
                cmd.Parameters.Add("users_profile", OleDbType.LongVarWChar).Value = If(p사용자프로파일.Encoding(), "")
                cmd.Parameters.Add("id", OleDbType.VarChar, 50).Value = If(xID, "")
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                ' A positive autokey also updates the XLOG_EX row with that key; zero or a
                ' negative value leaves XLOG_EX untouched.
                If autokey > 0 Then
                    cmd.Parameters.Add("param3", OleDbType.VarChar, 50).Value = p최종수정시간
                    cmd.Parameters.Add("param10", OleDbType.VarChar, 255).Value = ""
                    cmd.Parameters.Add("param11", OleDbType.VarChar, 4000).Value = ""
                    cmd.Parameters.Add("autokey", OleDbType.Integer).Value = autokey
                    cmd.CommandText = "update XLOG_EX set param3=?,param4='',param10=?,param11=? where autokey=?"
                    cmd.ExecuteNonQuery()
                End If
            End If

        End If
        dr.Close()
        cn.Close()
    End Sub




    ''' <summary>
    ''' Returns False when the query fails, when no row has this autokey, or when id is non-empty
    ''' and drAT for ":xID;" in it returns 0. When is공개검사 is set it also returns False unless the
    ''' first character of param1 is "1". Every other case returns True.
    ''' </summary>
    Shared Function chkAutokey(ByVal autokey As Integer, Optional ByVal is공개검사 As Boolean = True) As Boolean
        Dim cn As OleDbConnection = New OleDb.OleDbConnection(ConnStr)
        Dim da As New OleDbDataAdapter("select * from XLOG_EX where autokey=" & autokey, cn)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            F에러리포트("chkAutokey 오류:" & ex.Message, "XMEMO", False)
            Return False
        End Try
        If dt.Rows.Count > 0 Then
            Dim sDrId As String = NullToStr(dt.Rows(0)("id"))
            Dim str권한 As String = NullToStr(dt.Rows(0)("param1"))

            ' The ":ID;" token has the same shape the invite handlers build, so an id field
            ' holding several participants can be searched for one user.
            If sDrId <> "" AndAlso drAT(":" & xID & ";", sDrId, False) = 0 Then
                Return False    '소유한사람은 통과
            End If

            ' Position 1 of param1 is the same flag that ContextMenuStrip1_Opening shows as the 공개 menu check.
            If is공개검사 AndAlso SUBS(str권한, 1, 1) <> "1" Then
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Collects the checked rows (column 0) and their upper-cased IDs (column 1). It then asks F대화키찾기
    ''' for a conversation matching those IDs plus the current user's token. A match reopens it
    ''' through XMEMO등록 with "__". With no match, the user confirms and XMEMO_editNew opens as an
    ''' immediate conversation request.
    ''' </summary>
    Private Sub bt초대_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt초대.Click
        If Not F시계동기화(False, False) Then
            MsgBox("시계동기화에 실패하였습니다", MsgBoxStyle.Information, "시계동기화")
            Exit Sub
        End If

        Dim i As Integer
        Dim ii As Integer
        p선택된사용자 = ""
        For ii = 0 To Fp접속자S.RowCount - 1
            If Fp접속자S.Cells(ii, 0).Value = True Then
                Dim str선택된사용자 As String = Fp접속자S.Cells(ii, 1).Text.ToUpper
                If str선택된사용자 <> xID Then
                    p선택된사용자 = p선택된사용자 & ":" & str선택된사용자 & ";"
                End If
            End If
        Next

        ' An empty list means nothing was checked, or only the user's own row was, so no
        ' conversation is started.
        If p선택된사용자 = "" Then
            MsgBox("대화할 사용자를 선택해주세요")
            Exit Sub
        End If

        '기존대화방이 존재하는지 확인
        i = F대화키찾기(p선택된사용자 & ":" & xID & ";")
        If i > 0 Then
            '기존대화가 존재하는경우
            XMEMO등록(i, "__")
        Else
            Dim str사용자명 As String = p선택된사용자

            ' Per the inline note, the colon markers and then the trailing ";" are taken off so
            ' the prompt shows a readable name list.
            str사용자명 = STRT(str사용자명, ":", "")

            str사용자명 = SUBS(str사용자명, 1, str사용자명.Length - 1)  '맨뒤의;제거

            If MsgBox(str사용자명 & " 님 과 함께하는 대화를 시작하시겠습니까?", MsgBoxStyle.YesNo, "대화시작") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The title prefix goes on after the name text is built, so the confirmation prompt
            ' shows only the invited IDs.
            p선택된사용자 = "[" & xID & "]님과의 대화" & p선택된사용자

            Dim xm As New XMEMO_editNew
            xm.isXMEMO즉시대화요청 = True
            xm.p선택된사용자 = p선택된사용자
            xm.Show()

        End If

    End Sub
    ''' <summary>
    ''' An empty list makes F대화키찾기 search for an existing all-user conversation. If one exists it is
    ''' reopened; otherwise, after confirmation, XMEMO_editNew gets an empty p선택된사용자.
    ''' </summary>
    Private Sub bt전체초대_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전체초대.Click
        If Not F시계동기화(False, False) Then
            MsgBox("시계동기화에 실패하였습니다", MsgBoxStyle.Information, "시계동기화")
            Exit Sub
        End If

        p선택된사용자 = ""
        Dim i As Integer = F대화키찾기("")
        If i > 0 Then
            '기존대화가 존재하는경우
            XMEMO등록(i, "__")
            Exit Sub
        Else
            If MsgBox("전체대화 를 시작하시겠습니까?", MsgBoxStyle.YesNo, "대화시작") = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim xm As New XMEMO_editNew
            xm.isXMEMO즉시대화요청 = True
            xm.p선택된사용자 = p선택된사용자
            xm.Show()
        End If

    End Sub

    ''' <summary>
    ''' Returns the first column of the first matching xlog_ex row as the conversation key, or 0
    ''' when nothing matches. The callers treat any value above 0 as an existing conversation to
    ''' reopen.
    ''' </summary>
    Private Function F대화키찾기(ByVal p명단 As String) As Integer
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
        Dim i As Integer
        Dim str쿼리 As String
        Dim str패턴 As String = Nothing
        If p명단 = "" Then
            ' The empty-list query takes the row with the lowest autokey whose param5 is not '日',
            ' whose orders begins with '大화 ', whose ncode matches the bracket pattern and whose
            ' nmsg is empty.
            str쿼리 = "select top 1 * from xlog_ex where param5 <> '日' and orders like '大화 %' and " & _
                      "ncode like '%*[""%[[%]""*]%' and len(nmsg)= 0 order by autokey"
        Else

            ' The list is split on Chr(&H7F), and only entries whose trimmed text starts with ":"
            ' are kept. A list built from ":ID;" tokens has no such character, so it stays one
            ' entry.
            Dim str명단() As String = Split(p명단, Chr(&H7F), -1)
            Dim str결과 As String
            Dim ar As New ArrayList
            For i = 0 To str명단.Length - 1
                If str명단(i) IsNot Nothing Then
                    If drLEFT(str명단(i).Trim, 1) = ":" Then
                        ar.Add(str명단(i))
                    End If
                End If
            Next

            ' With no usable entry the function returns 0, so the caller starts a new
            ' conversation.
            If ar.Count = 0 Then    '빈명단은 다건지나간다
                Return 0
            ElseIf ar.Count = 1 AndAlso ar.Item(0) = ":" & xID Then
                str쿼리 = "select top 1 * from xlog_ex where param5 <> '日' and orders like '大화 %' and " & _
                          "ncode like '%*[""%[[%]""*]%' and len(nmsg)= 0 order by autokey"
            Else
                str결과 = ""
                For i = 0 To ar.Count - 1
                    str결과 &= "[" & ar.Item(i) & "]"
                    If i < ar.Count - 1 Then
                        str결과 &= ","
                    End If
                Next

                ' Example: p명단 ":KIM;:ME;" (9 characters) gives "大화 [:KIM;:ME;]의 대화/총글자:9". The
                ' length suffix keeps a list from matching a longer list that contains it.
                str결과 = "大화 " & str결과 & "의 대화/총글자:" & p명단.Length
            End If
            ' The LIKE pattern is passed as a parameter, with "%*" and "*%" around the built text.
            str쿼리 = "select top 1 * from xlog_ex where ncode like ?"
            str패턴 = "%*" & str결과 & "*%"
        End If

        ' When config.XDB is "1", the query and the pattern are lower-cased and ncode is swapped
        ' for param5. IDs inside the pattern are lower-cased too, so "[:KIM;]" becomes "[:kim;]".
        If config.XDB = "1" Then
            str쿼리 = STRT(str쿼리.ToLower, "ncode", "param5")
            If str패턴 IsNot Nothing Then
                str패턴 = STRT(str패턴.ToLower, "ncode", "param5")
            End If
        End If

        Dim da As New OleDbDataAdapter(str쿼리, cn)
        If str패턴 IsNot Nothing Then
            da.SelectCommand.Parameters.AddWithValue("ncode", str패턴)
        End If
        Dim dt As New DataTable

        da.Fill(dt)
        If dt.Rows.Count > 0 Then

            Return CInt(dt.Rows(0)(0))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' is개인메모선택 is set before the empty check, so the context menu knows its source grid even when that
    ''' grid is empty. A right-click makes the row active because ContextMenuStrip1_Opening reads ActiveRowIndex.
    ''' </summary>
    Private Sub Fp개인메모_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp개인메모.CellClick
        is개인메모선택 = True
        If Fps개인메모.RowCount = 0 Then Exit Sub
        Dim ir As Integer = e.Row

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Fps개인메모.SetActiveCell(ir, 0)
            Fps개인메모.AddSelection(ir, 0, 1, 1)
        End If

    End Sub

    ''' <summary>
    ''' This is the conversation-grid twin of Fp개인메모_CellClick; clearing is개인메모선택 points the context menu at fps대화.
    ''' </summary>
    Private Sub fp대화_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp대화.CellClick
        is개인메모선택 = False
        If fps대화.RowCount = 0 Then Exit Sub

        Dim ir As Integer = e.Row

        If e.Button = Windows.Forms.MouseButtons.Right Then
            fps대화.SetActiveCell(ir, 0)
            fps대화.AddSelection(ir, 0, 1, 1)
        End If

    End Sub


    ''' <summary>
    ''' Clears every check box, checks only the double-clicked user and then runs the normal invite
    ''' path. The result is a one-to-one conversation with that user, new or reopened.
    ''' </summary>
    Private Sub Fp접속자_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp접속자.CellDoubleClick
        If Fp접속자S.RowCount = 0 Then Exit Sub
        Dim i As Integer
        For i = 0 To Fp접속자S.RowCount - 1
            Fp접속자S.Cells(i, 0).Value = False
        Next
        Dim ir As Integer = e.Row
        Fp접속자S.Cells(ir, 0).Value = True
        bt초대_Click(sender, e)
    End Sub
    ''' <summary>
    ''' A memo whose 아이디 is the current user goes to bt수정_Click; a memo from anyone else goes to bt대화창_Click.
    ''' </summary>
    Private Sub Fp개인메모_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp개인메모.CellDoubleClick
        If Fps개인메모.RowCount = 0 Then Exit Sub
        Dim i As Integer = Fps개인메모.ActiveRowIndex
        Dim drid As String = Fps개인메모.Cells(i, atws.pos("아이디", True, True)).Text

        If drid = xID Then
            bt수정_Click(sender, e)
        Else
            bt대화창_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Fills XMEMO_Invite with the checked users and takes its edited list back only on OK. It then
    ''' looks for an existing conversation with that list.
    ''' </summary>
    Private Sub bt그룹초대_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt그룹초대.Click
        If Not F시계동기화(False, False) Then
            MsgBox("시계동기화에 실패하였습니다", MsgBoxStyle.Information, "시계동기화")
            Exit Sub
        End If

        Dim ii As Integer
        p선택된사용자 = ""
        For ii = 0 To Fp접속자S.RowCount - 1
            If Fp접속자S.Cells(ii, 0).Value = True Then
                Dim str선택된사용자 As String = Fp접속자S.Cells(ii, 1).Text.ToUpper
                If str선택된사용자 <> xID Then
                    p선택된사용자 = p선택된사용자 & ":" & str선택된사용자 & ";"
                End If
            End If
        Next

        Dim xi As New XMEMO_Invite
        xi.p선택된사용자 = p선택된사용자
        If xi.ShowDialog <> DialogResult.OK Then Exit Sub
        p선택된사용자 = xi.p선택된사용자

        Dim i As Integer = F대화키찾기(p선택된사용자)
        If i > 0 Then
            '기존대화가 존재하는경우
            XMEMO등록(i, "__")
        Else
            ' The user's own token is removed before the prompt. If nobody else is left, the
            ' prompt says "여러분" and no title prefix is added, so XMEMO_editNew gets an empty list
            ' as in bt전체초대_Click.
            p선택된사용자 = STRT(p선택된사용자, ":" & xID & ";", "")
            Dim str사용자명 As String = p선택된사용자
            str사용자명 = STRT(str사용자명, ":", "")

            str사용자명 = SUBS(str사용자명, 1, str사용자명.Length - 1)  '맨뒤의;제거
            If p선택된사용자 = "" Then
                str사용자명 = "여러분"
            End If
            If MsgBox(str사용자명 & " 님 모두와 함께하는 대화를 시작하시겠습니까?", MsgBoxStyle.YesNo, "대화시작") = MsgBoxResult.No Then
                Exit Sub
            End If
            If p선택된사용자 <> "" Then
                p선택된사용자 = "[" & xID & "]님과의 대화" & p선택된사용자
            End If

            Dim xm As New XMEMO_editNew
            xm.isXMEMO즉시대화요청 = True
            xm.p선택된사용자 = p선택된사용자
            xm.Show()


        End If

    End Sub
    ''' <summary>
    ''' Each of the four menu handlers flips its own item's check before calling F제목옵션저장, so F제목옵션저장
    ''' always sees the new state.
    ''' </summary>
    Private Sub 공개ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 공개ToolStripMenuItem.Click
        공개ToolStripMenuItem.Checked = Not (공개ToolStripMenuItem.Checked)
        F제목옵션저장()

    End Sub
    Private Sub 팝업ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 팝업ToolStripMenuItem.Click

        팝업ToolStripMenuItem.Checked = Not (팝업ToolStripMenuItem.Checked)
        F제목옵션저장()

    End Sub

    Private Sub 화면고정ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 화면고정ToolStripMenuItem.Click

        화면고정ToolStripMenuItem.Checked = Not (화면고정ToolStripMenuItem.Checked)
        F제목옵션저장()

    End Sub

    Private Sub 간단한화면ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 간단한화면ToolStripMenuItem.Click
        간단한화면ToolStripMenuItem.Checked = Not (간단한화면ToolStripMenuItem.Checked)
        F제목옵션저장()

    End Sub

    ''' <summary>
    ''' Picks the sheet by is개인메모선택 and reads its active row's 일련번호 as the xlog_ex autokey. If that
    ''' row's 아이디 is not the current user, a message is shown and the menu is cancelled. Otherwise
    ''' the four checks are set from characters 1, 65, 85 and 86 of param1; a character "1" means
    ''' checked.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim fps As FarPoint.Win.Spread.SheetView
        If is개인메모선택 Then
            fps = Fps개인메모
        Else
            fps = fps대화
        End If

        If fps.RowCount = 0 Then
            Exit Sub
        End If

        Dim ir As Integer = fps.ActiveRowIndex
        Dim 번호 As Integer = CInt(fps.Cells(ir, atws.pos("일련번호", True, True)).Value)

        If config.xID <> fps.Cells(ir, atws.pos("아이디", True, True)).Text Then
            MsgBox("정보가 없습니다")
            e.Cancel = True

            Exit Sub
        End If


        Dim cn As OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        Dim strQ As String = "select * from xlog_ex where autokey=" & 번호
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strQ, cn)
        Dim dt As New DataTable()

        Try
            da.Fill(dt)
        Catch ex As Exception
            F에러리포트("메뉴열기 오류:" & ex.Message, "XMEMO!주목!", False)
            Exit Sub
        End Try
        ' With no matching row the checks keep whatever state the last opening left them in.
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            Dim str권한 As String = NullToStr(dr("param1"))
            공개ToolStripMenuItem.Checked = BooIF(SUBS(str권한, 1, 1) = "1", True, False)
            팝업ToolStripMenuItem.Checked = BooIF(SUBS(str권한, 65, 1) = "1", True, False)
            화면고정ToolStripMenuItem.Checked = BooIF(SUBS(str권한, 85, 1) = "1", True, False)
            간단한화면ToolStripMenuItem.Checked = BooIF(SUBS(str권한, 86, 1) = "1", True, False)
            dr = Nothing
        End If
    End Sub

End Class
