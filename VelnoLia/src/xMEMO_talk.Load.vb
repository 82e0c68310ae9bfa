Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine

Imports System.IO


Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO.Ports
Imports System.Data.OleDb




Partial Public Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    Private 내가읽는중 As Boolean
    Private 폼종료중 As Boolean
    Private 폼로드됨 As Boolean
    Private i상단고정 As Integer
    Private 상태주기 As Long

    Private 작성자ID As String
    Private b본문데이타 As Byte()
    Private img본문이미지 As System.Drawing.Image
    Private depth3 As Integer
    Private xMEMO_LIST As DataTable

    Private st제목 As String
    Private st작성일 As String

    Private st제목_이전 As String

    Private tb덧글리스트 As DataTable
    Private is덧글갱신중 As Boolean
    Private 덧글갱신스레드 As System.Threading.Thread

    Private chk글상단고정 As System.Windows.Forms.CheckBox
    Private txt덧글 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Records a read only while the window is being read, the memo key is non-zero and the comment
    ''' table has rows. VB's Or evaluates every operand, so tb덧글리스트 must already be set before the
    ''' first activation. Each call opens its own connection, and Finally closes it even when F읽음기록
    ''' throws. Errors go to F에러리포트 instead of propagating.
    ''' </summary>
    Private Sub 읽음기록()
        If Not 내가읽는중 Or autokey = 0 Or tb덧글리스트.Rows.Count = 0 Then Exit Sub

        Dim cn As New OleDbConnection(ConnStr)
        '----------------------------------------------


        Try
            cn.Open()
            Call XMEMO.F읽음기록(내가읽는중, cn, autokey)
        Catch ex As Exception
            Call F에러리포트(" [ 에러 : " & ex.Message, "ERROR", False)
        Finally
            cn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Activation marks the memo as being read, unless it comes right after a Deactivate.
    ''' </summary>
    Private Sub xMEMO_talk_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        내가읽는중 = True

        ' 상태주기 holds the millisecond stamp of the last Deactivate. For example, a stamp of 10000
        ' and a current time of 10150 give a lap of 150, which is inside 0–300, so the flag is
        ' cleared and a quick focus bounce is not counted as a read. A lap of 0, a negative lap or
        ' one of 300 and above keeps it true.
        Dim lap2 As Long = ToMiliSECOND(Now) - 상태주기
        If lap2 > 0 And lap2 < 300 Then
            내가읽는중 = False
        End If

        읽음기록()

    End Sub
    ''' <summary>
    ''' Clears the reading flag and stamps the time that the next Activated compares against.
    ''' </summary>
    Private Sub xMEMO_talk_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        내가읽는중 = False
        상태주기 = ToMiliSECOND(Now)

        읽음기록()

    End Sub
    Private Sub xMEMO_talk_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed


    End Sub

    ''' <summary>
    ''' Stops the comment refresh thread; both close paths below rely on it.
    ''' </summary>
    Public Sub kill스레드()
        If 덧글갱신스레드 IsNot Nothing Then 덧글갱신스레드.Abort()
    End Sub
    Private Sub xMEMO_talk_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' When the global x종료 flag is set, the form closes right away, without unregistering from
        ' XMEMO and without the popup-mode check.
        If x종료 = True Then
            kill스레드()
            Exit Sub '
        End If


        ' 폼종료중 is set by XMEMO_LIST로딩 when the memo row is gone or its 상태1 flag is not Y; such a
        ' form closes without calling XMEMO제거 or kill스레드.
        If 폼종료중 = True Then Exit Sub '
        ' In popup mode (cfgMEMO_POP = 1), while the public-check thread runs, the close is
        ' cancelled after reporting code 31.
        If isXMEMO공개체크스레드실행중 And cfgMEMO_POP = 1 Then
            Call F에러리포트("31", "msg", False)
            e.Cancel = True '팝업모드에서는 닫을수 없다
            Exit Sub
        End If
        ' Unregisters this window under its key and depth3 before the thread is stopped.
        Call XMEMO.XMEMO제거(autokey, depth3)

        kill스레드()


    End Sub
    Private Sub xMEMO_talk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the fixed-size hosting path forces Normal state and sets 폼로드됨.
        If is사이즈정상모드로열기 = True Then
            Me.WindowState = FormWindowState.Normal
            폼로드됨 = True
        End If
    End Sub
    Private Sub xMEMO_talk_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        폼생성완료 = True

    End Sub
    Private Sub xMEMO_talk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown 'keypreview = true
        내가읽는중 = True
        Select Case e.KeyCode
            Case Keys.Escape : e.Handled = True : Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' 폼초기화 runs before controls are touched, and the memo and its formatting load before the timer
    ''' starts. The first tick is called directly so that comments appear without waiting a full
    ''' interval.
    ''' </summary>
    Private Sub xMEMO_talk_Load1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        Call 폼초기화()
        Me.Text = config.xID & " "

        bt전송.Enabled = False

        Call F로딩()

        Call XMEMO_LIST로딩(True)
        Call 폼드래그가능설정(False)

        ' Comments refresh every 5 seconds when this setting reads "PASS", and every 10 seconds
        ' otherwise.
        Dim tmpbase64 As String = cfgRead("CFG COMMON_GRID BASE64STYLE1", "", "")
        If tmpbase64 = "PASS" Then
            tm덧글갱신.Interval = 5000
        Else
            tm덧글갱신.Interval = 10000
        End If


        ' The flag is inverted: filter11 = "Y" gives 0, and anything else gives 1, which checks
        ' the menu item.
        Me.i상단고정 = IntIF(cfgRead("CFG WRITE MEMO filter11", "", "") = "Y", 0, 1)

        ctm본문공지글상단고정.Checked = (Me.i상단고정 = 1)
        If ctm본문공지글상단고정.Checked = True Then
            fp.AddViewport(1, 2)
        End If

        is덧글갱신중 = True
        tm덧글갱신.Enabled = True
        Call tm덧글갱신_Tick(sender, e)
    End Sub

    ''' <summary>
    ''' 서식 is a fixed-width record read with SUBS offsets: a font at 2 (30 characters), a background
    ''' color at 32 (15), a position at 47 (18) and a text color at 69 (15).
    ''' </summary>
    Private Sub 본문서식로딩(ByVal 서식 As String)
        Dim st위치 As String = ""
        Dim st글자색 As String = ""

        txt덧글.Font = F폰트변환(SUBS(서식, 2, 30), "", "")
        Call 배경색적용(F컬러변환(SUBS(서식, 32, 15)))
        st위치 = SUBS(서식, 47, 18)
        st글자색 = SUBS(서식, 69, 15)

        ' An empty color field falls back to black.
        If st글자색 = "" Then
            txt덧글.ForeColor = System.Drawing.Color.Black
        Else
            txt덧글.ForeColor = F컬러변환(st글자색)
        End If

        If st위치.Trim().Length = 0 Then
            st위치 = ""
        End If

        ' The position field splits at offsets 1, 5, 9 and 14 and is passed in the order 9, 14, 5,
        ' 1. For the author's own window the first two values grow by 20, so a stored 00100
        ' becomes 120.
        If config.xID = Me.작성자ID Then
            my폼조정(CInt(drVAL(SUBS(st위치, 9, 5), True) + 20), CInt(drVAL(SUBS(st위치, 14, 5), True) + 20), CInt(drVAL(SUBS(st위치, 5, 4), True)), CInt(drVAL(SUBS(st위치, 1, 4), True)))
        Else
            my폼조정(CInt(drVAL(SUBS(st위치, 9, 5), True)), CInt(drVAL(SUBS(st위치, 14, 5), True)), CInt(drVAL(SUBS(st위치, 5, 4), True)), CInt(drVAL(SUBS(st위치, 1, 4), True)))
        End If
    End Sub

    ''' <summary>
    ''' Loads the single undeleted XMEMO row for autokey. A failed Fill is only reported, which
    ''' leaves an empty table that is then treated as a deleted memo.
    ''' </summary>
    Private Sub XMEMO_LIST로딩(ByVal is서식적용 As Boolean)
        Dim cn As New OleDbConnection(ConnStr)

        Dim sql As String = " select 제목, 내용, 작성자ID, 작성일, 내용첨부, 상태1, 상태2, 카테고리 " & _
                    " from XMEMO" & _
                    " where 삭제여부='N' and idx=" & autokey

        '-------------------------------------------------
        Dim ad As New OleDbDataAdapter(sql, cn)
        Me.xMEMO_LIST = New DataTable
        Try
            ad.Fill(Me.xMEMO_LIST)
        Catch ex As Exception
            Call F에러리포트(" [ 에러 : " & ex.Message, "ERROR", False)
        End Try
        '-------------------------------------------------


        If Me.xMEMO_LIST.Rows.Count = 0 Then
            '데이타가 삭제됨
            폼종료중 = True
            Exit Sub
        End If

        Dim row As DataRow = Me.xMEMO_LIST.Rows(0)
        Dim tmpID As String = row("작성자ID")
        Me.st제목 = row("제목")
        Me.st작성일 = NullToStr(row("작성일"))

        Me.작성자ID = tmpID
        ' The caption joins the author, characters 12–16 and 1–10 of 작성일, and the weekday that
        ' YOIL derives from that first ten-character part.
        Text = tmpID & " - " & SUBS(row("작성일"), 12, 5) & " - " & SUBS(row("작성일"), 1, 10) & " - " & YOIL(CTOD(SUBS(row("작성일"), 1, 10)), False) & ""
        ctm덧글_본문게시자.Text = tmpID & "  님께서 올리신 글입니다"
        ctm덧글_본문게시자2.Text = SUBS(row("작성일"), 1, 10) & " " & YOIL(CTOD(SUBS(row("작성일"), 1, 10)), False) & " " & SUBS(row("작성일"), 12, 5)

        Dim tmp상태1 As String = row("상태1")
        ' Only the first character of 상태1 is checked. Anything other than "Y" shows a message and
        ' marks the form as closing, but formatting is still applied.
        chk글상단고정.Checked = BooIF(SUBS(tmp상태1, 1, 1) = "Y", True, False)

        If chk글상단고정.Checked = False Then
            MsgBox("저는 정말 실망입니다. (글삭제됨)")
            폼종료중 = True
        End If

        If is서식적용 Then
            Call 본문서식로딩(tmp상태1)
        End If

        ' Any failure here, such as a DBNull cast or bytes that do not decode as an image, leaves
        ' b본문데이타 as Nothing, so 본문이미지보기 then ends in its own Catch with a message box.
        Try
            b본문데이타 = CType(row("내용첨부"), Byte())

            Dim bmp As System.IO.MemoryStream = New System.IO.MemoryStream(b본문데이타, 0, b본문데이타.Length)

            Try
                bmp.Write(b본문데이타, 0, b본문데이타.Length)
                bmp.Position = 0
                Me.img본문이미지 = System.Drawing.Image.FromStream(bmp, True)
            Finally
                If Not bmp Is Nothing Then
                    CType(bmp, IDisposable).Dispose()
                End If
            End Try
        Catch ex As Exception
            b본문데이타 = Nothing
        End Try

        ' Keeps the caption exactly as built above.
        Me.st제목_이전 = Text

        row = Nothing
    End Sub
    ''' <summary>
    ''' Decodes the bytes first so that a non-image attachment is rejected before anything is
    ''' written. It then saves the raw bytes as XDIR\P\&lt;autokey&gt;_SAF.jpg and starts Paint
    ''' through shell execute.
    ''' </summary>
    Private Sub 본문이미지보기()
        Dim bm As System.Drawing.Image = Nothing
        Dim 출력파일명 As String
        Try
            Using img As System.IO.MemoryStream = New System.IO.MemoryStream(b본문데이타, 0, b본문데이타.Length)
                img.Write(b본문데이타, 0, b본문데이타.Length)
                img.Position = 0
                bm = System.Drawing.Image.FromStream(img, True)
            End Using


            출력파일명 = XDIR & "\P\" & autokey & "_SAF.jpg"

            System.IO.File.WriteAllBytes(출력파일명, b본문데이타)

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            If bm IsNot Nothing Then bm.Dispose()
        End Try

        Dim pro As New System.Diagnostics.Process

        pro.StartInfo.UseShellExecute = True

        pro.StartInfo.FileName = "mspaint.exe"
        pro.StartInfo.Arguments = 출력파일명
        pro.Start()
    End Sub

End Class
