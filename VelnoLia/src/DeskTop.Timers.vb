Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports System.Data.OleDb
Imports System.Text


Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

    Dim m고정영업명 As String
    ''' <summary>
    ''' Key of the selected staff member; it goes straight into the SAUPWON query, and 0 makes both
    ''' staff handlers stop with a prompt.
    ''' </summary>
    Dim m선택직원키 As Integer
    ''' <summary>
    ''' Font the status bar switches to when the wait queue backs up or config.x상담창_대기(3) is above
    ''' zero; Nothing restores the default font.
    ''' </summary>
    Dim m대기글꼴 As Font
    ''' <summary>
    ''' Splitter distance that Timer_50ms_Tick applies once.
    ''' </summary>
    Dim m분할위치 As Integer

    ''' <summary>
    ''' Edits the selected staff row's MAC and MAC_NEW lists using the address in config.xMAC복사(2).
    ''' When p작업 is "분리" the address is appended; any other value takes the removal path. When the
    ''' check call returns True nothing happens.
    ''' </summary>
    Sub F맥갱신(ByVal p작업 As String)
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3088) Then

        Else
            ' Needs a selected staff member and a copied address that is exactly 12 characters
            ' after trimming; otherwise the user is told to copy it first.
            If m선택직원키 = 0 OrElse config.xMAC복사(2).Trim.Length <> 12 Then
                util.SIGN("맥어드레스 복사후 클릭", 2, "", True, False, True)
                Exit Sub
            End If

            ' The confirmation joins the three copied parts with colons and uses p작업 as its title,
            ' so No leaves the row unchanged.
            If MsgBox(config.xMAC복사(0) & ":" & config.xMAC복사(1) & ":" & config.xMAC복사(2) & "", MsgBoxStyle.YesNo, p작업) = MsgBoxResult.No Then Exit Sub
            Dim spConn As New OleDbConnection(config.HostConnStr)
            Dim sp직원 As String = ""
            Dim bDA As OleDbDataAdapter
            Dim bDT As DataTable
            Dim bCB As OleDbCommandBuilder
            Dim bDV As DataView
            Dim spMAC As String
            Dim spMAC_OLD, spMAC_NEW As String
            Dim qq As Integer
            sp직원 = "SELECT * FROM SAUPWON WHERE PERSON_NAME = " & m선택직원키
            bDA = New OleDbDataAdapter(sp직원, spConn)
            bDT = New DataTable
            ' The command builder supplies the UPDATE command that bDA.Update uses below; without
            ' it the edited row could not be written back.
            bCB = New OleDbCommandBuilder(bDA)
            bDA.Fill(bDT)
            bDV = New DataView(bDT)
            bDV.RowStateFilter = DataViewRowState.CurrentRows
            If bDT.Rows.Count = 0 Then
                util.SIGN("메신저가 설치된 직원의 사업원정보가 없습니다", 2, "연락후 조속한 메신저 설치를 끝내주십시오", True, False, True)
                Exit Sub
            End If
            spMAC = config.xMAC복사(2)
            With bDV(0)
                spMAC_OLD = util.NullToStr(.Item("MAC"))
                spMAC_NEW = util.NullToStr(.Item("MAC_NEW"))
                If p작업 = "분리" Then
                    ' The 240-character limit is checked on the joined list. Example: a
                    ' 235-character MAC list plus "|" plus 12 characters gives 248, so after
                    ' confirmation both columns are replaced by the new address alone.
                    If (spMAC_OLD & "|" & spMAC).Length > 240 Then
                        If MsgBox("분리시킬 MAC정보가 너무많아서 기존 MAC정보를 완전히 덮어씌야 합니다." & vbCrLf & "(이전 MAC정보는 완전 삭제됩니다)", vbYesNo, "분리") <> vbYes Then Exit Sub
                        bDV(0)("MAC") = spMAC
                        bDV(0)("MAC_NEW") = spMAC
                    Else
                        ' MAC_NEW is written back unchanged on the append path.
                        bDV(0)("MAC") = spMAC_OLD & "|" & spMAC
                        bDV(0)("MAC_NEW") = spMAC_NEW
                    End If
                Else
                    ' The removal path passes each list to util.STRT with the address and an empty
                    ' string.
                    bDV(0)("MAC") = util.STRT(spMAC_OLD, spMAC, "")
                    bDV(0)("MAC_NEW") = util.STRT(spMAC_NEW, spMAC, "")
                End If
                ' Both branches then pass each list through util.STRT with "|" and an empty
                ' string, and trim it, before the save.
                bDV(0)("MAC") = util.STRT(CStr(bDV(0)("MAC")), "|", "").Trim
                bDV(0)("MAC_NEW") = util.STRT(CStr(bDV(0)("MAC_NEW")), "|", "").Trim
            End With
            ' The edits become permanent only here. Until this call they exist only in bDT.
            bDA.Update(bDT)
            ' Raises a shared flag after the save so other code reading config.is보조메신저_저장OK can
            ' react.
            config.is보조메신저_저장OK = True
            ' Calls F거래처세부표시 on the active customer row again so the grid shows the saved values.
            qq = Fp거래처S.ActiveRowIndex
            F거래처세부표시(qq, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Sets NIC to 0 on the selected staff member's SAUPWON row after confirmation. It uses the
    ''' same load, edit and Update steps as F맥갱신, then refreshes the active row through F거래처세부표시.
    ''' </summary>
    Private Sub ctm닷넷등록정보삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm닷넷등록정보삭제.Click

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3092) Then

        Else
            If m선택직원키 = 0 Then
                util.SIGN("해당직원 선택후 클릭", 2, "", True, False, True)
                Exit Sub
            End If

            ' The prompt shows util.drLEFT of tb거래처다운 with a length of 50, so the user can check
            ' the record before answering.
            If MsgBox(util.drLEFT(tb거래처다운.Text, 50) & vbCrLf & vbCrLf & "이직원의 닷넷회원ID 값을 삭제하시겠습니까?", MsgBoxStyle.YesNo, "주의") = vbNo Then Exit Sub
            Dim spConn As New OleDbConnection(config.HostConnStr)
            Dim sp직원 As String = ""
            Dim bDA As OleDbDataAdapter
            Dim bDT As DataTable
            Dim bCB As OleDbCommandBuilder
            Dim bDV As DataView
            Dim qq As Integer
            sp직원 = "SELECT * FROM SAUPWON WHERE PERSON_NAME = " & m선택직원키
            bDA = New OleDbDataAdapter(sp직원, spConn)
            bDT = New DataTable
            bCB = New OleDbCommandBuilder(bDA)
            bDA.Fill(bDT)
            bDV = New DataView(bDT)
            bDV.RowStateFilter = DataViewRowState.CurrentRows
            If bDT.Rows.Count = 0 Then
                util.SIGN("메신저가 설치된 직원의 사업원정보가 없습니다.", 2, "연락후 조속한 메신저 설치를 끝내주십시오", True, False, True)
                Exit Sub
            End If
            bDV(0)("NIC") = 0
            bDA.Update(bDT)
            qq = Fp거래처S.ActiveRowIndex
            F거래처세부표시(qq, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Runs once, because it disables its own timer. It moves a minimized form to the tray and puts
    ''' focus in the customer search box.
    ''' </summary>
    Private Sub Timer_50ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_50ms.Tick
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
            Me.NotifyIcon1.Visible = True
        End If
        ' Focus goes to the group box first and then to the text box inside it, so the search box
        ' ends with focus.
        gb검색.Focus()
        tb거래처검색.Focus()
        Timer_50ms.Enabled = False
        ' SplitterDistance throws when the value is outside the range the container allows. Errors
        ' are swallowed, so a bad stored m분할위치 keeps the current layout.
        Try
            SplitContainer1.SplitterDistance = m분할위치
        Catch ex As Exception
        End Try
    End Sub

    '디폴트 지속되는 타이머
    Private Sub Timer_250ms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_250ms.Tick
        Dim spSerialTEXT As String
        ' The work here runs only when the check returns True. It polls requests that other
        ' windows leave in config and clears each one as it handles it, so each request is acted
        ' on once.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3096) Then
            If m초기설정완료 = False Then Exit Sub
            If config.x서비스_거래처REFRESH Then
                config.x서비스_거래처REFRESH = False
                ' Refresh requests are dropped when the grid is empty, because there is no active
                ' row to reload.
                If Fp거래처S.RowCount > 0 Then F거래처세부표시(Fp거래처S.ActiveRowIndex, Nothing)
            End If
            ' A name request fills the search box, sets m재선택거래처 and m재선택유형 from config.xMAC복사(1) and (3),
            ' and runs F거래처검색. It exits straight away, so any waiting phone request is handled on a
            ' later tick.
            If config.x상담창_상호검색 <> "" Then
                tb거래처검색.Text = config.x상담창_상호검색
                m재선택거래처 = config.xMAC복사(1)
                m재선택유형 = config.xMAC복사(3)
                spSerialTEXT = "상호잠금 > " & tb거래처검색.Text & " / " & m재선택거래처 & "/" & m재선택유형
                config.x상담창_상호검색 = ""
                F거래처검색(0, m재선택거래처, m재선택유형)
                Me.Text = spSerialTEXT
                Me.Focus()
                Exit Sub
            End If
            ' An empty first element means no phone request is waiting.
            If config.x상담창_전화검색(0) = "" Then Exit Sub
            m재선택거래처 = config.x상담창_전화검색(0)
            ' The search runs for the "#SEARCH" marker or when tb서비스내역 is blank. Otherwise the
            ' request is cleared without a search.
            If config.x상담창_전화검색(0) = "#SEARCH" OrElse tb서비스내역.Text.Trim.Length = 0 Then
                Dim is콜월에서검색눌렀을경우 = New String() {"", ""}
                config.x상담창_전화검색 = is콜월에서검색눌렀을경우
                F거래처검색(0, m재선택거래처, "")
            Else
                Dim is콜월에서검색눌렀을경우 = New String() {"", ""}
                config.x상담창_전화검색 = is콜월에서검색눌렀을경우
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Every 2 seconds, redraws the department buttons and the status bar from the counts in
    ''' config. Later steps overwrite panel text set by earlier ones, so their order decides what
    ''' the user sees.
    ''' </summary>
    Private Sub Timer_2sec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_2sec.Tick
        Dim Q As String
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3100) Then

        Else
            ' Each count is shown through util.drSTR with a width of 2.
            bt고객지원부.Text = "고객지원 " & util.drSTR(config.xBUSY고객지원부, 2)
            bt영업부.Text = "영업부 " & util.drSTR(config.xBUSY영업부, 2)
            ' A count of 0 enables tm고객지원부. A count of 1 stops it and paints the button white on
            ' orange. Any other value stops it and restores the default colours.
            Select Case config.xBUSY고객지원부   '< 고객지원부 버튼  >
                Case 0
                    tm고객지원부.Enabled = True
                Case 1
                    tm고객지원부.Enabled = False
                    bt고객지원부.ForeColor = Color.White
                    bt고객지원부.BackColor = Color.Orange
                Case Else
                    tm고객지원부.Enabled = False
                    bt고객지원부.ForeColor = SystemColors.ControlText
                    bt고객지원부.BackColor = Color.White
            End Select
            Select Case config.xBUSY영업부    '< 영업부 버튼    >
                Case 0
                    tm영업부.Enabled = True
                Case 1
                    tm영업부.Enabled = False
                    bt영업부.ForeColor = Color.White
                    bt영업부.BackColor = Color.Orange
                Case Else
                    tm영업부.Enabled = False
                    bt영업부.ForeColor = SystemColors.ControlText
                    bt영업부.BackColor = Color.White
            End Select
            '< 콜드 큐 정보표시 >
            Q = "콜드 Q"
            Dim qou As String = "("
            ' Queue text example: with counts (7,3,1) in slots 0, 1 and 2, the text builds to
            ' "(3", then "(3,7)", then "(3,7)고장1". The closing bracket appears only when slot 0 is
            ' at least 5.
            If config.x상담창_대기(1) > 0 Then qou &= config.x상담창_대기(1)
            If config.x상담창_대기(0) >= 5 Then qou = qou & "," & config.x상담창_대기(0) & ")"
            If config.x상담창_대기(2) > 0 Then qou = qou & "고장" & config.x상담창_대기(2)
            Me.StatusBarPanel2.Text = qou
            '< 콜드 큐 정보표시 END >
            If config.x상담창_대기(0) >= 10 Then  '10건정도 밀려 대기시 표시
                Me.StatusBar1.Font = m대기글꼴
                Me.StatusBarPanel1.Text = ""
                tb서비스내역.ForeColor = Color.Red
                Fp품목S.DefaultStyle.ForeColor = Color.Red
            ElseIf config.x상담창_대기(1) + (config.x상담창_대기(2)) = 0 And config.xBUSY고객지원부 > 0 And config.xBUSY영업부 > 0 Then
                Me.StatusBar1.Font = Nothing
                Me.StatusBarPanel1.Text = m고정영업명 & "<<<<<<<<<<<<<<<<" & "고객지원부/영업부직원 모두 외출중입니다"
                Me.StatusBarPanel2.Text = "1"
            Else
                tb서비스내역.ForeColor = Color.Black
                Fp품목S.DefaultStyle.ForeColor = Color.Black
                Me.StatusBar1.Font = Nothing
                Me.StatusBarPanel1.Text = m고정영업명 & "<<<<<<<<<<<<<<<<"
            End If
            ' A positive slot 3 overrides the panel 1 text chosen above with a blank and the large
            ' font.
            If config.x상담창_대기(3) > 0 Then
                Me.StatusBar1.Font = m대기글꼴
                Me.StatusBarPanel1.Text = ""
            End If
            ' These department messages run last, so when either count is 0 they replace all
            ' earlier panel 1 text.
            If config.xBUSY고객지원부 = 0 And config.xBUSY영업부 = 0 Then
                Me.StatusBarPanel1.Text = "양쪽부서 모두 대기자가 없습니다.."
            ElseIf config.xBUSY고객지원부 = 0 Then
                Me.StatusBarPanel1.Text = "고객지원부에 대기중이며 영업부는 가동중입니다.."
            ElseIf config.xBUSY영업부 = 0 Then
                Me.StatusBarPanel1.Text = "영업부에 대기중이며 고객지원부는 가동중입니다.."
            End If
        End If
    End Sub

    Private Sub ctm직원답변용메신저_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm직원답변용메신저.Click
        ' Each menu click creates a new window instance and passes it to util.F독립폼관리.
        util.F독립폼관리(New Desk서비스메신저, "", False, False)
    End Sub

    Private Sub ctm직원게시판_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm직원게시판.Click
        util.F독립폼관리(New Desk직원게시판, "", False, False)
    End Sub

    Private Sub ctm테스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm테스트.Click
    End Sub

    Private Sub ctm근태현황_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm근태현황.Click
        ' Shows the wait cursor while the attendance window is built.
        Me.Cursor = Cursors.WaitCursor
        util.F독립폼관리(New WorkStat, "", False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm특수업종윈용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm특수업종윈용.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3104) Then

        Else
            ' Downloads the utility, opens a web page, and waits behind a util.SIGN message. It
            ' then loads the resulting text file from config.XDIR into a list window, one line per
            ' row.
            MainUt.F윈용유틸다운로드()
            Process.Start("iexplore", "http://www.ok-pos.co.kr")
            util.SIGN("ok-pos를 기다립니다", 2, "잠시만 기다려주십시오", True, False, True)
            Dim qwer As String
            ' If the file is missing, the handler stops before any window is created.
            If System.IO.File.Exists(config.XDIR & "ok-pos.txt") = False Then
                util.SIGN("HOMEPage가 응답없습니다", 2, "잠시후 다시시도해주십시오", True, False, True)
                Exit Sub
            End If

            Dim frm As New frmPRINT
            ' Registering the window in config.al독립폼 keeps it on the list of independent windows.
            config.al독립폼.Add(New Object() {frm, ""})
            frm.SubTitle = New String() {util.DTOC4(config.x서버시계, False)}
            frm.Text = "ok-pos 찬성관련 네티즌리스트"
            frm.Title = frm.Text
            frm.is인쇄가능 = False
            frm.is엑셀출력가능 = False
            frm.is차트지원 = False
            frm.c환경폭디폴트 = "80,160"
            frm.c환경줄디폴트 = ""
            frm.c환경폰트디폴트 = "10"
            ' Two columns, a number column and a name column. Only the name cell is filled below.
            frm.spFIELD = New String(,) {{"번호", "", ""}, {"이름", "", ""}}
            frm.spEXTEND = New String(-1, -1) {}
            frm.fp정의(False, True)
            ' The grid is cleared before loading, so the rows match the file lines one to one.
            frm.fpS.RowCount = 0
            ' Encoding.Default reads the file in the system ANSI code page.
            Dim ff As New System.IO.StreamReader(config.XDIR & "ok-pos.txt", System.Text.Encoding.Default)
            Do While ff.Peek >= 0 '파일의 라인수를 모르므로 End of File이 나올때까지 실행한다.
                qwer = ff.ReadLine
                frm.fpS.RowCount += 1 '한줄 추가 빈칸 자동생성
                Dim p = frm.fpS.RowCount - 1
                frm.fpS.Cells(p, frm.pos("이름", True)).Text = qwer
            Loop '<<< of End of File
            ff.Close()
            ' The file is deleted after loading, so the next click needs a newly downloaded file.
            System.IO.File.Delete(config.XDIR & "ok-pos.txt")
            Me.Cursor = Cursors.Arrow
            ' When the 창MDI setting is 0, the window opens inside the main form; any other value
            ' opens it as a free window.
            If util.cfg숫자("창MDI", "", "") = 0 Then
                frm.MdiParent = config.n메인폼
            End If
            frm.Show()
        End If
    End Sub

    Private Sub ctm고객등급표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm고객등급표시.Click
        ' Only flips the menu check mark.
        ctm고객등급표시.Checked = Not ctm고객등급표시.Checked
    End Sub
    Private Sub ctm통화기록표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm통화기록표시.Click
        ctm통화기록표시.Checked = Not ctm통화기록표시.Checked
    End Sub

    Private Sub ctm패스워드해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm패스워드해제.Click
        ' Runs only when the check returns True. It shows a code built from the selected
        ' customer's name and the server date, so the code changes each day.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3108) Then
            If m선택거래처코드 = 0 Then
                util.SIGN("처리할 거래처의 자료가 없습니다", 2, "", True, False, True)
                Exit Sub
            End If
            Dim 고객사번호 As Integer = m선택거래처코드
            Dim spPass As String = ""
            Dim 상호 As String = CStr(DBUtil.GuraeRead("", 고객사번호, False, False))
            ' The server date from util.DTOC goes through util.STRT before it is appended to the
            ' name.
            Dim 파라스 As String = util.STRT(util.DTOC(config.x서버시계, False, 0), "", "")
            ' FEncry.X_ENCRY is called with 6 on the name plus the date text. The result is shown
            ' in both upper and lower case.
            Dim spYMD As String = FEncry.X_ENCRY(상호 & 파라스, 6)
            MsgBox(spYMD.ToUpper & vbCrLf & vbCrLf & spYMD.ToLower, MsgBoxStyle.Information, "3분 이내에 적어 주십시오")
        End If
    End Sub

    Private Sub ctm패스워드해제윈용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm패스워드해제윈용.Click
        ' Downloads the utility before opening the password web page in the browser.
        MainUt.F윈용유틸다운로드()
        Process.Start("iexplore", "http://support.example:8081/SERVE/PASSWORDSET.asp")
    End Sub

    Private Sub ctmSMS테스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmSMS테스트.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(3112) Then

        Else
            ' Runs the utility menu entry first. If a customer is selected, it queues an SMS
            ' request for that customer.
            menuGO.MainMenuExcuter(Initial.UTILMENU(1))
            If m선택거래처코드 > 0 Then
                Dim sp거래처 As String = CStr(DBUtil.GuraeRead("", m선택거래처코드, False, False))
                Dim sp전화 As String = CStr(DBUtil.GuraeRead("", m선택거래처코드, False, False))
                Dim sp전화2 As String = CStr(DBUtil.GuraeRead("", m선택거래처코드, False, False))
                ' The connection is opened only around the CUSTJAN_DATE call and closed right
                ' after it.
                Dim conn As New OleDbConnection(config.ConnStr)
                conn.Open()
                ' The sale type comes from CUSTJAN_DATE for today with -1 and m선택거래처코드. util.TRG is
                ' then applied with config.xxPICGUM, and the result is trimmed.
                Dim sp판매형태 As String = util.TRG(MainUt.CUSTJAN_DATE(conn, util.DTOC(config.x서버시계, False, 0), -1, m선택거래처코드, 0D, 0D, False), config.xxPICGUM, "").Trim
                conn.Close()
                ' The queued array has eight items: phone, name, sale type, three blanks, customer
                ' number as text, and a second phone.
                config.xSMS메시지.Add(New String() {sp전화, sp거래처, sp판매형태, "", "", "", CStr(m선택거래처코드), sp전화2})
            End If
        End If
    End Sub

    Private Sub ctmSMS관리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmSMS관리.Click
        ' Shows the wait cursor while the SMS management window is created.
        Me.Cursor = Cursors.WaitCursor
        util.F독립폼관리(New SMSman, "", False, False)
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
