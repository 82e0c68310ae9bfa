Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VelnoLia.KeyLock
Imports System.Text
Imports System.Management

Partial Module MainUt

    Public Function F네트워크승인(ByVal is자동요청 As Boolean, ByVal p기한 As String) As Boolean
        ' The PC is refused when the last character of MAINWORK무키락 is "가". This check runs before
        ' the host and connectivity test, so no network probe is made for such a PC.
        If drRIGHT(MAINWORK무키락, 1) = "가" Then
            MsgBox("네트워크에 사용 되지 않는 PC입니다.", MsgBoxStyle.Critical, "네트워크 승인하기")
            Return False
        End If

        If is호스트OK = False OrElse IsNetworkConnected() = False Then
            MsgBox("컴퓨터에 승인할 수 없습니다.", MsgBoxStyle.Critical, "네트워크 승인하기")
            Return False
        End If

        ' Approval needs live mode: MAINWORK must be "DIST", it must not be a demo, MAINWORK무키락
        ' must be empty, there must be no temporary approval, and DTOC4 of the virtual clock must
        ' not be past KEYLIMIT. `Or` does not short-circuit, so every operand, including the DTOC4
        ' call, is evaluated.
        If MAINWORK <> "DIST" Or x데모용 Or Not MAINWORK무키락 = "" Or is임시사용승인 = True Or DTOC4(x가상시계, False) > KEYLIMIT Then
            MsgBox("실운영 모드일 때 네트워크 승인이 가능합니다", MsgBoxStyle.Information, "네트워크 승인하기")
            Return False
        End If

        ' A trimmed phone shorter than 8 characters or a trimmed company number shorter than 10
        ' stops the request, since both values are stored in the insert below.
        If svCOMPTEL.Trim.Length < 8 Or svCOMPNO.Trim.Length < 10 Then
            MsgBox("그룹장 방식으로 접속 후 특수업종을 선택하시면 그 이후 자동으로 특수업종 PC가 승인됩니다" & _
                     vbCrLf & vbCrLf & _
                     "유료사용자가 승인 DELETE후엔 사용제한이 자동적용 되오니 계속 사용하려면 반드시 특수업종승인 루틴을 작동시켜야 합니다", _
                   MsgBoxStyle.Critical, "네트워크 승인-네트워크 승인하기")
            Return False
        End If

        ' Automatic requests skip the confirmation prompt, while manual ones return False when the
        ' user answers No.
        If is자동요청 = False Then
            If MsgBox("자동으로 승인이 완료되니 10초동안 기다리세요." & vbCrLf & "승인하시겠습니까?", MsgBoxStyle.YesNo, "네트워크 승인하기") = MsgBoxResult.No Then
                Return False
            End If
        End If

        Dim cnt As Integer
        Dim cmd As OleDb.OleDbCommand
        ' The connection is opened outside any Try, so a failure to open propagates to the caller
        ' instead of showing a message box.
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(HostConnStr)

        conn.Open()
        cmd = conn.CreateCommand
        cmd.CommandTimeout = 1000
        cmd.CommandText = "SELECT * FROM SI_ENTR_NET WHERE CPU = ?"
        ' Null CPU ids become empty strings so the parameter always has a value, and OleDb binds
        ' the ? placeholders by position, not by name.
        cmd.Parameters.AddWithValue("CPU", If(xCPU, ""))
        Dim x As OleDb.OleDbDataReader
        Dim 미디어시리얼, 날자, 타입, sAdd As String
        Dim sb As StringBuilder

        Try
            x = cmd.ExecuteReader
        Catch ex As Exception
            conn.Close()
            MsgBox(ex.Message)
            Return False
        End Try

        ' Only the first row matching this CPU is read.
        If x.Read Then
            ' An empty 대체 column means the PC is already approved, so nothing is written.
            If NullToStr(x("대체")) = "" Then
                x.Close()
                conn.Close()
                MsgBox("네트워크 사용이 승인되어 있습니다", MsgBoxStyle.Information, "네트워크 승인-네트워크 승인하기")
                Return True
            End If

            ' 대체값 holds text that is later passed through F디코드, and 횟수 is kept in cnt to be
            ' written back by the update further down.
            sAdd = CStr(x("대체값"))
            cnt = CInt(x("횟수"))

            ' The reader is closed here so the same connection and command can be reused for the
            ' update.
            x.Close()

        Else
            x.Close()
            ' Parameters are cleared so the five insert placeholders do not also receive the stale
            ' CPU parameter from the select.
            cmd.Parameters.Clear()
            ' A PC with no row gets a request row with 사용기간 fixed at 7 in the SQL and sig set to
            ' the company number. A later call that finds 대체 non-empty goes on to the key step
            ' below.
            cmd.CommandText = "Insert into SI_ENTR_NET(CPU, 상호, 핸드폰, 사용일자, 사용기간, sig) values( ?, ?, ?, ?, 7, ? )"
            cmd.Parameters.AddWithValue("CPU", If(xCPU, ""))
            cmd.Parameters.AddWithValue("상호", If(svCOMPANY, ""))
            cmd.Parameters.AddWithValue("핸드폰", If(svCOMPTEL, ""))
            cmd.Parameters.AddWithValue("사용일자", If(DTOC(x가상시계, False, 0), ""))
            cmd.Parameters.AddWithValue("sig", If(svCOMPNO, ""))
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                conn.Close()
                MsgBox(ex.Message)
                Return False
            End Try

            conn.Close()

            ' Manual requests send a "[처리요청]" message and ask the user to wait. Automatic ones
            ' embed p기한 in the header; for example, if F특수업종명 returns "A" and p기한 is "30", the
            ' message starts "[네트워크승인][기한:Amm30] 자동네트워크승인".
            If is자동요청 = False Then
                F메신저처리("[처리요청]" & F특수업종명() & " 네트워크 승인" & _
                          vbCrLf & svCOMPNO & vbCrLf & MAINWORK & CStr(xUSERS), _
                          xID, "ADMIN", "", "", "", False, False, False, -1, False, "", "", "")
                MsgBox("처리는 10초 정도 후에 실행되리니 기다리세요", MsgBoxStyle.Information, "네트워크 승인-네트워크 승인하기")
            Else
                F메신저처리("[네트워크승인][기한:" & F특수업종명() & _
                            "mm" & p기한 & "] 자동네트워크승인" & _
                            vbCrLf & svCOMPNO & vbCrLf & MAINWORK & CStr(xUSERS), _
                            xID, "ADMIN", "", "", "", False, False, False, -1, False, "", "", "")
            End If


            ' True here means the request row was recorded, not that a key was applied.
            Return True
        End If

        sb = New StringBuilder
        ' NRead_sio must succeed before the stored value is used. The connection is still open
        ' from the select, so each exit below closes it.
        If NRead_sio(8, 1, sb) = False Then
            conn.Close()
            MsgBox("네트워크승인 키 비정상입니다")
            Return False
        End If

        sAdd = F디코드(sAdd)

        ' The decoded value is written by Wing랜정보쓰기 and then read back with Wing랜정보읽기, so the
        ' parse below works on the value that was actually stored.
        If Wing랜정보쓰기(sAdd) = False Then
            conn.Close()
            MsgBox("인식에 사용한 랜카드는 네트워크사용에서 제외해야합니다", MsgBoxStyle.Information, "네트워크 승인-네트워크 승인하기")
            Return False
        End If

        sAdd = Wing랜정보읽기()
        ' After every "W" is removed, the value is split by fixed positions: characters 1–2 go to
        ' YEAR4, 3–4 and 5–6 complete 날자, 7–8 are the type, and 9–20 are the media serial.
        sAdd = STRT(sAdd.Trim(), "W", "")
        날자 = YEAR4(SUBS(sAdd, 1, 2)) & "/" & SUBS(sAdd, 3, 2) & "/" & SUBS(sAdd, 5, 2)
        타입 = SUBS(sAdd, 7, 2)
        미디어시리얼 = SUBS(sAdd, 9, 12)

        ' "NONE" or a type below 2 is rejected, even though the positional parse has already run
        ' on that value.
        If sAdd = "NONE" Or drVAL(타입, True) < 2 Then
            conn.Close()
            MsgBox("유효하지않는 승인키입니다")
            Return False
        End If

        cmd.Parameters.Clear()
        ' sig becomes the DTOC4 server-clock text, and 대체값 becomes the 횟수 count read from the row.
        cmd.CommandText = "update SI_ENTR_NET SET sig = ?, 대체값 = ?"
        cmd.Parameters.AddWithValue("sig", If(DTOC4(x서버시계, False), ""))
        cmd.Parameters.AddWithValue("대체값", CStr(cnt))
        Try
            cmd.ExecuteNonQuery()

            ' Type 2 shows a plain confirmation. Any other type reports Val(타입) years and the
            ' parsed date; for example, 타입 "03" with 날자 "X/05/31" gives "3년 X/05/31일 사용으로…".
            If CDbl(타입) = 2 Then
                MsgBox("네트워크 사용승인이 완료되었습니다 [네트워크 사용승인] 확인하세요", MsgBoxStyle.Information, "네트워크 승인-네트워크 승인하기")
            Else
                Dim sStr As String
                sStr = CStr(Val(타입)) & "년 " & 날자 & "일 사용으로 네트워크 사용승인이 되었습니다"
                MsgBox(sStr, MsgBoxStyle.Information, "네트워크 승인-네트워크 승인하기")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            ' Finally closes the connection on both the success path and the failure path.
            conn.Close()
        End Try

        ' The normal-exit flag and x종료 are set only after the update succeeds.
        F정상종료플래그(True)
        x종료 = True
        Return True
    End Function

    ''' <summary>
    ''' al멀티커넥션 is rebuilt on each call. Entry 0 is always {ini, ConnStr, svCOMPANY, xPassLevel,
    ''' x지점고정}, while added entries use {Dr_ini, connection string, 지점고정, title, level}, so readers
    ''' must treat index 0 differently.
    ''' </summary>
    Public Sub F멀티커넥션()
        al멀티커넥션 = New ArrayList
        al멀티커넥션.Add(New Object() {ini, ConnStr, svCOMPANY, xPassLevel, x지점고정})

        ' Non-VIP users keep only the first entry.
        If VIP유료(False) = False Then Return

        Dim i As Integer, s As String
        ' Up to five folders are read from 멀티커넥션1 to 멀티커넥션5. A backslash is appended if missing,
        ' and a folder is skipped unless its dr.ini exists.
        For i = 1 To 5
            s = cfgRead("멀티커넥션" & CStr(i), "", "").Trim
            If s.Length > 0 AndAlso drRIGHT(s, 1) <> "\" Then s += "\"
            If s.Length > 0 AndAlso System.IO.File.Exists(s & "dr.ini") Then
                Dim di As Dr_ini = New Dr_ini(s & "dr.ini")
                Dim sMode, sID, so접속키, ssvCompNo, s패스워드 As String
                sMode = cfg자유(di, "방식", "", "")
                ssvCompNo = cfg자유(di, "코드", "", "")
                sID = cfg자유(di, "아이디", "", "")
                s패스워드 = cfg자유(di, "비밀번호", "", "")
                so접속키 = F디코드(cfg자유(di, "고유값", "", ""))
                Dim newConn As String = ""

                ' Any other 방식 value skips the folder silently.
                If sMode = "접속-DB방식" Or sMode = "접속-SVR방식" Then
                    Select Case sMode
                        Case "접속-DB방식"
                            newConn = "Provider=Microsoft.Jet.OLEDB.4.0;Password=<password>;User ID=Admin;Data Source=" & s & "CONN.mdb;Mode=Share Deny None;Jet OLEDB:System database="";Jet OLEDB:Registry Path="";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
                        Case "접속-SVR방식"
                            Dim point As String = ""
                            LOGO2015.ID클라우드(s패스워드, point, ssvCompNo)
                            ' SQL Server mode uses 코드 as the catalog, 아이디 and 비밀번호 as the
                            ' credentials, and the decoded 고유값 as the data source.
                            newConn = "Provider=SQLOLEDB.1;Persist Security Info=True;Initial catalog=" & ssvCompNo & ";User ID=" & sID & ";Password=" & s패스워드 & ";Data Source=" & so접속키
                    End Select

                    Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(newConn)

                    ' Opening the connection and running the query have no Catch, so a
                    ' bad folder setting throws out of the loop and the remaining folders are not
                    ' processed.
                    Try
                    conn.Open()
                    Dim cmd As OleDb.OleDbCommand = conn.CreateCommand
                    cmd.CommandTimeout = 1000
                    ' The current user's ID and password must exist in that database's SI_USER
                    ' table for the folder to be added.
                    Dim strQuery As String = "SELECT * FROM SI_USER WHERE ID = ? and 패스워드 = ? "
                    cmd.CommandText = strQuery
                    cmd.Parameters.AddWithValue("ID", If(xID, ""))
                    cmd.Parameters.AddWithValue("패스워드", If(x패스워드, ""))
                    Dim x As OleDb.OleDbDataReader = cmd.ExecuteReader

                    If x.Read Then
                        Dim sTitle As String = CStr(x("제목"))
                        Dim nLevel As Integer = CInt(drVAL(NullToStr(x("지점고정")), True))
                        x.Close()
                        conn.Close()

                        ' 지점고정 is read from di after F공통처리초기화읽기 runs with the new connection
                        ' string. This local x지점고정 is separate from the one stored in entry 0.
                        di.F공통처리초기화읽기(newConn, True)
                        Dim x지점고정 As String = cfg자유(di, "지점고정", "", "")
                        al멀티커넥션.Add(New Object() {di, newConn, x지점고정, sTitle, nLevel})

                    Else
                        x.Close()
                        conn.Close()
                        di.F공통처리초기화읽기(newConn, True)
                        Dim sDrStudy As String = cfg자유(di, "가상적용", "", "")

                        ' A missing user only produces a SIGN warning with a two-digit slot; for
                        ' example, i = 3 gives "가상적용03".
                        SIGN("가상적용" & STRZERO(i, 2) & "에 설정하고자 하는 아이디가 없습니다-" & sDrStudy, 2, "멀티커넥션 접속처변경", True, False, True)
                    End If
                    Finally
                        conn.Close()
                    End Try
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Appends one row to SI_EMAIL_LOG. The whole table is filled into a DataTable, and the
    ''' OleDbCommandBuilder generates the INSERT when Update runs; the adapter opens and closes the
    ''' connection itself.
    ''' </summary>
    Public Sub F이메일카운트(ByVal o메일 As System.Net.Mail.MailMessage, _
                              ByVal c비고 As String, _
                              ByVal p첨부파일 As Integer)
        ' Only Fill errors show a message. Any later error, including one from Update, is
        ' swallowed by the outer Catch and nothing is logged.
        Try
            Dim da As OleDb.OleDbDataAdapter
            Dim cb As OleDb.OleDbCommandBuilder
            Dim dt As DataTable
            Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(HostConnStr)
            Dim dr As DataRow
            Dim sql As String = "SELECT * FROM SI_EMAIL_LOG"
            da = New OleDb.OleDbDataAdapter(sql, conn)
            cb = New OleDb.OleDbCommandBuilder(da)
            dt = New DataTable
            Try
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
            dr = dt.NewRow
            dr("상호") = svCOMPANY
            dr("사업자번호") = svCOMPNO
            dr("보낸사람") = o메일.From.Address
            ' Only the first To recipient is logged, and an empty To list throws into the silent
            ' outer Catch.
            dr("받는사람") = o메일.To(0).Address
            dr("비고") = c비고
            dr("첨부") = p첨부파일
            dt.Rows.Add(dr)
            da.Update(dt)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works like F이메일카운트, but for SI_FAX_LOG, storing the fax number and remark.
    ''' </summary>
    Public Sub F팩스카운트(ByVal c팩스 As String, ByVal c비고 As String)
        Try
            Dim da As OleDb.OleDbDataAdapter
            Dim cb As OleDb.OleDbCommandBuilder
            Dim dt As DataTable
            Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(HostConnStr)
            Dim dr As DataRow
            Dim sql As String = "SELECT * FROM SI_FAX_LOG"
            da = New OleDb.OleDbDataAdapter(sql, conn)
            cb = New OleDb.OleDbCommandBuilder(da)
            dt = New DataTable
            Try
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
            dr = dt.NewRow
            dr("상호") = svCOMPANY
            dr("사업자번호") = svCOMPNO
            dr("팩스") = c팩스
            dr("비고") = c비고
            dt.Rows.Add(dr)
            da.Update(dt)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Shows the Contract dialog only while the 약관동의 setting is blank. Cancelling ends the whole
    ''' application through End, and the function returns False on every path.
    ''' </summary>
    Public Function F소프트웨어약관동의체크() As Boolean
        Dim s등록 As String
        Dim s약관 As String = cfgRead("약관동의", "", "")
        s등록 = ""
        If s약관.Trim() = "" Then
            Dim frm As Contract = New Contract
            frm.WORK = "약관"
            If frm.ShowDialog() <> DialogResult.OK Then
                End
            End If
            ' The record joins the virtual-clock timestamp, SUBS(VER_NO, 6, 8) followed by
            ' RSPACE(VER_NO_SUB, 2), and the CPU id. It is sent to Initial.F사용자등록 and saved as
            ' 약관동의, so later runs skip the dialog.
            s등록 = Format(x가상시계, "yyyy-MM-dd HH:mm:ss") & " " & SUBS(VER_NO, 6, 8) & RSPACE(VER_NO_SUB, 2) & " " & xCPU
            Initial.F사용자등록(VER_NO & "." & VER_NO_SUB & " 약관동의", s등록)
            cfg("약관동의", s등록)
        End If
        Return False
    End Function
End Module
