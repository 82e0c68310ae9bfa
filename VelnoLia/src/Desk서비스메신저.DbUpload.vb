Imports System.Data.OleDB
Imports System.Net
Imports System.io
Imports System.Text
Imports System.Web
Imports FarPoint.Win.Spread

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region

    ''' <summary>
    ''' Runs in a fixed order: average-time update, request insert, attachment upload, connection
    ''' close, notifications, optional logging, then refresh. A failed insert is shown in a message
    ''' box and ends the run; other database failures are only shown and the later steps still run.
    ''' </summary>
    Private Sub db자료올리기()

        Me.Cursor = Cursors.WaitCursor

        Dim mycmd As OleDbCommand
        Dim mycon As OleDbConnection
        mycon = New OleDbConnection(HostConnStr)
        mycon.Open()
        mycmd = mycon.CreateCommand
        ' Runs only when the label has text. The text is placed into the SQL unquoted, so anything
        ' non-numeric fails and the error is shown before the insert goes ahead.
        If lb평균처리시간.Text.Trim <> "" Then
            Try
                mycmd.CommandText = "update bb_barcode set 평균처리시간 = " & lb평균처리시간.Text & " where 바코드번호 = 33333 "
                mycmd.ExecuteNonQuery()
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
            End Try
        End If
        ' A fresh command, so the insert starts with no leftover text from the update.
        mycmd = mycon.CreateCommand
        mycmd.Parameters.Add("@출력시간", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@비만클리닉문구", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@예약만들기문구", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@의사지시1", OleDbType.VarChar, 3000)
        mycmd.Parameters.Add("@의사지시2", OleDbType.VarChar, 3000)
        mycmd.Parameters.Add("@서버출력시간", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@서버출력완료시간", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@발신번호", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@수신번호", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@호출요청시간", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@출력확인요청시간", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@문자전송요청시간", OleDbType.VarChar, 50)
        mycmd.Parameters.Add("@호출분류", OleDbType.Integer, 50)
        mycmd.Parameters.Add("@유형3번호", OleDbType.Integer, 50)
        mycmd.Parameters("@출력시간").Value = hqo
        mycmd.Parameters("@비만클리닉문구").Value = hqy
        mycmd.Parameters("@예약만들기문구").Value = hqz
        mycmd.Parameters("@의사지시1").Value = hqv
        mycmd.Parameters("@의사지시2").Value = hqw.Trim
        mycmd.Parameters("@서버출력시간").Value = hqq
        mycmd.Parameters("@서버출력완료시간").Value = hqs
        mycmd.Parameters("@발신번호").Value = hqt
        mycmd.Parameters("@수신번호").Value = hqx
        mycmd.Parameters("@호출요청시간").Value = hra
        mycmd.Parameters("@출력확인요청시간").Value = hrb
        mycmd.Parameters("@문자전송요청시간").Value = hrd
        ' Both labels are parsed with drVAL. The same values are parsed again into hqm and hqn
        ' after the connection closes.
        mycmd.Parameters("@호출분류").Value = drVAL(lb상세도움말1.Text, True)
        mycmd.Parameters("@유형3번호").Value = drVAL(lb상세도움말2.Text, True)

        ' The insert and the follow-up update go out as one batch. The update sets 순번 to
        ' @@identity on the row for today's StrGetDate whose 순번 matches the marker.
        Try
            If is추가모드 = False Then
                mycmd.CommandText = "insert into bb_barcode (출력시간,비만클리닉문구,예약만들기문구,의사지시1, 의사지시2 ,서버출력시간, 서버출력완료시간, 발신번호, 수신번호,문자전송요청시간, 호출요청시간,출력확인요청시간,호출분류, 유형3번호) " & _
                            "values (@출력시간,@비만클리닉문구,@예약만들기문구,@의사지시1, @의사지시2, @서버출력시간, @서버출력완료시간, @발신번호, @수신번호,@문자전송요청시간, @호출요청시간,@출력확인요청시간,@호출분류, @유형3번호); " & _
                             "update bb_barcode set 순번 = @@identity where 출력시간 = " & StrGetDate & _
                             " and 순번 = " & hql
                mycmd.ExecuteNonQuery()
                mycmd.CommandText = "Select @@identity"
                hql = mycmd.ExecuteScalar
            Else
                mycmd.CommandText = "insert into bb_barcode (출력시간,비만클리닉문구,예약만들기문구,의사지시1, 의사지시2 ,서버출력시간, 서버출력완료시간, 발신번호, 수신번호,문자전송요청시간, 호출요청시간,출력확인요청시간,호출분류, 유형3번호) " & _
                        "values (@출력시간,@비만클리닉문구,@예약만들기문구,@의사지시1, @의사지시2, @서버출력시간, @서버출력완료시간, @발신번호, @수신번호,@문자전송요청시간, @호출요청시간,@출력확인요청시간,@호출분류, @유형3번호); " & _
                        "update bb_barcode set 순번 = @@identity where 출력시간 = " & StrGetDate & _
                        " and 순번 = 0"
                mycmd.ExecuteNonQuery()
                ' Reads @@identity on the same connection as the 순번 just stamped. Later attachment
                ' naming and db메모 rely on this.
                mycmd.CommandText = "Select @@identity"
                hql = mycmd.ExecuteScalar
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            mycon.Close()
            Exit Sub
        End Try

        ' Attaches only when hrd is "202" and a file path has been chosen.
        If hrd = "202" And lb첨부파일.Text.Trim <> "" Then
            Dim ftp As New k_FTP
            Dim s하드디스크문자열 As String
            Try
                ' Only the is추가모드 True path reads @@identity again here. Both paths already set hql
                ' to the 순번 stamped by the save.
                If is추가모드 = True Then
                    mycmd.CommandText = "Select @@identity"
                    hql = mycmd.ExecuteScalar
                End If
                ' If hql is 0 or less, the copy and upload are skipped, but the chosen file label
                ' is still cleared below.
                If hql > 0 Then

                    Dim di As New DirectoryInfo(Application.StartupPath & "")
                    If di.Exists = False Then
                        di.Create()
                    End If

                    ' The local file name starts with the 순번. For example, hql 57 gives
                    ' "57bb_binaryhard.jpg", copied into XDIR and then uploaded to the KFA_BARCODE
                    ' directory. File.Copy throws if that name already exists in XDIR; the Catch
                    ' shows the error.
                    s하드디스크문자열 = "" & hql & "bb_binaryhard.jpg"
                    File.Copy(lb첨부파일.Text, XDIR & s하드디스크문자열)

                    ftp.ChangeDirectory("KFA_BARCODE")
                    ftp.UploadFile(XDIR & s하드디스크문자열)
                    Me.Cursor = Cursors.Arrow
                    MsgBox("첨부파일이 추가되었습니다.")
                End If
                lb첨부파일.Text = ""
            Catch ex As Exception
                MsgBox(ex.Message & "test")
            End Try
        End If

        ' Closed before notifications so the mail, web and notice calls do not hold the host
        ' connection open.
        mycon.Close()

        hqm = drVAL(lb상세도움말1.Text, True)
        hqn = drVAL(lb상세도움말2.Text, True)

        ' Mail and web notification happen only for recipient number "019".
        If hqx = "019" Then
            ' Mails only when hrh is longer than 3 characters and drAT finds a comma in it. The
            ' body is STRT(hqw, ",", "님") followed by a help link and images for each positive
            ' help number.
            If hrh.Length > 3 And drAT(",", hrh, False) > 0 Then
                Dim s내용 As String = ""
                If hqm > 0 Then
                    s내용 &= "- " & url_Help(hqm) & vbCrLf & url_Help_images() & vbCrLf
                End If
                If hqn > 0 Then
                    s내용 &= "- " & url_Help(hqn) & vbCrLf & url_Help_images() & vbCrLf
                End If
                F메일송신("", hrh, "[협진의뢰] ", "" & STRT(hqw, ",", "님") & s내용, "", False)
            End If

            Dim Url, PostData As String
            ' Posts only when hqu is not blank. hqu is URL-encoded and sent as the single form
            ' field "popup"; a failed post is only reported.
            If hqu.Trim.Length > 0 Then
                Url = "https://sms.gabia.com/M0707"
                PostData = HttpUtility.UrlEncode(hqu)
                Using mywebClient As New WebClient
                    Dim sc As New System.Collections.Specialized.NameValueCollection
                    sc.Add("popup", PostData)
                    Dim target As Object
                    Try
                        target = mywebClient.UploadValues(Url, "POST", sc)
                        '이렇게 웹에서 지정된 url로 post방식으로 변수(PostData)값이 넘어가게 되며,

                        Dim kmb As New UTF8Encoding
                        Dim strX As Object = kmb.GetString(target)
                        Dim homeText As String = ""
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        End If
        ' Notice text goes out only for recipient "090" and when hrg has at least 10 characters.
        If hqx = "090" And hrg.Length >= 10 Then
            If drLEFT(hqv, 6) = "[마취관리]" Then
                MainUt.F공지문자발송(New String() {hrg}, "[마취관리]" & hqw, "", "", "0", False)
            Else
                Dim c답변글자색 As Color = tb답변.ForeColor
                ' When the answer box text is red, the notice carries only the "[특이사항] " tag and
                ' leaves out hqw. Otherwise the tag plus hqw is passed through prtASPACE with 80.
                If c답변글자색.ToString = Color.Red.ToString Then
                    MainUt.F공지문자발송(New String() {hrg}, prtASPACE("[특이사항] ", 80, ""), "", "", "0", False)
                Else
                    MainUt.F공지문자발송(New String() {hrg}, prtASPACE("[특이사항] " & hqw, 80, ""), "", "", "0", False)
                End If
            End If
        End If

        ' Logging happens only when hqm is negative. A negative hqn records a box entry; otherwise
        ' a memo is linked to the request hql.
        If hqm < 0 Then
            If hqn < 0 Then
                db박스실행내역(hqn)
            Else
                db메모(hql)
            End If
        End If

        If is보조창모드 = True Then
            Call 새로고침(p초기검색모드)
        Else
            Call 새로고침(-1)
        End If


        ' Automatic refresh is switched on exactly when its checkbox is visible.
        ck자동갱신.Checked = ck자동갱신.Visible


        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Inserts one bb_박스입력 row from a SELECT of fixed values. The values are the year code,
    ''' cfg영업고정코드, the bound hqw, 0 and 1, plus the absolute value of the run number, so -7 is
    ''' stored as 창고구분 7.
    ''' </summary>
    Private Sub db박스실행내역(ByVal _int실행순번 As Integer)
        Dim mycmd As OleDbCommand
        Dim mycon As OleDbConnection
        mycon = New OleDbConnection(ConnStr)
        mycon.Open()
        mycmd = mycon.CreateCommand
        ' OleDb binds ? placeholders by position, so this single parameter fills the only ? in the
        ' SELECT.
        mycmd.Parameters.AddWithValue("@병원코드", hqw.Trim)
        mycmd.CommandText = "insert into bb_박스입력(일자, 사번, 병원코드, 표준코드, 수량,창고구분) " & _
                        "select " & _
                        cYY(x서버시계.Year) & "," & _
                        cfg영업고정코드 & "," & _
                        "?," & _
                            "0" & "," & _
                            "" & "1" & "," & _
                            ABS(_int실행순번)

        Try
            mycmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message & "test")
        Finally
            mycon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes a memo row into the current year's QL table. It then makes the bb_barcode row point
    ''' to the memo by storing the negated memo identity as its 순번. For example, identity 812
    ''' changes row _해당순번 to -812.
    ''' </summary>
    Private Sub db메모(ByVal _해당순번 As Integer)

        Dim mycmd As OleDbCommand
        Dim mycon As OleDbConnection

        mycon = New OleDbConnection(ConnStr)
        Dim xmemo As New TIOSHEET
        mycon.Open()
        ' The connection must be open before this call because F신규번호 receives it. The TIOSHEET
        ' helper is disposed right after it gives the number.
        Dim n신규번호 As Integer = xmemo.F신규번호(mycon, DTOC(x서버시계, False, 0), "", "", True)
        xmemo.Dispose()


        mycmd = mycon.CreateCommand

        mycmd.Parameters.Add("@순번", OleDbType.Integer)
        mycmd.Parameters.Add("@부모순번", OleDbType.Integer)
        mycmd.Parameters.Add("@작업일자", OleDbType.VarChar, 8)
        mycmd.Parameters.Add("@작성자", OleDbType.Integer)
        mycmd.Parameters.Add("@분류", OleDbType.Integer)
        mycmd.Parameters.Add("@유형", OleDbType.Integer)
        mycmd.Parameters.Add("@환자등록번호", OleDbType.VarChar, 255)
        mycmd.Parameters.Add("@lat", OleDbType.Decimal)
        mycmd.Parameters.Add("@long", OleDbType.Decimal)
        mycmd.Parameters.Add("@rlat", OleDbType.Decimal)
        mycmd.Parameters.Add("@rLong", OleDbType.Decimal)
        mycmd.Parameters.Add("@병원코드", OleDbType.Integer)
        mycmd.Parameters.Add("@작성자부서", OleDbType.Integer)
        mycmd.Parameters.Add("@측정치", OleDbType.Decimal)
        mycmd.Parameters.Add("@문자전송여부", OleDbType.VarChar, 255)
        mycmd.Parameters.Add("@문자전송시간", OleDbType.Integer)

        ' The values bind in the order the parameters were added, matching the 16 columns. The
        ' text has one ? plus 15 more from REPL(",?", 15).
        mycmd.Parameters("@순번").Value = n신규번호
        mycmd.Parameters("@부모순번").Value = 0
        mycmd.Parameters("@작업일자").Value = DTOC(x서버시계, False, 0)
        mycmd.Parameters("@작성자").Value = 1423
        mycmd.Parameters("@분류").Value = ABS(hqm)
        mycmd.Parameters("@유형").Value = 32
        mycmd.Parameters("@환자등록번호").Value = hqw.Trim
        mycmd.Parameters("@lat").Value = 0
        mycmd.Parameters("@long").Value = 1
        mycmd.Parameters("@rlat").Value = 0
        mycmd.Parameters("@rLong").Value = 0
        mycmd.Parameters("@병원코드").Value = cfg영업고정코드
        mycmd.Parameters("@작성자부서").Value = 0
        mycmd.Parameters("@측정치").Value = 0
        mycmd.Parameters("@문자전송여부").Value = TimeStamp()
        mycmd.Parameters("@문자전송시간").Value = 0

        ' The table name comes from the server clock's year through cYY, so each year writes to
        ' its own QL table.
        mycmd.CommandText = "insert into QL" & cYY(x서버시계.Year) & " " & _
                            "(순번, 부모순번, 작업일자, 작성자, 분류, 여부,환자등록번호,lat,long, " & _
                            "rlat , rlong ,병원코드, 작성자부서, 측정치,문자전송여부, 문자전송시간) " & _
                            "values (?" & REPL(",?", 15) & ")"
        Dim n새로운순번 As Integer
        Try
            mycmd.ExecuteNonQuery()
            ' Reads @@identity on the same connection right after the insert, so the value belongs
            ' to this memo row.
            mycmd.CommandText = "Select @@identity"
            n새로운순번 = mycmd.ExecuteScalar
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf)
            ' Leaves before the bb_barcode relink when the insert fails, so no request row is
            ' changed. Finally still closes the connection.
            Exit Sub
        Finally
            mycon.Close()
        End Try

        Dim mycon2 As New OleDbConnection(HostConnStr)

        mycon2.Open()
        mycmd = mycon2.CreateCommand
        mycmd.CommandText = "update bb_barcode set 순번 = " & n새로운순번 * -1 & " where 순번 = " & _해당순번

        Try
            mycmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message & "test")
        Finally
            mycon2.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Escape closes the form. Handled is set so the key goes no further.
    ''' </summary>
    Private Sub e초기화(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click

        If is보조창모드 = True Then
            Call 새로고침(p초기검색모드)
        Else
            Call 새로고침(-1)
        End If
        ' Auto refresh is checked only when "manual after refresh" is unchecked and the checkbox
        ' is visible. The comparison is evaluated before And, then the result is assigned.
        ck자동갱신.Checked = ctm새로고침후수동갱신.Checked = False And ck자동갱신.Visible

        lb평균처리시간라벨.Enabled = True

        ' Keeps the active row index from before the refresh and centers that row. An empty sheet
        ' exits first, so ShowRow never gets row 0 of nothing.
        Dim i As Integer = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then Exit Sub
        fp.ShowRow(0, i, VerticalPosition.Center)
    End Sub

    Private Sub db평균처리시간설정(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
