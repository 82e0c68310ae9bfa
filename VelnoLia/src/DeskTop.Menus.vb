' Implements the desk window's menu, toolbar and tray handlers. Most handlers wrap a form launch
' through util.F독립폼관리 in a wait cursor, and the toolbar buttons forward to the matching menu
' handlers. Handlers share the form's state: m선택거래처코드 is set in bt매출_Click and read by the
' password and ASP handlers, and the right-click in Fp용지_CellClick moves the active row that
' ContextMenu1_Popup and ctm송장조회_Click then read. The staff update handler runs a fixed sequence:
' download, unzip, verify, log, run the updater step, then set the exit request.
Imports System.Net

Partial Public Class DeskTop

	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns header text into a column index for Fp용지S. ctm송장조회_Click and ContextMenu1_Popup use it
    ''' to find the "송장번호" cell.
    ''' </summary>
    Dim m용지목록열 As fp유틸 '전표

    ''' <summary>
    ''' The steps run in order and each check can end the routine: download the zip, confirm it
    ''' exists, remove the old exe, unzip, check the error code, confirm the exe reappeared, log the
    ''' start, run F업데이터다운로드, then set the flags. Any exception, including a failed download, lands
    ''' in the Catch. The Catch restores the cursor and shows the message.
    ''' </summary>
    Private Sub ctm직원용업데이트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm직원용업데이트.Click
        Try

            Dim Zsavefile As String = XDIR & "직원용.exe"

            n메인폼.Cursor = Cursors.WaitCursor
            Dim WClient As New WebClient
            'WebClient에서 제공하는 함수인 DownloadFile를 사용해서 지정한 주소의 파일을 다운로드...
            WClient.DownloadFile("http://update.example/직원용.zip", XDIR & "직원용.zip")

            ' WebClient.DownloadFile throws when the download fails, so that case goes to the
            ' Catch. This check covers a call that returns but leaves no zip behind.
            If System.IO.File.Exists(XDIR & "직원용.zip") = False Then
                n메인폼.Cursor = Cursors.Arrow
                MsgBox("새로운 점 버전을 설치하기위한." & vbCrLf & "파일다운로드에 실패했습니다." & vbCrLf & "잠시후 다시 시도해주세요.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If

            ' The existing exe is deleted before extraction. The existence check after the unzip
            ' can then pass only if the archive really produced a new exe.
            If System.IO.File.Exists(Zsavefile) = True Then
                System.IO.File.Delete(Zsavefile)
            End If

            ' Every option is set before ActionDZ is assigned. ErrorCode is read right after that
            ' assignment, so the extraction itself happens on the ActionDZ line.
            CdUnZipNET1.OverwriteFlag = True
            CdUnZipNET1.MinorStatusFlag = True
            CdUnZipNET1.MessageCallbackFlag = True
            CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.SUBOPT_ALL
            CdUnZipNET1.ZIPFile = XDIR & "직원용.zip"

            CdUnZipNET1.Filespec = "*.*"
            CdUnZipNET1.Destination = XDIR & "\"
            CdUnZipNET1.RecurseFlag = False
            CdUnZipNET1.NoDirectoryItemsFlag = True
            CdUnZipNET1.NoDirectoryNamesFlag = True
            CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZA_UNZIP

            ' A nonzero ErrorCode stops the update before anything is logged or any flag is set.
            If CdUnZipNET1.ErrorCode <> 0 Then
                n메인폼.Cursor = Cursors.Arrow
                MsgBox("압축푸는 과정에서 오류다." & CdUnZipNET1.ErrorCode.ToString, MsgBoxStyle.Critical, "압축 풀음") : Exit Sub
            End If

            If System.IO.File.Exists(Zsavefile) = False Then
                n메인폼.Cursor = Cursors.Arrow
                MsgBox("압축푸는 과정에서 오류다.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "압축 풀음")
                Exit Sub
            End If

            ' The start entry carries VER_NO and VER_NO_SUB joined by a dot. It is written before
            ' the updater step, so it is recorded even if that step then fails.
            Using Mconn As New OleDb.OleDbConnection(ConnStr)
            Mconn.Open()
            '.업데이트가 시작함을 알려주자....실제 성공인지는 알수 없다.
            F작업로그기록(Mconn, "버전업데이트시작_" & VER_NO & "." & VER_NO_SUB, "시작", False, "", 0, "")
            Mconn.Close()
            End Using


            ' When F업데이터다운로드 returns False, the routine restores the cursor and leaves. F정상종료플래그
            ' and the exit request are not touched.
            If F업데이터다운로드() = False Then n메인폼.Cursor = Cursors.Arrow : Exit Sub
            '.정상 종료 되었는지 확인하는 플레그....다운로드후 정상 다운로드 되었는지 확인함.09.01.25
            F정상종료플래그(False)

            '.실제로 버전업을 하자.
            x메인종료및외부실행요청문 = "Update_"
            x종료 = True
            n메인폼.Cursor = Cursors.Arrow
        Catch ee As System.Exception
            n메인폼.Cursor = Cursors.Arrow
            MsgBox(ee.Message & "...또는.....압축해제프로그램 석세스(wzunzip.dll)파일이 설치 되어 있지않습니다.")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the staff update above, this only opens a DeskUpdater window through F독립폼관리. The wait
    ''' cursor covers only the launch.
    ''' </summary>
    Private Sub ctm버전업데이트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm버전업데이트.Click
        Dim fm As New DeskUpdater()
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(fm, "", False, False)
        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' A right-click first moves the active cell and selection to the clicked row. ctm송장조회_Click
    ''' and ContextMenu1_Popup read ActiveRowIndex, so the context menu then acts on the row under
    ''' the mouse. An empty sheet returns before any change.
    ''' </summary>
    Private Sub Fp용지_CellClick(ByVal a As Object, ByVal b As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp용지.CellClick

        Dim ROW As Integer = b.Row
        If Fp용지S.RowCount = 0 Then Exit Sub

        If b.Button = MouseButtons.Right Then
            Fp용지S.SetActiveCell(ROW, 0)
            Fp용지S.AddSelection(ROW, 0, 1, 1)
        End If
    End Sub

    Private Sub gb상품관리_MouseHover(ByVal a As Object, ByVal b As System.EventArgs) Handles tb서비스내역.MouseHover, Fp용지.MouseHover, Fp최근거래.MouseHover, gb검색.MouseHover, Fp거래처.MouseHover, Fp메신저.MouseHover, tb거래처정보.MouseHover, tb거래처다운.MouseHover, Fp품목.MouseHover

    End Sub

#Region " .볼링 "
    ''' <summary>
    ''' ShowDialog makes this window modal, so the desk waits until it closes. The windows opened
    ''' through F독립폼관리 elsewhere in this file do not block the desk.
    ''' </summary>
    Private Sub ctm볼링_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm볼링.Click
        Dim f As New Deskbowling : f.ShowDialog()
    End Sub

#End Region

#Region " 서비스내역 "
    ''' <summary>
    ''' Each key in Mbuseo gets one WEB_SERVICE lookup, and only the first matching row is used.
    ''' Blank keys and keys with no row add nothing, so the list can be shorter than the key list.
    ''' For example, "A§§B" yields at most two entries. A row whose WEBSTATE check fails still adds
    ''' an empty string.
    ''' </summary>
    Function F서비스내역(ByVal Mconn As OleDb.OleDbConnection, ByVal Mbuseo As String) As ArrayList
        '.여기서 부서별 현재 진행 상황 및 다음 서비스 일정을 하나의 스트링으로 반환한다.
        Dim RtArr As New ArrayList
        Dim Mq As String = ""

        ' The keys pass through util.STRT with "_" and "" before the split on "§". Splitting the
        ' original string would give different keys.
        Mbuseo = util.STRT(Mbuseo, "_", "")
        Dim Marr() As String = Split(Mbuseo, "§")
        Dim Mrs As DataTable

        For Mi As Integer = 0 To Marr.Length - 1
            If Marr(Mi).Trim = "" Then
                Mrs = New DataTable
            Else
                Mq = "SELECT * FROM WEB_SERVICE WHERE CUSTKEY=?"
                Dim Mad As New OleDb.OleDbDataAdapter(Mq, Mconn)
                Mad.SelectCommand.Parameters.AddWithValue("@CUSTKEY", Marr(Mi).Trim)
                Mrs = New DataTable
                Mad.Fill(Mrs)
            End If

            Dim Mtmp As String = ""
            ' Mtmp starts empty for every key. A matching row therefore always adds an entry, even
            ' when the WEBSTATE condition below skips the summary.
            If Mrs.Rows.Count > 0 Then
                Dim r As DataRow = Mrs.Rows(0)
                ' The summary is built only when util.drAT returns 0 for the row's WEBSTATE. It
                ' joins worker, name and service person in brackets, then the job count, the
                ' last-work state, the memo and both tag fields, each followed by a space.
                If util.drAT("WEBSTATE", util.NullToStr(r.Item("WEBSTATE")), False) = 0 Then
                    Mtmp = ("[") & util.NullToStr(r.Item("WEBWORKER")) & "-"
                    Mtmp = Mtmp & util.NullToStr(r.Item("JPNAME")) & "-"
                    Mtmp = Mtmp & util.NullToStr(r.Item("SERVICEMAN")) & "]"
                    Mtmp = Mtmp & util.TRA(util.NullToNum(r.Item("JOBSU")), "(00건)", "( 건)", -1, -1).Trim & " " '(0건)
                    Mtmp = Mtmp & util.TRA(util.NullToNum(r.Item("LASTWORK")), "-전산종료", "-전산접속", -1, -1).Trim & " " '.혹시 전산에서 직접 접속해서 업무완료후 그 내용이 입력되어 있다면.새로고침하면 직원이 본내용이 반환을 안하므로 새로고침시 업데이트 해준다.
                    Mtmp = Mtmp & util.NullToStr(r.Item("SVMEMO")) & " " '.서비스약속 메시지(일반 메모는 JPMEMO에 기입함.)
                    Mtmp = Mtmp & util.NullToStr(r.Item("SERVICE1")) & " " '.꼬리표 설명
                    Mtmp = Mtmp & util.NullToStr(r.Item("SERVICE2")) & " " '.꼬리표 설명
                    Dim Md As String = util.NullToStr(r.Item("SDATE2")) '.서비스 처리 예정시간
                    ' SDATE2 is compared to DTOC4 text as plain strings, so the order only holds
                    ' when both use the same format. A date before today shows a Critical box, and
                    ' one within the next 10 days shows an Information box. A later date shows no
                    ' box, and every case adds the summary to the list.
                    If Md < util.DTOC4(x서버시계, False) Then
                        Mtmp = Mtmp & ("-접속월:")
                        MsgBox(Mtmp, MsgBoxStyle.Critical, "꼬리행정보")
                    ElseIf Md <= util.DTOC4(x서버시계.AddDays(10), False) Then
                        Mtmp = Mtmp & ("-이용월:")
                        MsgBox(Mtmp, MsgBoxStyle.Information, "꼬리행정보")
                    Else
                        Mtmp = Mtmp & ("-이용월:")
                    End If
                End If

                RtArr.Add(Mtmp)
                r = Nothing
            End If

        Next
        Return RtArr
    End Function

    ''' <summary>
    ''' Switching the box to the Hangul IME on focus means typing in it starts in Korean input
    ''' without a manual toggle.
    ''' </summary>
    Private Sub tb서비스내역_GotFocus(ByVal a As Object, ByVal b As System.EventArgs) Handles tb서비스내역.GotFocus
        tb서비스내역.ImeMode = Windows.Forms.ImeMode.Hangul
    End Sub
#End Region

    Private Sub ctmPDA테스트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctmPDA테스트.Click


    End Sub

    ''' <summary>
    ''' File.Delete raises no error when the file is absent, so the confirmation message appears
    ''' whether or not a file was removed.
    ''' </summary>
    Private Sub ctm윈유틸다운로드_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm윈유틸다운로드.Click
        System.IO.File.Delete(XDIR & "SCHDLLTEST.dll")

        MsgBox("삭제 됐습니다")
    End Sub

    Private Sub ctmKTPC폰서비스_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctmKTPC폰서비스.Click

    End Sub



    ''' <summary>
    ''' The constructor receives the customer code currently held in m선택거래처코드, as last set by
    ''' bt매출_Click or elsewhere on the form.
    ''' </summary>
    Private Sub ctm공급받는자패스워드_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm공급받는자패스워드.Click
        Cursor = Cursors.WaitCursor
        Dim a공급받는자패스워드 As New eTaxBuy(Me.m선택거래처코드)
        util.F독립폼관리(a공급받는자패스워드, "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm소프트키인증ASP임대_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm소프트키인증ASP임대.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New DeskAspPermit(m선택거래처코드), "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctmGraphTest_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctmGraphTest.Click
    End Sub


    Private Sub ctm인터넷팩스_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm인터넷팩스.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New FaxCount(), "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The dialog opens prefilled with the name from lb선택거래처 after F순상호, and with xMAC복사(2) only
    ''' when it trims to exactly 12 characters.
    ''' </summary>
    Private Sub ctm닷넷등록정보검색일치_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm닷넷등록정보검색일치.Click
        Dim f등록정보 As New DeskDemoDown()
        f등록정보.vip상호명 = F순상호(Me.lb선택거래처.Text)
        If xMAC복사(2).Trim.Length = 12 Then
            f등록정보.vip맥주소 = xMAC복사(2).Trim
        End If
        f등록정보.ShowDialog()
        ' A vipAutokey above 0 means the dialog returned a record. That CUSTOMERENO row then gets
        ' JPREGINFO_END2 set to the selected customer code. On failure Merr is shown and the grid
        ' is not refreshed. On success Fp거래처_Activate reloads it.
        If f등록정보.vipAutokey > 0 Then
            Dim Merr As String = ""
            Dim ii As Boolean = UtilWebService.NoneQryHome("UPDATE CUSTOMERENO SET JPREGINFO_END2=" & Me.m선택거래처코드 & " WHERE AUTOKEY=" & f등록정보.vipAutokey, Merr)
            If ii = False Then MsgBox(Merr, MsgBoxStyle.Critical, "") : Exit Sub

            Fp거래처_Activate(Nothing)
        End If
    End Sub

    Private Sub ctm이지팩스수신서비스_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm이지팩스수신서비스.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New EasyFax(), "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm인증서데몬_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm인증서데몬.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New DeskDemonRSA(), "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' These toolbar buttons forward their arguments to the matching menu handler, so changing a
    ''' menu action also changes its button.
    ''' </summary>
    Private Sub bt용지승인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt용지승인.Click
        mn기기지원서_Click(a, b)
    End Sub

    Private Sub btVIP특수_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btVIP특수.Click
        ctm특수업종승인_Click(a, b)
    End Sub

    Private Sub btLAN승인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btLAN승인.Click
        mn랜승인_Click(a, b)
    End Sub

    Private Sub btASP승인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btASP승인.Click
        ctm소프트키인증ASP임대_Click(a, b)
    End Sub

    Private Sub bt임시승인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt임시승인.Click
        mn임시사용승인_Click(a, b)
    End Sub

    Private Sub bt전표찾기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전표찾기.Click
        ctm전표찾기_Click(a, b)
    End Sub

    ''' <summary>
    ''' Unlike bt전표찾기, this button calls 전표찾기 directly with True and skips ctm전표찾기_Click.
    ''' </summary>
    Private Sub btMY전표_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btMY전표.Click
        전표찾기(True)
    End Sub

    Private Sub bt공급받는자패스워드_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt공급받는자패스워드.Click
        ctm공급받는자패스워드_Click(a, b)
    End Sub

    Private Sub btDB호스팅_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btDB호스팅.Click
        ctmDB호스팅_Click(a, b)
    End Sub

    Private Sub bt직원게시판_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt직원게시판.Click
        ctm직원게시판_Click(a, b)
    End Sub

    Private Sub ctmeTax관리_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctmeTax관리.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New eTaxMan, "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt맥추가_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt맥추가.Click
        ctmMAC추가_Click(a, b)
    End Sub

    Private Sub ctm공지문자일괄발송_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm공지문자일괄발송.Click
        MsgBox("이거 빨리개발하자..지훈이가 기다려.")
    End Sub

    ''' <summary>
    ''' Show, not ShowDialog, opens the help window alongside the desk. The address is set on f.url
    ''' before the window appears.
    ''' </summary>
    Private Sub ctm모바일웹_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm모바일웹.Click
        Dim f As New QNAhelp()
        f.url = "http://mobile.example/mobile/m.aspx?ID=user01&SUBMODE=1"
        f.Show()
    End Sub

    Private Sub ctmWEBID_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctmWEBID.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New WEBID(), "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctmWEB접속상태_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctmWEB접속상태.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New WebUserCount(), "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm사용자정보_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm사용자정보.Click
        Cursor = Cursors.WaitCursor
        util.F독립폼관리(New DeskDemoDown, "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reverses what FormClosing does on close, which is to hide the form and show the tray icon.
    ''' Clicking the icon shows the form again, restores it to Normal, puts it back in the taskbar
    ''' and brings it to the front.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles NotifyIcon1.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Me.Activate()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' The customer number is taken from the "번호" cell of the active row of Fp거래처S into the shared
    ''' m선택거래처코드. An existing TIOSHEET window found by F폼존재 is reused. Otherwise a new one is built
    ''' with mode 3 and that code.
    ''' </summary>
    Private Sub bt매출_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt매출.Click
        If Fp거래처S.RowCount = 0 Then Exit Sub
        Dim f As Form
        Dim ROW As Integer = Fp거래처S.ActiveRowIndex
        m선택거래처코드 = CInt(Fp거래처S.Cells(ROW, m거래처열.pos("번호", True, True)).Value)
        f = menuGO.F폼존재("TIOSHEET", "[" & ILUTIL.aComKind원본(2) & "]")
        If f Is Nothing Then
            f = New TIOSHEET(3, m선택거래처코드)
        End If
        ' When the "화면설정/독립창" setting reads 0, the sheet becomes an MDI child of n메인폼. Any other
        ' value leaves it a free-standing window.
        If util.cfg숫자("화면설정", "독립창", "") = 0 Then
            f.MdiParent = n메인폼
        End If
        f.Show()
        f.WindowState = FormWindowState.Normal
        f.Focus()
    End Sub

    ''' <summary>
    ''' Puts the configured "웹서비스/시간" value and three clock readings in one message, so the local,
    ''' web service and SQL server times can be compared: "설정시간:… 로컬:… 웹서비스:… SQL서버:…".
    ''' </summary>
    Private Sub ctm웹서비스테스트_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm웹서비스테스트.Click
        Dim Mstr As String
        Mstr = "설정시간:" & CStr(util.cfg숫자("웹서비스", "시간", "")) & " 로컬:" & CStr(UtilWebService.GetDate(True)) & " 웹서비스:" & CStr(UtilWebService.WebGetDate()) & " SQL서버:" & CStr(UtilWebService.SqlGetDate())
        MsgBox(Mstr)
    End Sub

    ''' <summary>
    ''' The invoice number from the active row is escaped with Uri.EscapeDataString. For example,
    ''' "12 34" becomes "sCourse=0&amp;sNumber=12%2034". A blank number or an empty sheet exits
    ''' before anything is started.
    ''' </summary>
    Private Sub ctm송장조회_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm송장조회.Click
        Dim ROW As Integer = Fp용지S.ActiveRowIndex
        If Fp용지S.RowCount = 0 Then Exit Sub
        Dim Mstr As String
        Mstr = Fp용지S.Cells(ROW, m용지목록열.pos("송장번호", True, True)).Text
        If Mstr.Trim = "" Then Exit Sub
        Dim Mkey As String
        Mkey = "sCourse=0" & "&" & _
        "sNumber=" & Uri.EscapeDataString(Mstr)
        Process.Start("iexplore.exe", Mkey)
    End Sub

    ''' <summary>
    ''' Enables 송장조회 only when the active row has a non-blank invoice number. With no rows it exits
    ''' early, and the item keeps whatever Enabled state it had before.
    ''' </summary>
    Private Sub ContextMenu1_Popup(ByVal a As Object, ByVal b As System.EventArgs) Handles ContextMenu1.Popup
        Dim ROW As Integer = Fp용지S.ActiveRowIndex

        If Fp용지S.RowCount = 0 Then Exit Sub
        Dim Mstr As String
        Mstr = Fp용지S.Cells(ROW, m용지목록열.pos("송장번호", True, True)).Text
        If Mstr.Trim = "" Then
            ctm송장조회.Enabled = False
        Else
            ctm송장조회.Enabled = True
        End If
    End Sub

    Private Sub ctm백업HomePage_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm백업HomePage.Click
        util.F독립폼관리(New BackUpHomePage, "", False, False)
    End Sub

    Private Sub ctmASP_log_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctmASP_log.Click
        util.F독립폼관리(New ASP_log, "", False, False)
    End Sub
    ''' <summary>
    ''' F최근거래 is called with 0 and empty strings. Fp최근거래S is then also set to zero rows, so that
    ''' sheet ends up empty whatever F최근거래 does. Focus returns to the search box.
    ''' </summary>
    Private Sub bt고객초기화_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt고객초기화.Click
        tb거래처검색.Text = ""
        tb거래처정보.Text = ""
        tb거래처다운.Text = ""
        F최근거래(0, "", "")
        Fp최근거래S.RowCount = 0
        Fp메신저S.RowCount = 0
        Fp용지S.RowCount = 0
        tb거래처검색.Focus()

    End Sub

    ''' <summary>
    ''' Forwards to the same handler as the "최근내역변경" menu item.
    ''' </summary>
    Private Sub bt전표수정_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt전표수정.Click
        ctm최근내역변경_Click(a, b)
    End Sub
End Class
