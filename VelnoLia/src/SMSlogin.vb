' Signs the user into an SMS server account by finding the 사용자 row that matches config.svCOMPANY,
' config.svCOMPNO and the typed ID, then comparing its stored ID and password with the text boxes.
' The fetched row is left in config.pSMS테이블 for the caller, and most failure paths replace that
' table with an empty one. bt변경_Click changes the password after checking the old one, and
' SMS자동서버로그인 runs the same check without the dialog, using the stored SMSID/SMSPW settings. When
' the caller sets is안서비스 or isNEW_KT before the form loads, the database is skipped and the typed
' values are handed back through pAnn전화번호 and pAnn패스워드. The cnt counter is shared by failed logins
' and failed password changes.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Public Class SMSlogin
    ''' <summary>
    ''' Read in Login_Load and bt확인_Click, so it must be set before the form is shown; it hides
    ''' ck패스워드 and routes the credentials into the pAnn fields instead of the database.
    ''' </summary>
    Public is안서비스 As Boolean = False
    Public isNEW_KT As Boolean = False
    ''' <summary>
    ''' Never reset while the form is open, so mismatches in SMS서버로그인 and bt변경_Click add up;
    ''' failures 1 to 3 only warn, and the fourth (cnt = 4 &gt; 3) closes the form with Cancel.
    ''' </summary>
    Dim cnt As Integer = 0
    Dim iSMS저장아이디Set As Integer = 0 '========= 0 : 설정보가 없거나 => 아이디는 고정이다., 1 : 저장 아이디가 있음.
    ''' <summary>
    ''' The ID loaded at startup; bt확인_Click rewrites the SMSID setting only when the typed ID
    ''' differs from it.
    ''' </summary>
    Dim pSMS저장아이디 As String = ""

    ''' <summary>
    ''' Filled only on the is안서비스/isNEW_KT path of bt확인_Click; nothing here checks them against a
    ''' server.
    ''' </summary>
    Public pAnn전화번호 As String = ""
    Public pAnn패스워드 As String = ""

    Dim screenSize As Integer

    Public Sub New()

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

    End Sub

#Region "지정 이벤트"
    ''' <summary>
    ''' KeyPreview lets KeyUp_handler see Enter and Escape whatever control has focus.
    ''' </summary>
    Private Sub Login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        iSMS저장아이디Set = Convert.ToInt32(util.cfg숫자("serverLogin", "DB", ""))
        ' Only a stored value of exactly 1 restores the checkbox and the saved ID; any other
        ' number leaves both empty.
        If iSMS저장아이디Set = 1 Then
            ck아이디저장.Checked = True
            pSMS저장아이디 = util.cfgRead("SMSID", "", "")
            tb아이디.Text = pSMS저장아이디
        End If

        ' isNEW_KT is tested first, so if both flags are set its title wins.
        If isNEW_KT Then
            '========== 20140214 new kt ui 작업
            Me.Text = "more 후원회원검색 서버에 로그인"
            ck패스워드.Visible = False
        ElseIf is안서비스 Then
            '========== 20140214 new kt ui 작업
            Me.Text = "ak-서버에 로그인"
            ck패스워드.Visible = False
        End If

        ' Focus placement is deferred to Timer1_Tick, which runs once and then disables the timer.
        Timer1.Enabled = True
    End Sub

    Private Sub ck패스워드_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck패스워드.CheckedChanged
        Using g As System.Drawing.Graphics = Me.CreateGraphics
            screenSize = CInt(g.DpiX)
        End Using

        If screenSize > 100 Then '1600 해상도에서만 확대 모드로 변신.
            '... UI DPI 가 지정되어 있을 경우만 확대 모드로 변환한다

        End If

        ' Example: at 96 DPI, checking gives width 639 and unchecking 346; at 120 DPI, the values
        ' are 785 and 425.
        If ck패스워드.Checked Then
            tb새패스워드.Focus()
            If screenSize > 100 Then '1600 해상도에서만 확대 모드로 변신.
                '... UI DPI 가 지정되어 있을 경우만 확대 모드로 변환한다
                Me.Width = 785
            Else
                Me.Width = 639
            End If

        Else
            tb아이디.Focus()
            If screenSize > 100 Then '1600 해상도에서만 확대 모드로 변신.
                '... UI DPI 가 지정되어 있을 경우만 확대 모드로 변환한다
                Me.Width = 425
            Else
                Me.Width = 346
            End If

        End If
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click

        ' Runs before either branch below, so the rejection also applies to the is안서비스/isNEW_KT
        ' path.
        If util.drAT("SMS", tb아이디.Text, False) > 0 Or util.drAT("SMS", tb패스워드.Text, False) > 0 Then
            Cursor = Cursors.Arrow
            MsgBox("로그인 ID, 패스워드에 '에듀박스 웹 CSC' 는 사용할 수 없습니다.", vbCritical)
            tb아이디.Focus()
            Exit Sub
        End If
        ' SMS서버로그인 closes the dialog itself, but control still returns here, so the save-ID
        ' settings below are written whatever the login outcome was.
        If is안서비스 = False AndAlso isNEW_KT = False Then
            Call SMS서버로그인()
        Else
            pAnn전화번호 = tb아이디.Text
            pAnn패스워드 = tb패스워드.Text
        End If

        ' Writes only the values that changed: the flag only when it was 0, the ID only when it
        ' differs from the one loaded.
        If ck아이디저장.Checked = True Then
            If iSMS저장아이디Set = 0 Then
                util.cfg("serverLogin", 1)
            End If
            If pSMS저장아이디 <> tb아이디.Text Then
                util.cfg("SMSID", tb아이디.Text)
            End If
        Else

            ' Unchecking resets only the flag; the stored SMSID value is left in place.
            If iSMS저장아이디Set = 1 Then
                util.cfg("serverLogin", 0)
            End If
        End If
        ' In the special modes the form closes here; in normal mode closing is left to SMS서버로그인.
        If is안서비스 Or isNEW_KT Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when a row is found, its stored ID and password are non-blank and exactly
    ''' equal the stored settings, and sms로그인횟수 is below 3; the mismatch and count branches return
    ''' False with the row still in config.pSMS테이블.
    ''' </summary>
    Function SMS자동서버로그인(Optional ByVal is로그인정보오류창띄우기 As Boolean = False) As Boolean
        '서버 로그인이 되고
        '전자카르테 ID와 암호가 있으면 -->리턴 true
        '전자카르테 ID와 암호를 정하지 않았으면 해당 창을 띄우자 --> 리턴 false
        tb아이디.Text = util.cfgRead("SMSID", "", "")
        tb패스워드.Text = util.cfgRead("SMSPW", "", "")

        ' The blank test uses Trim, but the query below uses the trimmed ID while the comparison
        ' uses the raw text, so an ID saved as "abc " finds row "abc" and then fails the match.
        If tb아이디.Text.Trim = "" Or tb패스워드.Text.Trim = "" Then
            ' The default False keeps this branch silent.
            If is로그인정보오류창띄우기 Then
                MsgBox("SMS 자동으로그인을 위한 서버 로그인 정보가 없습니다." + vbCr + vbCr + "아이디와 패스워드를 물어보지 않고 로그인을 하기 위한 정보제공 페이지를 띄웁니다.", vbCritical, "화면 구성")
            End If
            config.pSMS테이블 = New DataTable
            Return False
        End If

        Dim sqlStr As String = ""
        Dim dAdapt As OleDb.OleDbDataAdapter
        Dim dscnn As New OleDb.OleDbConnection(config.HostConnStr)
        ' OleDb binds ? markers by position, so parameters must be added in the order 상급부대, 사번,
        ' sms아이디; the @ names are ignored.
        sqlStr = "SELECT 군번, 주민번호, 식별번호, sms아이디, sms패스워드, sms로그인횟수 FROM 사용자 WHERE 상급부대=? AND 사번=? AND sms아이디=?"
        dAdapt = New OleDb.OleDbDataAdapter(sqlStr, dscnn)
        dAdapt.SelectCommand.Parameters.AddWithValue("@상급부대", util.STRT(config.svCOMPANY, , ""))
        dAdapt.SelectCommand.Parameters.AddWithValue("@사번", util.STRT(config.svCOMPNO, , ""))
        dAdapt.SelectCommand.Parameters.AddWithValue("@sms아이디", tb아이디.Text.Trim)
        config.pSMS테이블 = New DataTable

        Try
            ' Fill opens and closes the closed connection itself; any database error yields False
            ' with an empty table.
            dAdapt.Fill(config.pSMS테이블)
        Catch ex As Exception
            Return False
        End Try

        ' Only the first matching row is checked.
        If config.pSMS테이블.Rows.Count > 0 Then
            Dim dr As DataRow = config.pSMS테이블.Rows(0)
            If util.NullToStr(dr("sms아이디")).Trim = "" OrElse util.NullToStr(dr("sms패스워드")).Trim = "" Then
                config.pSMS테이블 = New DataTable
                MsgBox("현재 사용자에는 다른계정을 통해 생성된 로그인 아이디입니다.  아이디, 패스워드를 물어보지 않고 로그인을 하기 위한 정보제공 페이지를 띄웁니다.", vbCritical, "SMS자동로그인 오류")
                Return False
            End If


            If util.NullToStr(dr("sms아이디")) <> tb아이디.Text OrElse util.NullToStr(dr("sms패스워드")) <> tb패스워드.Text Then
                MsgBox("로그인 정보가 확인되어 sms자동로그인을 종료합니다." + vbCr + "지금 이유가 합당한 조치인지 확인 바랍니다.", vbOKCancel)
                Return False
            End If

            ' 3 tries are allowed (as bt변경_Click counts them); a password change sets sms로그인횟수 back to 0.
            Dim num As Integer = 3 - util.NullToNum(dr("sms로그인횟수"))
            ' Example: sms로그인횟수 1 gives num 2 and passes, while 3 gives 0 and blocks; nothing in
            ' this form increments the count.
            If num <= 0 Then
                MsgBox("로그인 시도가 허용가능한 횟수를 초과하였습니다." + vbCr + vbCr + "현재 SMS로그인 남은 횟수 : " & num, MsgBoxStyle.OkOnly)
                Return False
            End If

            Return True
        Else
            config.pSMS테이블 = New DataTable
            MsgBox("SMS 아이디, 패스워드가 일치하지 않습니다.", vbCritical, "SMS 자동로그인 실패 알림")
            Return False

        End If
    End Function
    ''' <summary>
    ''' Unlike the automatic version, Fill is not wrapped in Try, so database errors reach
    ''' bt확인_Click. The form closes with OK on a match and with Cancel on a missing row, blank
    ''' stored values or the fourth mismatch.
    ''' </summary>
    Public Sub SMS서버로그인()
        Dim sqlStr As String = ""
        Dim dAdapt As OleDb.OleDbDataAdapter
        Dim dscnn As New OleDb.OleDbConnection(config.HostConnStr)

        sqlStr = "SELECT 군번, 주민번호, 식별번호, sms로그인횟수,sms아이디, sms패스워드 FROM 사용자 WHERE 상급부대=? AND 사번=? AND sms아이디=?"
        dAdapt = New OleDb.OleDbDataAdapter(sqlStr, dscnn)
        dAdapt.SelectCommand.Parameters.AddWithValue("@상급부대", util.STRT(config.svCOMPANY, , ""))
        dAdapt.SelectCommand.Parameters.AddWithValue("@사번", util.STRT(config.svCOMPNO, , ""))
        dAdapt.SelectCommand.Parameters.AddWithValue("@sms아이디", tb아이디.Text.Trim)

        config.pSMS테이블 = New DataTable
        dAdapt.Fill(config.pSMS테이블)

        If config.pSMS테이블.Rows.Count > 0 Then
            Dim dr As DataRow = config.pSMS테이블.Rows(0)
            If util.NullToStr(dr("sms아이디")).Trim = "" OrElse util.NullToStr(dr("sms패스워드")).Trim = "" Then
                config.pSMS테이블 = New DataTable
                MsgBox("현재 사용자에는 SMS 자동으로그인을 위한 서버로그인 아이디, 패스워드가 없습니다.  로그인창 설정에서 체크를 해제하지마시고 다시 로그인 바랍니다.", MsgBoxStyle.Critical, "자동로그인 에러")
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If


            ' Exact comparison of the raw text box values, so surrounding spaces count as a
            ' mismatch.
            If util.NullToStr(dr("sms아이디")) <> tb아이디.Text OrElse util.NullToStr(dr("sms패스워드")) <> tb패스워드.Text Then
                cnt = cnt + 1
                If cnt > 3 Then
                    config.pSMS테이블 = New DataTable '근무인력 테이블 초기화
                    util.SIGN("한번 더 틀리면 창 종료", 2, "근무인력", True, False, True)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                Else
                    util.SIGN("패스워드를 확인하세요~~!!!", 1, "근무인력", True, False, True)
                    tb아이디.Focus()
                    Exit Sub
                End If
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            End If

        Else
            MsgBox("SMS 아이디, 패스워드가 일치하지 않습니다.", MsgBoxStyle.Critical, "SMS 로그인 실패")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' No Handles clause, so in this code it runs only from Escape in KeyUp_handler; the empty
    ''' table tells the caller no row was fetched.
    ''' </summary>
    Private Sub bt액트_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        config.pSMS테이블 = New DataTable '근무인력 테이블을 초기화
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks run in order: forbidden text, empty ID, empty old password, empty new fields, then
    ''' new-password mismatch; each focuses the field at fault and stops.
    ''' </summary>
    Private Sub bt변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt변경.Click
        If util.drAT("SMS", tb아이디.Text, False) > 0 Or util.drAT("SMS", tb패스워드.Text, False) > 0 Then
            MsgBox("로그인 ID, 패스워드에 'SMS' 와 '모바일 CSC' 는 사용할 수 없습니다.", vbCritical)
            tb아이디.Focus()
            Exit Sub
        End If
        If tb아이디.Text = "" Then
            util.SIGN("아이디를 입력하세요~!!", 2, "SMS서버", True, False, True)
            tb아이디.Focus()
            Exit Sub
        End If
        If tb패스워드.Text = "" Then
            util.SIGN("이전 패스워드를 입력하세요~!!", 2, "SMS서버", True, False, True)
            tb패스워드.Focus()
            Exit Sub
        End If
        If tb새패스워드.Text = "" Or tb새패스워드확인용.Text = "" Then
            util.SIGN("새 패스워드를 입력하세요~!!", 2, "SMS서버", True, False, True)
            tb새패스워드.Focus()
            Exit Sub
        End If
        If tb새패스워드.Text <> tb새패스워드확인용.Text Then
            util.SIGN("새 패스워드가 일치하지 않습니다. 다시한번 확인해 주세요.", 2, "SMS서버", True, False, True)
            tb새패스워드.Focus()
            Exit Sub
        End If
        '---------- 20130404 암호변경 프로세스 추가
        Dim sqlStr As String = ""
        Dim dAdapt As OleDb.OleDbDataAdapter
        Dim dscnn As New OleDb.OleDbConnection(config.HostConnStr)
        ' The connection is opened explicitly because ExecuteNonQuery needs it open, and Fill
        ' leaves an already-open connection open; the Finally disposes it on every exit, including
        ' Exit Sub.
        Try
        dscnn.Open()
        ' The old password is part of the WHERE clause, so finding a row also verifies it.
        sqlStr = "SELECT 군번, 주민번호, 식별번호, sms로그인횟수,sms아이디, sms패스워드 FROM 사용자 WHERE 상급부대=? AND 사번=? AND sms아이디=? AND sms패스워드=?"
        dAdapt = New OleDb.OleDbDataAdapter(sqlStr, dscnn)
        dAdapt.SelectCommand.Parameters.AddWithValue("@상급부대", util.STRT(config.svCOMPANY, , ""))
        dAdapt.SelectCommand.Parameters.AddWithValue("@사번", util.STRT(config.svCOMPNO, , ""))
        dAdapt.SelectCommand.Parameters.AddWithValue("@sms아이디", tb아이디.Text.Trim)
        dAdapt.SelectCommand.Parameters.AddWithValue("@sms패스워드", tb패스워드.Text.Trim)

        config.pSMS테이블 = New DataTable
        dAdapt.Fill(config.pSMS테이블)

        Dim dCmd As OleDb.OleDbCommand = dscnn.CreateCommand

        If config.pSMS테이블.Rows.Count > 0 Then
            Dim 번호 As Integer = config.pSMS테이블.Rows(0)("식별번호")
            ' The update targets the row by 식별번호 and also resets sms로그인횟수, which clears the limit
            ' checked in SMS자동서버로그인.
            dCmd.CommandText = "UPDATE 사용자 SET sms패스워드=?, sms로그인횟수=0 WHERE 식별번호=?"
            dCmd.Parameters.AddWithValue("@sms패스워드", tb새패스워드.Text)
            dCmd.Parameters.AddWithValue("@식별번호", 번호)
            dCmd.ExecuteNonQuery()
            util.SIGN("새패스워드로 변경이 완료되었습니다.", 2, "SMS서버", True, False, True)
            ' Unchecking fires ck패스워드_CheckedChanged, which narrows the form and focuses tb아이디;
            ' the later Focus call then moves focus to the emptied password box.
            ck패스워드.Checked = False
            tb패스워드.Text = ""
            tb패스워드.Focus()
        Else
            ' This increments the same cnt as SMS서버로그인, so earlier login mismatches bring this
            ' cutoff closer.
            cnt = cnt + 1
            If cnt > 3 Then
                util.SIGN("3번 틀리셨습니다. 계속하시려면 ID/PW 확인후 다시 로그인하세요!", 2, "SMS서버", True, False, True)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            Else
                util.SIGN("기존 패스워드를 확인하세요.", 2, "SMS서버", True, False, True)
                tb패스워드.Focus()
                Exit Sub
            End If
        End If
        Finally
            dscnn.Dispose()
        End Try
    End Sub
#End Region

#Region "일반 이벤트리스너"

    ''' <summary>
    ''' KeyUp_handler skips Enter when tb아이디 is active, so Enter here moves to the password box
    ''' instead of submitting.
    ''' </summary>
    Private Sub KeyPress_handler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb아이디.KeyUp
        If e.KeyCode = Keys.Enter Then
            tb패스워드.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both fields filled focuses bt확인; otherwise an empty enabled ID box gets focus, and failing
    ''' that the password box does.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Focus()
        If tb아이디.Enabled = True Then

            If tb아이디.Text.Trim <> "" And tb패스워드.Text.Trim <> "" Then
                bt확인.Focus()
            Else
                If tb아이디.Text.Trim = "" Then
                    tb아이디.Focus()
                Else
                    tb패스워드.Focus()
                End If
            End If
        Else
            If tb아이디.Text.Trim <> "" And tb패스워드.Text.Trim <> "" Then
                bt확인.Focus()
            Else
                tb패스워드.Focus()
            End If

        End If
        Timer1.Enabled = False
    End Sub

    Private Sub KeyUp_handler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter submits from any other control; bt확인 is excluded along with tb아이디.
                If Not (Me.ActiveControl Is tb아이디 OrElse Me.ActiveControl Is bt확인) Then
                    bt확인_Click(sender, e)
                End If
            Case Keys.Escape
                bt액트_Click(sender, e)
        End Select
    End Sub

    Private Sub bt확인_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.MouseHover
        '성능에 좋지않음 옆에서 위에서 많이 실행되는 형식임... 쓰지 말것...
    End Sub


    Private Sub bt확인_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.MouseLeave
        '이유는 위와같다
    End Sub

    Private Sub bt확인_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.MouseEnter
        '성능에좋지않음 옆에서 위에서 많이 실행되는 형식임... 쓰지 말것...
    End Sub

    Private Sub tb새패스워드확인용_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb새패스워드확인용.TextChanged

    End Sub
#End Region

End Class
