Option Strict Off
Option Explicit On

Imports System.Threading

Partial Public Class GURDAY
    Inherits System.Windows.Forms.Form
    '-----------------------------------------------------------------------------------

    Dim 독립화면 As Boolean
    '-----------------------------------------------------------------------------------
    Private Sub Work_Timer(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick first pushes the current 총건수 into the progress bar and percentage label,
        ' before the elapsed time is updated.
        Call 구간바이값표시()

        ' Elapsed seconds are measured from 시작시간, which 버튼상태(True) sets when a run starts. The
        ' label changes only once at least one second has passed.
        Dim 경과시간 As Integer
        경과시간 = ToSECOND(x가상시계) - 시작시간
        If 경과시간 > 0 Then lbTIME.Text = ToTIME(경과시간, False)

        ' 버튼상태(False) turns Timer1 off, so the result form is shown only once per run, on the
        ' first tick that sees 실행중 set.
        If 실행중 Then
            Call 버튼상태(False)

            ' When the cfg101/cfg102 setting is 0, the result form opens inside the main MDI
            ' window; otherwise it opens as a separate window.
            If cfg숫자("cfg101", "cfg102", "") = 0 Then m결과출력폼.MdiParent = config.n메인폼
            Me.m결과출력폼.Show()      '결과 출력

            ' When the cfg103/cfg104 setting is 0, focus returns to the customer box, ready for
            ' the next request.
            If cfg숫자("cfg103", "cfg104", "") = 0 Then Me.tb거래처.Focus()  '거래처입력화면포커스

        End If


    End Sub

    ''' <summary>
    ''' 시작시간 holds the run's start in ToSECOND seconds; 총건수 is the processed count shown against
    ''' PBar1.Maximum.
    ''' </summary>
    Private 시작시간, 총건수 As Integer

    Private Sub 구간바이값표시()
        ' A Maximum of zero or less would make the percentage divide by zero, so nothing is drawn.
        If PBar1.Maximum <= 0 Then Return
        ' ProgressBar.Value throws if it is set above Maximum, so an overshooting count is ignored
        ' until Maximum grows.
        If 총건수 > PBar1.Maximum Then Return

        PBar1.Value = 총건수
        ' For example, Value 37 and Maximum 200 give ROUND(18.5, 1), shown as "18.5%".
        lbPer.Text = CStr(ROUND(PBar1.Value / PBar1.Maximum * 100, 1)) & "%"

        If PBar1.Value = PBar1.Maximum Then  '단계 100%일경우
        End If
    End Sub

    ''' <summary>
    ''' th runs 중복제거 off the UI thread; the stop button and form closing abort it.
    ''' </summary>
    Dim th As Thread
    Dim 실행중 As Boolean
    '-----------------------------------------------------------------------------------
    Private Sub 버튼상태(ByVal 값 As Boolean)
        ' 값 True means a run is starting: the timer runs and every input is locked; False unlocks
        ' them and enables print.
        Timer1.Enabled = 값
        bt인쇄.Enabled = Not 값
        gb출력기간.Enabled = Not 값
        ' The customer group and the range group are enabled by opposite states of ck개별거래처, so at
        ' most one of them is usable.
        gb거래처.Enabled = Not 값 And ck개별거래처.Checked
        gb출력범위.Enabled = Not 값 And ck개별거래처.Checked = False
        gb품목범위.Enabled = Not 값
        gb출력조건.Enabled = Not 값

        If 값 Then
            실행중 = False
            시작시간 = ToSECOND(config.x가상시계)

            ' 종료버튼클릭 chooses between closing and stopping by comparing this caption with
            ' "나가기(&E)", so both captions must stay exactly as written.
            bt종료.Text = "중지(&E)"
        Else
            ' This restores the arrow cursor after the wait cursor that 인쇄하기 set.
            Cursor = Cursors.Arrow

            bt종료.Text = "나가기(&E)"
        End If

        총건수 = 0
        구간바이값표시()
    End Sub

    ''' <summary>
    ''' 출력시트KEY names the setting that stores the five Y/N print flags; 출력COMMENT keeps the loaded
    ''' string, so closing can detect changes.
    ''' </summary>
    Dim 출력시트KEY As String
    Dim 출력COMMENT As String
    Dim 출력시트이름 As String
    Dim 출력시작일, 출력종료일 As String
    Dim 출력시작년, 출력시작월 As Integer
    ''' <summary>
    ''' A fresh frmPRINT is created for each run and registered in config.al독립폼.
    ''' </summary>
    Dim m결과출력폼 As frmPRINT
    '-----------------------------------------------------------------------------------
    Private Sub 인쇄하기(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        출력시작일 = DTOC(Me.dt1.Value, False, 0)
        출력종료일 = DTOC(Me.dt2.Value, False, 0)
        m기간시작일 = 출력시작일 : m기간종료일 = 출력종료일

        ' If DemoCheck rejects the period, nothing is locked and no thread starts.
        If Not DemoCheck(출력시작일, 출력종료일, 출력시작년, 출력시작월, True) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        If ck소계만출력.Checked Then ck소계.Checked = True  '소계만을 출력하면 '소계포함'을 체크

        ' Inputs are locked and 시작시간 is reset before the thread starts, so elapsed time counts
        ' from the actual start.
        Call 버튼상태(True)
        m결과출력폼 = New frmPRINT() : config.al독립폼.Add(New Object() {m결과출력폼, ""})
        th = New Thread(AddressOf 중복제거)
        th.Start()  '결과 출력

    End Sub

    '-----------------------------------------------------------------------------------
    Private Sub 품목폼_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True  '화살표키로 포커스 이동

        ' A cfgFCOLOR of 0 keeps the system color; any other value applies the menu color and
        ' recolors the listed buttons.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            Call F버튼색상처리(Me.BackColor, bt거래처, bt양식변경, bt인쇄, bt종료, bt출력대분류)
        End If

        ' Print stays disabled until 버튼상태(False) re-enables it.
        Me.bt인쇄.Enabled = False


        rd매출.Checked = True
        ck개별거래처.Checked = True

        '--------------------------------------------------------------------------------<환경설정에서 이용제한을 건 경우
        bt양식변경.Enabled = config.ChkPass("45", 70, "")

        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20

        '거래처구분자료 셋트
        If WORK = "매출" Then
            cb거래처정렬.DataSource = NTXSEL("거래처구분", -1, "", "")
            cb거래처정렬.MaxDropDownItems = 20

            gb출력범위.Text = config.SaName("개별") & "거래처"
            ck개별거래처.Text = config.SaName("개별") & "거래처"
        Else
            cb거래처정렬.DataSource = NTXSEL("", -1, "", "")
            cb거래처정렬.MaxDropDownItems = 20
            ck개별거래처.Text = "지정거래처"
        End If

        '출력조건저장
        출력COMMENT = cfgRead(출력시트KEY, 출력시트이름, "")
        ' Each character of 출력COMMENT is one flag, in the order 소계, 입출고없는상품포함, 오늘, 소계만출력, 매출매입비교;
        ' "YNNYN" checks 소계 and 소계만출력.
        If 출력COMMENT = "" Then 출력COMMENT = 출력시트이름
        ck소계.Checked = BooIF(SUBS(출력COMMENT, 1, 1) = "Y", True, False)
        ck입출고없는상품포함.Checked = BooIF(SUBS(출력COMMENT, 2, 1) = "Y", True, False)
        ck오늘.Checked = BooIF(SUBS(출력COMMENT, 3, 1) = "Y", True, False)
        ck소계만출력.Checked = BooIF(SUBS(출력COMMENT, 4, 1) = "Y", True, False)
        ck매출매입비교.Checked = BooIF(SUBS(출력COMMENT, 5, 1) = "Y", True, False)

        독립화면 = True
        ' 독립화면 is set before the activation handler runs, so that handler sees it as True.
        Call 품목폼_Activated(sender, e)

    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub 품목폼_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The flags are rebuilt in the same five-position order that 품목폼_Load reads.
        Dim 새조건 As String

        '출력조건저장
        '----------------------------------------------------------
        새조건 = ""
        새조건 &= StrIF(ck소계.Checked, "Y", "N")       'YNNNN
        새조건 &= StrIF(ck입출고없는상품포함.Checked, "Y", "N")
        새조건 &= StrIF(ck오늘.Checked, "Y", "N")
        새조건 &= StrIF(ck소계만출력.Checked, "Y", "N")
        새조건 &= StrIF(ck매출매입비교.Checked, "Y", "N")

        ' The setting is written only when it changed; for example, a load of "YNNNN" with 오늘 now
        ' checked saves "YNYNN".
        If 출력COMMENT <> 새조건 Then cfg(출력시트KEY, 새조건)

        If th IsNot Nothing Then th.Abort()

    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub 종료버튼클릭(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text.Trim = "나가기(&E)" Then
            Call Me.Close()
        Else
            ' After aborting the running report, the inputs are unlocked and the caption goes back
            ' to exit.
            th.Abort()  '실행중지
            For i As Integer = config.al독립폼.Count - 1 To 0 Step -1
                Dim 항목 As Object() = TryCast(config.al독립폼(i), Object())
                If 항목 IsNot Nothing AndAlso 항목(0) Is m결과출력폼 Then config.al독립폼.RemoveAt(i)
            Next
            If m결과출력폼 IsNot Nothing Then m결과출력폼.Dispose()
            Call 버튼상태(False)
        End If
    End Sub

End Class
