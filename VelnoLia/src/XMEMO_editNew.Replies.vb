Imports System.Data.OleDb
Imports System.Threading
Imports System.IO

Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    Dim auct As Boolean '화면로딩(첫글씨쓰기가아니라 첫글로딩될때) 
    Dim aucu As Boolean '그룹메시지 혹은 답글인경우, 전체 읽으나 안읽으나 상관없이 보이기위해서
    Dim aucv As Boolean '답글강제표시(첫글은 사용자별로 따로 보이지만, 답글은 전체보이도록)
    Dim aucw As Boolean '수정된 주요사연의 종료후 답글
    Dim is공개 As Boolean '공개-비공개

    Dim aucz As Boolean '글씨쓰고 바로전송된경우 *미독리스트 최신화 용

    Dim auda As Boolean  '오디오재생 용
    Dim audb As Boolean  '오디오재생 용
    Dim audd As Boolean  '새로고침 시. 최근본문을 열은경우 포커스는 최근본문으로 하지않기위해.

    Dim aude As Boolean '최근본문보다 최근 답글이 달렸거나 첨부사진을 올린경우. 포커스 최근본문로 

    Dim s보낸사람 As String '보내는사람
    Dim b사진데이터 As Byte() '사진이진데이타 최초로딩:내가변경한경우에만
    Dim audk As Byte() '사진이진데이타 로딩 및 새로고침,: 사진변경체크용


    ''' <summary>
    ''' Highest row key seen so far in the reply listing. Any row above it counts as newly arrived;
    ''' when auei is set, that row may trigger a body or attachment reload in F덧글갱신.
    ''' </summary>
    Dim i최종덧글키 As Integer

    Dim dt메모 As DataTable '최초열기로딩 .

    Dim audr As String
    ''' <summary>
    ''' s이전덧글 holds the reply text from the last refresh and s이전전체 holds the full listing text. F덧글갱신
    ''' compares the new strings against both to decide whether anything changed.
    ''' </summary>
    Dim s이전덧글 As String
    Dim s이전전체 As String

    Dim s최신덧글제목 As String '답글이 있는경우 최신답글txt

    Dim audx As String


    Dim audy As DataTable '첨부리스트(사진)
    ''' <summary>
    ''' Rows from the most recent F덧글갱신 query, replaced on every refresh.
    ''' </summary>
    Dim dt덧글갱신결과 As DataTable

    Dim s내직전덧글 As String '본문 게시글 아이디 
    Dim s직전덧글읽은사람 As String '본문 게시글 IP번호
    Dim i내직전덧글키 As Integer '본문 게시글 순번
    Dim s최근덧글 As String '전체답변 문자
    Dim s최근덧글보낸사람 As String '전체답변 보낸사람
    Dim s긴급메모 As String '전체답변 시간


    ''' <summary>
    ''' When true, F덧글갱신 reacts to newly arrived rows by reloading the body or attachments and by
    ''' raising alert flags; when false, new rows only move the high-water mark.
    ''' </summary>
    Dim auei As Boolean
    ''' <summary>
    ''' Busy flag for F덧글갱신. The timer sets it before starting a thread and skips ticks while it is
    ''' set. F덧글갱신 clears it on every exit path so later ticks can run again.
    ''' </summary>
    Dim is덧글갱신중 As Boolean
    ''' <summary>
    ''' Thread started by each timer tick to run aujp.
    ''' </summary>
    Dim auen As Thread  'thread

    ''' <summary>
    ''' Loads the memo row for autokey into dt메모 and fills the caption, menu texts, option
    ''' checkboxes, body and photo. Only the first row is used. With applyOption False, as in F덧글갱신's
    ''' body reload, the option string is not passed to aufg, so options already on screen stay as
    ''' they are.
    ''' </summary>
    Private Sub F메모읽기(ByVal applyOption As Boolean)
        Dim adapter As OleDbDataAdapter
        Dim conn As New OleDbConnection(config.ConnStr)
        Dim sText, sOption As String
        Dim sWriter As String = ""
        sOption = ""
        Dim sRtf As String
        Dim sql As String = "" & autokey
        adapter = New OleDbDataAdapter(sql, conn)
        dt메모 = New DataTable
        Try
            adapter.Fill(dt메모)
        Catch ex As Exception
            ' On a query error the form is left untouched and the error is only reported.
            util.F에러리포트("" & ex.Message, "", False)
            Return
        End Try
        If dt메모.Rows.Count > 0 Then
            Dim row As DataRow = dt메모.Rows(0)
            sWriter = CStr(row(""))
            sText = CStr(row(""))
            sRtf = util.NullToStr(row(""))
            audr = CStr(row(""))
            p선택된사용자 = util.NullToStr(row(""))
            s보낸사람 = CStr(row(""))
            ' Characters 1-10 of the column are converted by util.CTOD and passed to util.YOIL.
            ' Characters 12-16 of the same column are placed before them in the caption.
            Me.Text = sWriter & "" & util.SUBS(CStr(row("")), 12, 5) & "" & util.SUBS(CStr(row("")), 1, 10) & "" & util.YOIL(util.CTOD(util.SUBS(CStr(row("")), 1, 10)), False) & ""
            ctm덧글_본문게시자.Text = sWriter & ""
            ctm덧글_본문게시자2.Text = util.SUBS(CStr(row("")), 1, 10) & "" & util.YOIL(util.CTOD(util.SUBS(CStr(row("")), 1, 10)), False) & "" & util.SUBS(CStr(row("")), 12, 5)
            sOption = CStr(row(""))
            ' Character 1 of the option string sets the public checkbox. is공개 keeps that loaded
            ' state, and red marks it checked.
            ck공개.Checked = util.BooIF(util.SUBS(sOption, 1, 1) = "", True, False)
            is공개 = ck공개.Checked
            If ck공개.Checked Then
                ck공개.ForeColor = Color.Red
            Else
                ck공개.ForeColor = Color.Black
            End If
            ' Character 65 of the same option string sets the popup checkbox.
            ck팝업.Checked = util.BooIF(util.SUBS(sOption, 65, 1) = "", True, False)
            If applyOption Then
                aufg(sOption, True)
            End If
            ' The first five characters of the stored rich text decide whether it is loaded as
            ' RTF. Otherwise the plain text column is shown.
            If util.drLEFT(sRtf, 5) = "" Then
                tb본문.Rtf = sRtf
            Else
                tb본문.Text = sText
            End If
            Try
                ' A column that cannot be cast to Byte(), such as DBNull, lands in the Catch. Both
                ' photo buffers are then cleared, so F사진표시 shows nothing and F사진열기 returns at once.
                b사진데이터 = CType(row(""), Byte())
                auht()
            Catch ex As Exception
                b사진데이터 = Nothing
                audk = Nothing
            End Try
            F사진표시()
            audx = Text
            row = Nothing
        Else
            ' With no row, autokey drops to 0, which stops refreshes. Options then come from
            ' util.cfgRead rather than from the memo.
            autokey = 0
            tb본문.Text = ""
            aufg(util.cfgRead("", "", ""), False)
        End If
    End Sub

    ''' <summary>
    ''' Checks that the photo bytes decode as an image, writes them to a file under config.XDIR
    ''' named after autokey, then launches that file through the shell. If decoding or writing
    ''' fails, a message box is shown and nothing is launched.
    ''' </summary>
    Private Sub F사진열기()
        If b사진데이터 Is Nothing Then
            Return
        End If
        Dim sFile As String
        Dim img As Image = Nothing
        Dim proc As Process
        Try
            Using ms As New MemoryStream(b사진데이터, 0, b사진데이터.Length)
                ms.Write(b사진데이터, 0, b사진데이터.Length)
                ms.Position = 0
                img = Image.FromStream(ms, True)
            End Using
            sFile = config.XDIR & "" & autokey & ""
            File.WriteAllBytes(sFile, b사진데이터)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try
        ' When the pin menu item is checked, XMEMO.F창최소화(False) is called before the viewer
        ' starts.
        If ctm화면고정.Checked Then
            XMEMO.F창최소화(False)
        End If
        proc = New Process
        proc.StartInfo.UseShellExecute = True
        proc.StartInfo.FileName = ""
        proc.StartInfo.Arguments = Environment.SystemDirectory & "" & sFile
        proc.Start()
    End Sub

    ''' <summary>
    ''' Image.FromStream needs its stream to stay open for the life of the image, so the stream is
    ''' not disposed here.
    ''' </summary>
    Private Sub F사진표시()
        If b사진데이터 IsNot Nothing Then
            Dim ms As New MemoryStream(b사진데이터)
            pb사진보기.Image = Image.FromStream(ms)
        End If
    End Sub

    Private Sub pb사진보기_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pb사진보기.Click
        F사진열기()
    End Sub

    ''' <summary>
    ''' Refreshes the reply listing. It queries rows for autokey, records the read on the same open
    ''' connection, and walks the rows to build reader, reply and full-listing strings. These are
    ''' compared with the snapshots in s이전덧글 and s이전전체 to decide on reloads, alert flags, the button
    ''' caption and the form caption.
    ''' </summary>
    Private Sub F덧글갱신(ByVal bRefresh As Boolean)
        Dim nReply As Integer
        Dim bAlerted, bChanged, bReloadAttach, bReloadBody, bNewReply, bNoAlert, bFlag As Boolean
        If autokey = 0 Then
            is덧글갱신중 = False
            Return
        End If
        is덧글갱신중 = True
        Dim adapter As OleDbDataAdapter
        Dim conn As New OleDbConnection(config.ConnStr)
        Dim sReaders, sPopup As String
        Dim i As Integer
        Dim bMine As Boolean
        Dim sPrevCaption, sDate, sAll, sReplies, sIP, sTo, sql As String
        Dim sNew As String
        sql = "" & autokey & "" & autokey & ""
        adapter = New OleDbDataAdapter(sql, conn)
        dt덧글갱신결과 = New DataTable
        Try
            conn.Open()
            adapter.Fill(dt덧글갱신결과)
            ' The read record shares the Try block, so if it fails the refresh stops and is덧글갱신중 is
            ' cleared.
            XMEMO.F읽음기록(aucu, conn, autokey)
        Catch ex As Exception
            conn.Close()
            util.F에러리포트("" & ex.Message, "", False)
            is덧글갱신중 = False
            Return
        Finally
            conn.Close()
        End Try
        ' Per-pass values are reset so that nothing from an earlier refresh carries into this one.
        sTo = ""
        sIP = ""
        sAll = ""
        sReplies = ""
        s내직전덧글 = ""
        s직전덧글읽은사람 = ""
        i내직전덧글키 = 0
        s최근덧글 = ""
        s최근덧글보낸사람 = ""
        s긴급메모 = ""
        s최신덧글제목 = ""
        sDate = ""
        sReaders = ""
        sPopup = ""
        audy.Clear()
        For i = 0 To dt덧글갱신결과.Rows.Count - 1
            Dim row As DataRow = dt덧글갱신결과.Rows(i)
            sTo = util.NullToStr(row(""))
            sIP = util.NullToStr(row(""))
            XMEMO.F읽은사람(CStr(row("")), sIP, sReaders)
            ' A row is the memo's own entry when its key equals autokey and its recipient field is
            ' empty or contains the current user's id. Such rows are not counted as replies.
            If row("") = autokey AndAlso (sTo = "" Or util.drAT("" & config.xID & "", sTo, False) > 0) Then
                bMine = True
            Else
                ' A date header is added through auiq only when the first ten characters differ
                ' from the previous row, so there is one header per day. The date also goes into
                ' sAll, so regrouping counts as a change.
                If sDate <> util.drLEFT(CStr(row("")), 10) Then
                    sDate = util.drLEFT(CStr(row("")), 10)
                    auiq(dt덧글갱신결과.Rows(i), "", sDate & "" & util.YOIL(util.CTOD(sDate), False) & "", sReaders)
                    sAll &= sDate
                End If
                nReply += 1
                s최근덧글 = CStr(row(""))
                s최근덧글보낸사람 = CStr(row(""))
                sAll &= row("") & row("") & row("") & sReaders
                sReplies &= row("") & row("") & row("")
                auiq(dt덧글갱신결과.Rows(i), "", CStr(row("")), sReaders)
                ' A reply from the current user stores its values in s내직전덧글, s직전덧글읽은사람 and i내직전덧글키. Any
                ' other reply updates the popup label, but only when the text differs.
                If row("") = config.xID Then
                    s내직전덧글 = util.STRT(CStr(row("")), "", "")
                    s직전덧글읽은사람 = sIP
                    i내직전덧글키 = CInt(row(""))
                Else
                    sPopup = "" & row("") & "" & row("")
                    If sPopup <> lb팝업메시지.Text Then
                        lb팝업메시지.Text = sPopup
                    End If
                    ' A notice counts only if its key is above config.svID최근긴급메모. Raising that
                    ' saved key keeps the same notice from being picked up again on later
                    ' refreshes.
                    If row("") > config.svID최근긴급메모 AndAlso util.drLEFT(CStr(row("")), 1) = "" Then
                        s긴급메모 = "" & row("") & "" & row("")
                        config.svID최근긴급메모 = CInt(row(""))
                    End If
                End If
            End If
            ' High-water mark example: with i최종덧글키 at 40 and rows 41 and 42 arriving, i최종덧글키 ends at
            ' 42. Each of those rows has its first six characters checked for a reload.
            If row("") > i최종덧글키 Then
                i최종덧글키 = CInt(row(""))
                If auei Then
                    Dim sKind As String = util.drLEFT(CStr(row("")), 6)
                    If sKind = "" Then
                        bReloadBody = True
                    ElseIf sKind = "" Then
                        bReloadAttach = True
                    End If
                End If
            End If
            If s최근덧글 <> "" Then
                s최신덧글제목 = s보낸사람 & "" & s최근덧글 & "" & util.SUBS(CStr(row("")), 12, 5) & "" & util.SUBS(CStr(row("")), 1, 10) & "" & util.YOIL(util.CTOD(util.SUBS(CStr(row("")), 1, 10)), False) & ""
            End If
            row = Nothing
        Next
        ' Reloads run after the loop, so they happen once per pass even when several rows ask for
        ' one.
        If bReloadBody Then
            F메모읽기(False)
            audd = True
        End If
        If bReloadAttach Then
            F덧글색상읽기()
        End If
        ' Only the tail past the old reply text is searched. For example, if s이전덧글 is 30 characters
        ' and sReplies is 45, the last 15 are checked.
        If sReplies <> s이전덧글 AndAlso s긴급메모 <> "" Then
            sNew = util.drRIGHT(sReplies, sReplies.Length - s이전덧글.Length)
            If util.drAT("", sNew, False) > 0 Then
                aucw = True
            End If
        End If
        ' bNoAlert is read after auix. auda is set only when the last reply comes from someone
        ' else and the reply text itself changed.
        If Not (sReplies = s이전덧글) Or Not (sAll = s이전전체) Then
            auix(bNoAlert, bFlag)
            If auei AndAlso Not bNoAlert Then
                If s최근덧글보낸사람 <> config.xID AndAlso sReplies <> s이전덧글 Then
                    auda = True
                End If
                audb = True
                bAlerted = True
            End If
        End If
        ' A reply change updates both snapshots, while a listing-only change updates s이전전체 alone. A
        ' listing with one row or none counts as changed on every pass.
        If sReplies <> s이전덧글 Then
            bNewReply = True
            bChanged = True
            s이전덧글 = sReplies
            s이전전체 = sAll
        ElseIf sAll <> s이전전체 Then
            bChanged = True
            s이전전체 = sAll
        ElseIf dt덧글갱신결과.Rows.Count <= 1 Then
            bChanged = True
        End If
        ' Changes that raised no alert set aucz and aude instead.
        If bChanged AndAlso Not bAlerted Then
            aucz = True
            aude = True
        End If
        sPrevCaption = bt덧글보기.Text
        If nReply > 0 Then
            bt덧글보기.Text = "" & nReply
        Else
            bt덧글보기.Text = ""
        End If
        ' The caption turns red only when the count changed and audd is set. Clicking the button
        ' restores the body color.
        If sPrevCaption <> bt덧글보기.Text Then
            If audd Then
                bt덧글보기.ForeColor = Color.Red
            End If
            sPrevCaption = bt덧글보기.Text
        End If
        ' During the first load, a new reply only sets flags. After that, focus moves to tb발신문자,
        ' and the flags are skipped when aucu is set.
        If auct Then
            If bNewReply Then
                audd = True
                aucv = True
            End If
        ElseIf bNewReply Then
            If Not aucu Then
                audd = True
                aucv = True
            End If
            tb발신문자.Focus()
        End If
        ' The caption is replaced with s최신덧글제목 only after the first load, and only when a reply
        ' exists.
        If bNewReply And Not auct And Not (s최신덧글제목 = "") Then
            Text = s최신덧글제목
        End If
        is덧글갱신중 = False
    End Sub

    ''' <summary>
    ''' The menu item runs the same handler as the reply button.
    ''' </summary>
    Private Sub ctm대화창보기_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm대화창보기.Click
        bt덧글보기_Click(sender, e)
    End Sub

    Private Sub bt덧글보기_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt덧글보기.Click
        If autokey = 0 Then
            Return
        End If
        bt덧글보기.ForeColor = tb본문.ForeColor
        aufi()
    End Sub

    ''' <summary>
    ''' Ticks are skipped in config.x절전모드. is덧글갱신중 is set before the thread starts, so a quick next
    ''' tick already sees the refresh as busy. aujp receives True.
    ''' </summary>
    Private Sub tm덧글갱신_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tm덧글갱신.Tick
        If config.x절전모드 Then
            Return
        End If
        If autokey > 0 AndAlso Not is덧글갱신중 Then
            is덧글갱신중 = True
            auen = New Thread(AddressOf aujp)
            auen.Start(True)
        End If
    End Sub

End Class
