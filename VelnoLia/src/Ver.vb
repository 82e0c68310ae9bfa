' Windows form that compares the installed version with the newest one recorded on the home
' server, and can unpack a new program build or roll back to a saved one. F새버전 reads the version,
' minor number and check period from the server into shared fields that Load, MAIN업데이트체크 and the
' click handlers read afterwards. The update and rollback buttons set 긴급 and start a thread on
' uni2007다운로드, which posts itself back to the UI thread. There it clears the old executable,
' obtains VelnoLia_down.txt, extracts it as a zip archive, records the work, writes timestamp
' files and asks the main form to exit and run VelnoLia.exe. The update.end stamp written at the
' end of that path is what MAIN업데이트체크 reads to decide whether too many days have passed since the
' last update.
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading

Public Class Ver
    ''' <summary>
    ''' Filled by F새버전 from the num column of the matching server row; Load then overwrites it with
    ''' F새버전's return value, which after a failure is a message rather than a version.
    ''' </summary>
    Public p새버전 As String = ""
    ''' <summary>
    ''' Minor number taken from the server row that matches the list filter; 0 after a failed read,
    ''' which F새버전 treats as missing information.
    ''' </summary>
    Public p마이너버전 As Integer

    ' 큰 패치는 이 일수를 넘어설때쯤에 유도를 위한 변수
    Public p업데이트주기 As Integer
    ''' <summary>
    ''' Worker started by the update and rollback buttons; both closing handlers abort it if it was
    ''' ever created.
    ''' </summary>
    Dim o업데이트Thread As Thread
    Dim o새버전 As k_FTP
    ''' <summary>
    ''' Stays False until Load finishes, so selection changes caused by binding the list and
    ''' restoring the saved index are not written back to the settings.
    ''' </summary>
    Dim 자동체크중 As Boolean = False
    Dim cmd As OleDbCommand
    Dim dr As OleDbDataReader
    ''' <summary>
    ''' True selects rollback mode in uni2007다운로드: the saved download is copied to
    ''' LormeLiaSource.exe and nothing is fetched from the web.
    ''' </summary>
    Dim 긴급 As Boolean
    Dim 화면초기화 As Boolean
    ''' <summary>
    ''' Both this handler and Ver_Closing abort the worker, so either closing path stops it.
    ''' </summary>
    Private Sub Ver_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not o업데이트Thread Is Nothing Then
            Me.o업데이트Thread.Abort()
        End If
    End Sub


    ''' <summary>
    ''' Sets up the form from one server read; F새버전 runs in manual mode here, so the main-parameter
    ''' check that can withhold the version is skipped.
    ''' </summary>
    Private Sub Ver_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MainUt.F업데이터다운로드()
        ' KeyPreview lets Ver_KeyUp see Escape even while a child control has focus.
        Me.KeyPreview = True
        ' Binding the list raises SelectedIndexChanged, which is ignored because 자동체크중 is still
        ' False.
        cb업데이트.DataSource = {"모두 체크", "응급 체크", "일반 체크"}


        pb시디.Visible = False
        lb다운로드중.Visible = False
        ' F새버전 sets p새버전 itself, but the returned string replaces it here, so any failure text
        ' takes the Else branch below.
        p새버전 = F새버전(1, 0, 1)

        ' Up to date only when the version strings match and the server minor is not above the
        ' local one; e.g. server "3.2" with minor 4 against local "3.2" with sub 5 disables the
        ' button.
        If p새버전 = config.VER_NO And p마이너버전 <= config.VER_NO_SUB Then
            bt업데이트.Enabled = False

            lb다운로드중.Visible = True
            lb다운로드중.Text = "현재 최신 버전입니다"

        Else
            bt업데이트.Enabled = True
        End If

        ' Rollback is offered only when ver_back.sql is present in config.XDIR.
        bt직전버전되돌리기.Visible = File.Exists(config.XDIR & "ver_back.sql")


        lb현재버전.Text = config.VER_NO & "(" & config.VER_NO_SUB
        ' Labels use the same "version(minor" shape that F새버전 returns, without a closing
        ' parenthesis.
        lb새버전.Text = p새버전 & "(" & p마이너버전

        tb새버전입력.Text = p새버전

        ''       업데이트 방법
        ''     지원팀은      새버전을 직접 입력    버전 업 이력 기록
        If config.xJIGWON = "홍길동" Or config.xJIGWON = "김철수" Then
            tb새버전입력.Visible = True
            tb버전업내용.ReadOnly = False

        Else

            tb새버전입력.Visible = False
            tb버전업내용.ReadOnly = True

        End If


        ' The saved index is applied only when it is below the item count; otherwise the first
        ' entry chosen by the binding stays.
        Dim i As Integer = util.cfg숫자("Updater", "인덱스", "")

        If i < cb업데이트.Items.Count Then
            cb업데이트.SelectedIndex = i
        End If


        자동체크중 = True

    End Sub

    ''' <summary>
    ''' Logs the run with the version and minor text, then starts the normal, non-rollback path on a
    ''' worker thread.
    ''' </summary>
    Private Sub bt업데이트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt업데이트.Click


        Initial.F사용자등록(F새버전(0, 1, 1) & " 업데이트 실행", "업데이트")



        긴급 = False

        ' uni2007다운로드 posts itself back to the UI thread with BeginInvoke, so this thread ends at
        ' once and the download work runs on the UI thread.
        o업데이트Thread = New Thread(AddressOf uni2007다운로드)
        o업데이트Thread.Start()
    End Sub

    ''' <summary>
    ''' Returns True when an update should be pushed: either the saved last-update date is older
    ''' than p업데이트주기 days or the server version sorts above config.VER_NO; a server exception makes
    ''' it False.
    ''' </summary>
    Public Function MAIN업데이트체크() As Boolean

        Try
            ' Calls F새버전 with detail display off; it fills p새버전 and p업데이트주기, which are used
            ' further down.
            If F새버전(0) = "" Then MAIN업데이트체크 = False : Exit Function

        Catch ex As Exception

            util.F에러리포트("서버에 적용된 개발자 게시판 난을 다시 확인해 주시길 바랍니다. : " & ex.Message, "Server", False)

            Return False

        End Try

        Dim s마지막업데이트 As String = ""

        ' A missing or unreadable update.end leaves the string empty, which is treated as a first
        ' run.
        Try

            Dim fs As New FileStream(config.XDIR & "update.end", FileMode.Open)
            Dim r As New StreamReader(fs)

            s마지막업데이트 = r.ReadLine

            r.Close()
        Catch ex As Exception

        End Try

        '마지막 업데이터 파일 체크 다운로드 
        If s마지막업데이트 = "" Then

            '처음 실행이면 현재시간을 기록한다.
            Try

                ' On a first run only 마지막다운로드.txt gets the server time; update.end stays absent
                ' until a finished download writes it, so the day check below is skipped until
                ' then.
                Dim fs As New FileStream(config.XDIR & "마지막다운로드.txt", FileMode.Create)
                Dim sw As New StreamWriter(fs)


                sw.WriteLine(Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss"))

                sw.Close()

            Catch ex As Exception

            End Try

        End If

        '첫 다운로드나 마지막 체크 시간
        If s마지막업데이트.Trim.Length = 19 Then
            ' The length test matches the 19-character "yyyy-MM-dd HH:mm:ss" stamp written by
            ' uni2007다운로드, and its first 10 characters are the date compared with today; with
            ' p업데이트주기 of 7 and a difference of 9 days, the check reports and returns True.
            Dim 마지막체크중업데이트 As Integer = util.F날짜차이(util.drLEFT(s마지막업데이트, 10), util.DTOC4(Today, False))
            If p업데이트주기 > 0 Then
                If 마지막체크중업데이트 > p업데이트주기 Then
                    util.F에러리포트(p업데이트주기 & "일간 1일 혹은 2일 업데이트가 진행되지 않았습니다. " & 마지막체크중업데이트 & "일 차이 : " & s마지막업데이트, "업데이트", False)

                    Return True

                End If

            End If
        End If

        ' 서버의 버전이 로컬보다 높으면 업데이트가 필요함
        If p새버전 > config.VER_NO Then

            ' Reached when the server string sorts after the local one; the comparison is textual,
            ' character by character, not numeric.
            Return True

        End If

        Return False


    End Function

    ''' <summary>
    ''' Reads the version rows from the home server newest date first, picks the period, version and
    ''' minor values out with row filters, and returns either the version text or a readable
    ''' message. Callers tell the two apart by comparing with config.VER_NO or the empty string. The
    ''' Boolean defaults of 1 mean True.
    ''' </summary>
    Public Function F새버전(Optional ByVal is버전상세보기 As Boolean = 1, Optional ByVal is마이너버전보기 As Boolean = False, Optional ByVal is수동업데이트 As Boolean = False) As String
        Dim 메인파라메타 As String = "G"

        ' Cleared first so a failed or partial read never leaves values from an earlier call.
        p새버전 = ""
        p마이너버전 = 0

        ' Without a host or network the button is disabled and a message returned before any
        ' query.
        If Not config.is호스트OK OrElse util.IsNetworkConnected = False Then
            bt업데이트.Enabled = False
            Return "서버 접속이 되지 않았습니다.!!"
        End If


        Try

            '인터넷 체크
            Dim 버전dt As DataTable = UtilWebService.QryHome("select * From 새버전 order by 날짜 desc", True)

            If 버전dt.Rows.Count = 0 Then

                Return "서버에서 총괄 개발자의 버전 셋팅이 누락되었습니다."

            End If

            ' Each RowFilter narrows DefaultView, and .Item(0) is the newest matching row because
            ' of the order by 날짜 desc.
            With 버전dt.DefaultView

                .RowFilter = "이름='주기'"
                If .Count > 0 Then p업데이트주기 = .Item(0).Item("count")


                ' The version number comes from the row whose memo equals this fixed text.
                .RowFilter = "메모='안냐세여?'"

                If .Count > 0 Then p새버전 = .Item(0).Item("num")


                '서브버전
                .RowFilter = "list ='A'"
                If .Count > 0 Then p마이너버전 = .Item(0).Item("list")

                ' Clearing the filter makes .Item(0) the newest row overall for the check below.
                .RowFilter = ""

                '파라메타를 넣어 주어야 함.
                메인파라메타 = util.drLEFT(config.cMainParameter, 1).ToUpper

                ' In automatic mode, when util.drAT returns 0 for the first letter of
                ' config.cMainParameter against that row's s문자, the version is withheld and a
                ' message returned; manual calls skip this.
                If Not is수동업데이트 AndAlso .Count > 0 AndAlso util.drAT(메인파라메타, .Item(0).Item("s문자"), False) = 0 Then

                    Return "홈 페이지 변가"

                End If

            End With

            If is버전상세보기 Then
                tb버전업내용.Text = p새버전 & "(" & p마이너버전 & ")이 사용가능합니다."
            End If


        Catch ex As Exception

            ' Any query or conversion error disables the button and returns a message instead of
            ' throwing.
            bt업데이트.Enabled = False
            Return "서버 접속 불가"

        End Try

      
        ' A minor number of 0 counts as missing even when a version string was found.
        If p새버전 = "" OrElse p마이너버전 = 0 Then
            Return "서버에 업데이트 정보가 제대로 오지 않았습니다."

        Else
            If is마이너버전보기 Then
                ' For version "3.2" with minor 5 this gives "3.2(5".
                Return p새버전 & "(" & p마이너버전
            Else
                Return p새버전
            End If

        End If


    End Function

    ''' <summary>
    ''' Writes a version-up history row to 새버전_h on the home server; every error is swallowed, so an
    ''' update never stops here.
    ''' </summary>
    Private Sub 이력저장()
        If config.is호스트OK = False Then Exit Sub
        If util.IsNetworkConnected = False Then Exit Sub

        Try

            ' The first statement runs through QryHome, whose returned rows decide which second
            ' statement is built.
            Dim 전문 As String = "insert into 새버전_h ( b아이디,w수정일 ,num번호,v버전대입력,메모입력) select s조직 + s아이디 as b아이디, date() as id,'" & p새버전 & "' as num,count+1 as count,list+'벌 버전 업' as memo  from users"

            Dim 내용rs As DataTable = UtilWebService.QryHome(전문, True)


            ' With rows, the history count is the first row's count plus one; without rows, only
            ' the date and version are written.
            If 내용rs.Rows.Count > 0 Then

                Dim nVersion As Integer = 내용rs.Rows(0).Item("count")

                전문 = "insert into 새버전_h ( b아이디,w수정일 ,num번호,v버전대입력,메모입력) values('', date(),''," & CInt(nVersion + 1) & ", '" & p새버전 & " 버전 업' )"

            Else

                전문 = "insert into 새버전_h ( b아이디,w수정일 ,num번호로 ) values('', date(),'" & p새버전 & "' )"

            End If

            ' The outcome and affected count from NoneQryHome are not checked.
            Dim 결과 As Boolean
            Dim nCount As String = ""

            결과 = UtilWebService.NoneQryHome(전문, nCount)


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs the update or rollback: clears the old executable, obtains VelnoLia_down.txt, unpacks
    ''' it into config.XDIR, records the work and timestamps, then requests exit and start of the
    ''' new VelnoLia.exe. Each failure restores the progress controls and button and exits without
    ''' closing the form.
    ''' </summary>
    Public Sub uni2007다운로드()
        ' Called from the worker thread, it re-posts itself and returns, so every step below
        ' touches controls on the UI thread.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New MethodInvoker(AddressOf uni2007다운로드))
            Exit Sub
        End If
        '========================================================================

        Dim 설치경로 As String
        ' work labels error boxes and the work log with one word for normal runs and another for
        ' rollback.
        Dim work As String = "체크"
        If 긴급 Then work = "다운로드"
        설치경로 = config.XDIR & "VelnoLia.exe"

        bt업데이트.Enabled = False
        pb시디.Visible = True
        lb다운로드중.Visible = True

        Try

            ' Errors in these copies and deletes are ignored; the existence test below catches a
            ' delete that failed.
            If Not 긴급 AndAlso File.Exists(config.XDIR & "VelnoLia_다운로드.exe") Then
                File.Copy(config.XDIR & "VelnoLia_다운로드.exe", config.XDIR & "VelnoLia.exe", True)
            End If

            ' 환경 설정파일이 있으면 그것을 추적 다운로드함..

            If File.Exists(config.XDIR & "환경설정.xsys") Then File.Delete(config.XDIR & "환경설정.xsys")
            ' Deleting VelnoLia.exe lets the later File.Exists(설치경로) prove that the archive
            ' supplied a fresh copy.
            If File.Exists(설치경로) Then File.Delete(설치경로)
        Catch oEx As Exception
        End Try

        ' If either file survived the delete, the run stops here before the cursor changes.
        If File.Exists(config.XDIR & "환경설정.Xsys") OrElse File.Exists(설치경로) Then
            pb시디.Visible = False
            lb다운로드중.Visible = False
            bt업데이트.Enabled = True
            MsgBox("모듈 다운로드 오류로 갱신이 불가능합니다.", MsgBoxStyle.Critical, work & "에러!")
            Exit Sub
        End If
        config.n메인폼.Cursor = Cursors.WaitCursor

        ' Rollback fetches nothing; it relies on a VelnoLia_down.txt left by an earlier download.
        If 긴급 Then

            ' 소스가 최신버전이 아니더라도 되돌아 갈수 있도록....

            Try

                File.Copy(config.XDIR & "VelnoLia_다운로드.exe", config.XDIR & "LormeLiaSource.exe", True)

            Catch oerror As Exception

            End Try

        Else


        Try
            Dim webup As New System.Net.WebClient

            ' Server setting 0 deletes and re-downloads VelnoLia_down.txt and fetches dll리스트.txt
            ' once; other values download a .cab to septian.cab and leave VelnoLia_down.txt as it
            ' was.
            If util.cfg숫자("Updater", "서버", "") = 0 Then
                File.Delete(config.XDIR & "VelnoLia_down.txt")

                webup.DownloadFile("http://update.example/VelnoLia.txt", config.XDIR & "VelnoLia_down.txt")

                If Not File.Exists(config.XDIR & "dll리스트.txt") Then

                    webup.DownloadFile("http://update.example/dll리스트.txt", config.XDIR & "dll리스트.txt")

                End If

            Else

                webup.DownloadFile("http://update.example/LormeLia.cab", config.XDIR & "septian.cab")
            End If


            pb시디.Visible = False
            lb다운로드중.Visible = False
            bt업데이트.Enabled = True


            Catch
            End Try
        End If

        ' Whatever path was taken, extraction needs VelnoLia_down.txt; download errors above were
        ' swallowed, so this check decides whether to go on.
        If Not File.Exists(config.XDIR & "VelnoLia_down.txt") Then
            config.n메인폼.Cursor = Cursors.Arrow
            pb시디.Visible = False
            lb다운로드중.Visible = False
            bt업데이트.Enabled = True
            MsgBox("이 도중에 오류로 갱신이 불가능합니다.", MsgBoxStyle.Critical, "에러!")
            Exit Sub
        End If

        Try


            화면초기화 = False

            ' VelnoLia_down.txt is opened as a zip archive and its top-level entries are written
            ' into config.XDIR, overwriting existing files.
            CdUnZipNET1.OverwriteFlag = True

            ' you want to be notified 
            ' of any error message via the 
            ' EventLogError event
            CdUnZipNET1.MinorStatusFlag = True

            ' you need to set MessageCallbackFlag to receive 
            ' EventLogError messages
            CdUnZipNET1.MessageCallbackFlag = True

            ' all zip items will have the path in its name
            CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.unzipsuboptNoAbsolutePath

            ' set source zip filename
            CdUnZipNET1.ZIPFile = config.XDIR & "VelnoLia_down.txt"


            ' set what zip items you want to unzip
            CdUnZipNET1.Filespec = "*.*"

            ' set destination folder
            CdUnZipNET1.Destination = config.XDIR

            ' see if recurse is on
            ' will only unzip material on top folder
            CdUnZipNET1.RecurseFlag = False
            ' set no directory listing flag so none
            ' of the empty directory are created
            CdUnZipNET1.NoDirectoryItemsFlag = True

            ' set no directory listing flag so none
            ' of the empty directory names are created
            CdUnZipNET1.NoDirectoryNamesFlag = True

            ' set action to perform in DZ Class
            ' duzUnZIPFile = DActions.UNZIP which will 
            ' check the filespec property to unzip 
            ' only those zip items you have selected 
            CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.duzUnZIPFile


            ' check errorcode to see if action completed or failed
            If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.unzipNoError Then

                config.n메인폼.Cursor = Cursors.Arrow
                pb시디.Visible = False
                lb다운로드중.Visible = False
                bt업데이트.Enabled = True
                MsgBox(work & "이 도중에 오류로 갱신이 불가능합니다." & CdUnZipNET1.ErrorCode.ToString, MsgBoxStyle.Critical, "에러!")
                Exit Sub
            End If

            ' Because VelnoLia.exe was deleted earlier, its presence now proves the archive
            ' contained it.
            If Not File.Exists(설치경로) Then
                config.n메인폼.Cursor = Cursors.Arrow
                pb시디.Visible = False
                lb다운로드중.Visible = False
                bt업데이트.Enabled = True
                MsgBox(work & "이 도중에 오류로 갱신이 불가능합니다.", MsgBoxStyle.Critical, "에러!")
                Exit Sub
            End If


            Dim fs As FileStream
            Dim sw As StreamWriter

            ' The work log goes to the local database only when config.x스마트서버 is False.
            If Not config.x스마트서버 Then
                Dim conn작업로그 As OleDbConnection = New OleDbConnection(config.ConnStr)
                conn작업로그.Open()

                MainUt.F작업로그기록(conn작업로그, "Ver " & config.VER_NO & "." & config.VER_NO_SUB, work, False, "", 0, "")

                conn작업로그.Close()
            End If

            이력저장()


            ' A False result stops before the timestamp files are written, so MAIN업데이트체크 keeps
            ' seeing the previous date.
            If MainUt.F업데이터다운로드() = False Then
                config.n메인폼.Cursor = Cursors.Arrow
                pb시디.Visible = False
                lb다운로드중.Visible = False
                bt업데이트.Enabled = True

                Exit Sub
            End If

            ' update.end and 마지막다운로드.txt get the same server-clock stamp; update.end is the one
            ' MAIN업데이트체크 reads back.
            fs = New FileStream(config.XDIR & "update.end", FileMode.Create)
            sw = New StreamWriter(fs)


            sw.WriteLine(Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss"))

            sw.Close()


            fs = New FileStream(config.XDIR & "마지막다운로드.txt", FileMode.Create)
            sw = New StreamWriter(fs)


            sw.WriteLine(Format(config.x서버시계, "yyyy-MM-dd HH:mm:ss"))

            sw.Close()


            ' Flag 1 when no user ID is set, 0 otherwise.
            If config.xID = "" Then
                MainUt.F정상종료플래그(1)
            Else
                MainUt.F정상종료플래그(0)
            End If

            ' 아래는 항상 마지막에 위치해야 함...

            config.x메인종료및외부실행요청문 = "VelnoLia.exe"
            ' Set only after every step that can stop the run has passed.
            config.x종료 = 1

            config.n메인폼.Cursor = Cursors.Arrow

        Catch orror As Exception
            ' Any exception shows its full text; the form still closes below.
            config.n메인폼.Cursor = Cursors.Arrow
            pb시디.Visible = False
            lb다운로드중.Visible = False
            bt업데이트.Enabled = True

            MsgBox(orror.ToString, MsgBoxStyle.Critical, work & "에러!")
        End Try

        pb시디.Visible = False
        lb다운로드중.Visible = False

        bt업데이트.Enabled = True
        ' Reached after success or a caught exception; the early Exit Sub paths keep the form open
        ' for another try.
        Me.Close()

    End Sub

    Private Sub Ver_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not o업데이트Thread Is Nothing Then
            Me.o업데이트Thread.Abort()
        End If
    End Sub

    ''' <summary>
    ''' Saves the chosen check mode only for changes made after Load has finished.
    ''' </summary>
    Private Sub cb업데이트_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb업데이트.SelectedIndexChanged
        If Not 자동체크중 Then Exit Sub

        util.cfg("인덱스", CStr(cb업데이트.SelectedIndex))

    End Sub

    Private Sub bt갱신내용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt갱신내용.Click

        ' Same two-value check as Load; anyone else gets no response.
        If config.xJIGWON <> "홍길동" And config.xJIGWON <> "김철수" Then Exit Sub

        Try

            Dim conn As OleDbConnection = New OleDbConnection( _
            config.HostConnStr)

            conn.Open()

            ' One command object is reused for three statements with Parameters cleared between
            ' them; OLE DB binds ? markers by position, so the AddWithValue order must match the
            ' markers.
            cmd = conn.CreateCommand()
            cmd.CommandText = "INSERT INTO 새버전 " & _
                                          "(import_Key,num, memo) " & _
                                   "VALUES('지원', ?, '')"
            cmd.Parameters.AddWithValue("@num", tb새버전입력.Text)

            cmd.ExecuteNonQuery()

            ' 마이너 버전업
            cmd.Parameters.Clear()
            ' The minor part stored with the new version is the local config.VER_NO_SUB.
            cmd.CommandText = "update 새버전 set list = '" & config.VER_NO_SUB & "' where import_Key = '지원' and num = ?"
            cmd.Parameters.AddWithValue("@num", tb새버전입력.Text)
            cmd.ExecuteNonQuery()

            cmd.Parameters.Clear()
            cmd.CommandText = "update 새버전 set memo = ? where import_Key = '지원' and num = ?"
            ' Notes are cut to 255 characters before storing.
            cmd.Parameters.AddWithValue("@memo", util.drLEFT(tb버전업내용.Text, 255))
            cmd.Parameters.AddWithValue("@num", tb새버전입력.Text)
            cmd.ExecuteNonQuery()

            conn.Close()

        Catch orror As Exception
            MsgBox(orror.Message)
        End Try

        ' Re-reads in manual mode so the label shows what the server now holds, or a message.
        lb새버전.Text = F새버전(1, 0, 1)

    End Sub


    '사이트 클릭 이벤트

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim 인터넷창 As New InterNet
        인터넷창.WORK = "http://util.example"
        인터넷창.Show()
    End Sub

   
    ''' <summary>
    ''' Escape is marked handled and closes the form.
    ''' </summary>
    Private Sub Ver_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode

           
            Case Keys.Escape
                e.Handled = True
                Me.Close()

        End Select

    End Sub

    Private Sub bt긴급_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt긴급.Click

        System.Diagnostics.Process.Start("explorer.exe", "https://drive.google.com/file/d/FILE_ID/view?usp=sharing")

    End Sub

    Private Sub bt나중에_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt나중에.Click
        Me.Close()
    End Sub

    Private Sub btDB업데이트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDB업데이트.Click


        ' Runs the structure update, the config check and YEAR_미수감축 with 1 on one local
        ' connection; the cursor is restored and the completion box shown only if none of them
        ' throws.
        Me.Cursor = Cursors.WaitCursor
      

        Dim conn As OleDbConnection = New OleDbConnection(config.ConnStr)

        conn.Open()

        MainUt.DB구조업데이트(conn, config.XDB)

        MainUt.SVcfgCheck(conn)


        ' 미수감축
        MainUt.YEAR_미수감축(conn, 1)


        conn.Close()


        Me.Cursor = Cursors.Arrow


        MsgBox("완료")

    End Sub

    Private Sub bt직전버전되돌리기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt직전버전되돌리기.Click


        ' Confirmation starts the same worker as the update button but with 긴급 set, which selects
        ' the rollback path.
        If MsgBox("직전 버전으로 되돌리시겠습니까?", MsgBoxStyle.YesNo, "직전버전과 Db로 되돌립니다.") = MsgBoxResult.Yes Then

            긴급 = True

            o업데이트Thread = New Thread(AddressOf uni2007다운로드)
            o업데이트Thread.Start()


        End If
       

    End Sub

End Class
