Partial Public Class JEGODAY : Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region

    ''' <summary>
    ''' Set to True only at the end of Load, after the saved settings have been applied to the
    ''' controls.
    ''' </summary>
    Dim is로드완료 As Boolean '화면의 로드완료상태
    ''' <summary>
    ''' Worker thread created by the print button to run F재고장부작성; both the stop button and Closing
    ''' abort it.
    ''' </summary>
    Dim th작업 As Threading.Thread
    ''' <summary>
    ''' Progress count that 진행바갱신 copies into PBar1 on each timer tick; 작업모드설정 resets it to 0.
    ''' </summary>
    Dim n진행바 As Integer '진행바
    ''' <summary>
    ''' Polled by Timer1_Tick; once it is True, the tick leaves work mode and shows frm출력, and 작업모드설정
    ''' clears it again so the preview is shown only once per run.
    ''' </summary>
    Dim is작업완료 As Boolean
    ''' <summary>
    ''' n작업시작초 holds the ToSECOND(Now) value taken when work mode starts, for the elapsed-time label;
    ''' n본지점구분 is filled by JIGARR만들기, and -1 there cancels printing.
    ''' </summary>
    Dim n작업시작초, n본지점구분 As Integer
    Dim a지점번호() As Integer '본지점의 지점번호들
    ''' <summary>
    ''' The dt1 and dt2 dates as DTOC strings, which are passed to DemoCheck.
    ''' </summary>
    Dim ablo, ablp As String '출력기간
    Dim ablq, ablr As Integer '사용가능기간.
    Dim a양식목록() As String ' 양식들..
    ''' <summary>
    ''' c환경키 is the key given to cfg and cfgRead, c환경기본값 is the fallback when nothing is stored, and
    ''' c환경로딩값 keeps the string as loaded so Closing can tell whether anything changed.
    ''' </summary>
    Dim c환경키 As String '파일이름
    Dim c환경기본값 As String '기본문자열
    Dim c환경로딩값 As String '로딩값
    Dim frm출력 As frmPRINT
    Dim o지점고정 As C지점고정


    ''' <summary>
    ''' Packs the choices into one fixed-position string that Load reads back with SUBS. Positions
    ''' 1–2 hold the cb양식 index and 9–10 the cb품목정렬 index; every other position is one O/N flag.
    ''' That makes 21 characters, so ck소계 sits at position 11. The append order must stay in step
    ''' with the positions read in Load.
    ''' </summary>
    Private Sub JEGODAY_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim st As String = ""
        st = st + STRZERO(cb양식.SelectedIndex, 2)
        st += StrIF(ck전체출력.Checked, "O", "N")
        st += StrIF(rd입출고있는품목only.Checked, "O", "N")
        st += StrIF(ck제외.Checked, "O", "N")
        st += StrIF(ck이름없는.Checked, "O", "N")
        st += StrIF(rd기말재고.Checked, "O", "N")
        st += StrIF(ck자유품목제외.Checked, "O", "N")
        st = st + STRZERO(cb품목정렬.SelectedIndex, 2)
        st += StrIF(ck소계.Checked, "O", "N")
        st += StrIF(ck관리코드출력.Checked, "O", "N")
        st += StrIF(rd입출고OR재고있는품목only.Checked, "O", "N")
        st += StrIF(rdonly해제.Checked, "O", "N")
        st += StrIF(rd입출고AND재고있는품목only.Checked, "O", "N")
        st += StrIF(ck오늘.Checked, "O", "N")
        st += StrIF(ck소계만출력.Checked, "O", "N")
        st += StrIF(rd입출고없고재고있는품목only.Checked, "O", "N")
        st += StrIF(rd마이너스현재고only.Checked, "O", "N")
        st += StrIF(ck마이너스재고제외.Checked, "O", "N")
        st += StrIF(ck한건소계표시.Checked, "O", "N")
        ' The setting is written only when the string differs from the one loaded.
        If c환경로딩값 <> st Then Call cfg(c환경키, st)
        ' Stops a running build so the worker does not keep going after the form is gone.
        If Not th작업 Is Nothing Then th작업.Abort()
    End Sub

    Private Sub JEGODAY_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        btSQL고속인쇄.Visible = True
        AddHandler lst지점.ColumnClick, AddressOf Me.lstColumnClick
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt양식변경, bt인쇄, bt일괄선택, bt일괄취소, bt종료, bt출력대분류)
        End If
        TabPage1.BackColor = Me.BackColor
        TabPage2.BackColor = Me.BackColor
        ' Each DataSource must be bound before Load restores its SelectedIndex from the saved
        ' string.
        cb양식.DataSource = a양식목록
        cb양식.MaxDropDownItems = 20
        bt양식변경.Visible = ChkPass("일계표양식변경", 70, "")
        cb재고평가법.DataSource = New String() {"최종매입원가/ 품목등록원가", "최저매입원가 / 품목등록원가", "최고매입원가 / 품목등록원가", "전체평균매입원가 / 품목등록원가", "계정과목별평균매입원가 / 품목등록원가"}
        ' svFJEGOGUM counts from 1 and the list counts from 0, so a stored 1 selects the first
        ' valuation method.
        cb재고평가법.SelectedIndex = svFJEGOGUM - 1
        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20
        Call o지점고정.F지점준비(Me.lst지점, Me.rd본사, Me.rd지점, Me.rd본지점, Me.Tab지점, gb본지점선택)
        c환경로딩값 = cfgRead(c환경키, c환경기본값, "") '불러오기
        ' If nothing is stored, the defaults in c환경기본값 are parsed instead, so the SUBS reads below
        ' always get a string.
        If c환경로딩값 = "" Then c환경로딩값 = c환경기본값
        cb양식.SelectedIndex = CInt(drVAL(SUBS(c환경로딩값, 1, 2), True))
        ck전체출력.Checked = BooIF(SUBS(c환경로딩값, 3, 1) = "O", True, False)
        rd입출고있는품목only.Checked = BooIF(SUBS(c환경로딩값, 4, 1) = "O", True, False)
        ck제외.Checked = BooIF(SUBS(c환경로딩값, 5, 1) = "O", True, False)
        ck이름없는.Checked = BooIF(SUBS(c환경로딩값, 6, 1) = "O", True, False)
        rd기말재고.Checked = BooIF(SUBS(c환경로딩값, 7, 1) = "O", True, False)
        ck자유품목제외.Checked = BooIF(SUBS(c환경로딩값, 8, 1) = "O", True, False)
        cb품목정렬.SelectedIndex = CInt(drVAL(SUBS(c환경로딩값, 9, 2), True))
        ck소계.Checked = BooIF(SUBS(c환경로딩값, 11, 1) = "O", True, False)
        ck관리코드출력.Checked = BooIF(SUBS(c환경로딩값, 12, 1) = "O", True, False)
        rd입출고OR재고있는품목only.Checked = BooIF(SUBS(c환경로딩값, 13, 1) = "O", True, False)
        rdonly해제.Checked = BooIF(SUBS(c환경로딩값, 14, 1) = "O", True, False)
        rd입출고AND재고있는품목only.Checked = BooIF(SUBS(c환경로딩값, 15, 1) = "O", True, False)
        ck오늘.Checked = BooIF(SUBS(c환경로딩값, 16, 1) = "O", True, False)
        ck소계만출력.Checked = BooIF(SUBS(c환경로딩값, 17, 1) = "O", True, False)
        rd입출고없고재고있는품목only.Checked = BooIF(SUBS(c환경로딩값, 18, 1) = "O", True, False)
        rd마이너스현재고only.Checked = BooIF(SUBS(c환경로딩값, 19, 1) = "O", True, False)
        ck마이너스재고제외.Checked = BooIF(SUBS(c환경로딩값, 20, 1) = "O", True, False)
        ck한건소계표시.Checked = BooIF(SUBS(c환경로딩값, 21, 1) = "O", True, False)
        ' Six of the radio buttons and rdonly해제 form one exclusive choice. If none of the six came
        ' out checked, for example from a default or short string, rdonly해제 is selected so that
        ' one choice is always set.
        If rd기말재고.Checked = False And _
        rd입출고있는품목only.Checked = False And _
         rd입출고OR재고있는품목only.Checked = False And _
          rd입출고AND재고있는품목only.Checked = False And _
           rd입출고없고재고있는품목only.Checked = False And _
           rd마이너스현재고only.Checked = False Then
            rdonly해제.Checked = True
        End If
        If MAINWORK = "+" Then Call F라이트제한()
        Dim 분류, 품목조건 As String : 분류 = "" : 품목조건 = ""
        Call PART아이디별LOAD(분류, 품목조건)
        ' When PART아이디별LOAD returns a non-empty 분류, the 출력대분류 button is hidden.
        If 분류.Length > 0 Then bt출력대분류.Visible = False
        is로드완료 = True
        Call GET날짜구하기(sender, e)
    End Sub

    ''' <summary>
    ''' In light mode this forces form index 11 and disables the option group and branch tabs.
    ''' 작업모드설정 calls it after re-enabling controls, so the restriction is applied again after every
    ''' run.
    ''' </summary>
    Public Sub F라이트제한()
        If MAINWORK = "+" Then '라이트
            cb양식.SelectedIndex = 11
            gb선택사항.Enabled = False
            Me.Tab지점.Enabled = False
        End If
    End Sub

    Public Sub lstColumnClick(ByVal o As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' A new comparer is set on every header click, so the list is re-sorted by whichever
        ' column was clicked last.
        Me.lst지점.ListViewItemSorter = New ListViewItemComparer(e.Column)
        Me.lst지점.Sort()
    End Sub
    '[E-N-D] 

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        진행바갱신()
        ' Elapsed seconds since the job started; the label is left alone until at least one second
        ' has passed.
        Dim nSEC As Integer = ToSECOND(Now) - n작업시작초
        If nSEC > 0 Then lbTIME.Text = ToTIME(nSEC, False)
        If is작업완료 = True Then
            Call 작업모드설정(False)
            ' When the 진행바표시 setting is 0, the preview opens as an MDI child of n메인폼; otherwise it
            ' opens as a free window.
            If cfg숫자("진행바표시", , "") = 0 Then
                frm출력.MdiParent = n메인폼
            End If
            frm출력.Show()
        End If
    End Sub

    Private Sub 진행바갱신()
        ' Skips the update when Maximum is not positive, which would divide by zero, or when n진행바
        ' is past Maximum, which ProgressBar.Value rejects. For example, n진행바 25 with Maximum 200
        ' shows 12.5%.
        If PBar1.Maximum <= 0 Or n진행바 > PBar1.Maximum Then Exit Sub
        PBar1.Value = n진행바
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1)
        lbPer.Text += "%"
    End Sub

    Private Sub 작업모드설정(ByVal nMODE As Boolean)
        GC.Collect()
        is작업완료 = False
        ' True starts the timer and locks every input group; False stops the timer and unlocks
        ' them.
        Timer1.Enabled = nMODE
        Tab지점.Enabled = Not nMODE
        bt인쇄.Enabled = Not nMODE
        gb선택사항.Enabled = Not nMODE
        gb포함조건.Enabled = Not nMODE
        gb출력기간.Enabled = Not nMODE
        If nMODE = True Then
            n작업시작초 = ToSECOND(Now)
            bt종료.Text = "작업중지"
            lb안내.Text = "진행중인 작업을 중지합니다."
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            bt종료.Text = "닫기(&Q)"
            lb안내.Text = ""
            If MAINWORK <> "+" Then
                Tab지점.Enabled = True
            End If
        End If
        Call F라이트제한()
        ' Resets the bar to zero in both directions, so each run starts from 0%.
        n진행바 = 0 '진행바
        Call 진행바갱신()
    End Sub

    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' The button caption doubles as the mode flag: 작업모드설정 sets these exact texts, so changing
        ' either caption in one place only breaks the close-or-stop choice.
        If bt종료.Text = "닫기(&Q)" Then
            Me.Close()
        Else
            th작업.Abort()
            Call 작업모드설정(False)
        End If
    End Sub
    '//[E-N-D]---------------------------------------------------------------------
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ablo = DTOC(dt1.Value, False, 0)
        ablp = DTOC(dt2.Value, False, 0)
        ' Printing stops here when DemoCheck rejects the chosen period.
        If DemoCheck(ablo, ablp, ablq, ablr, True) = False Then Exit Sub
        ' Builds the branch numbers from the list and radio buttons. If n본지점구분 comes back as -1, the
        ' form is put back in idle mode without starting a job.
        a지점번호 = o지점고정.JIGARR만들기(Me.lst지점, n본지점구분, Me.rd본사.Checked, Me.rd지점.Checked, False)
        If n본지점구분 = -1 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Call 작업모드설정(False)
            Exit Sub
        End If
        ' JEGOCHECK runs before work mode is entered, so a failed check leaves the controls
        ' enabled.
        If JEGOCHECK(Nothing, Nothing) = False Then Exit Sub
        ' Printing only subtotals requires subtotals, so that choice also turns on ck소계.
        If ck소계만출력.Checked = True Then ck소계.Checked = True
        Call 작업모드설정(True)
        ' A new preview form is made for each run and added to al독립폼 before the thread starts; the
        ' timer shows it once is작업완료 turns True.
        frm출력 = New frmPRINT

        al독립폼.Add(New Object() {frm출력, ""})

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' F재고장부작성 runs on the worker thread, while Timer1 on the UI thread polls n진행바 and is작업완료 to
        ' update the screen.
        th작업 = New Threading.Thread(AddressOf Me.F재고장부작성)
        th작업.Start()
    End Sub
    '//[E-N-D]---------------------------------------------------------------------

End Class
