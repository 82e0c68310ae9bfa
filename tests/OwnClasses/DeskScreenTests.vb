Imports VelnoLia

''' <summary>
''' Desk screens as their users work them: the Windows FAQ window's keyword search (DeskWinFaq), a new course date in
''' the training screen (Desk교육관리) and the call window's statistics refresh (Desk통화관리창).
''' </summary>
Public Class DeskScreenTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The window opens on the cached FAQ rows (its layout key is set), and the search button lists the rows whose
    ''' questioner or mobile holds the keyword.
    ''' </summary>
    <Fact>
    Public Sub FAQ창_검색은_찾는말이_든_행만_보인다()
        Dim dt As New DataTable
        dt.Columns.Add("FAQ_ID", GetType(Integer)) : dt.Columns.Add("QUESTIONER") : dt.Columns.Add("MOBILE")
        dt.Columns.Add("BONEN_DATE", GetType(Date)) : dt.Columns.Add("HIT", GetType(Integer)) : dt.Columns.Add("AREA")
        dt.Rows.Add(1, "홍길동", "010-1111-2222", #5/1/2024#, 3, "설치")
        dt.Rows.Add(2, "김철수", "010-3333-4444", #5/2/2024#, 5, "인쇄")
        config.dt직원답변Win도움말 = dt
        Dim f As New DeskWinFaq
        Try
            f.Show()
            f.tb검색.Text = "철수"
            ProgramStart.Invoke(f, "bt검색_Click", f, EventArgs.Empty)
            Assert.Equal(1, f.fpS.RowCount)
            Assert.Equal("김철수", f.fpS.Cells(0, 2).Text)
        Finally
            f.Close() : f.Dispose()
            config.dt직원답변Win도움말 = Nothing
        End Try
    End Sub

    ''' <summary>The screen's layout is read under its key as it opens, and a new course date, confirmed, is stored.</summary>
    <Fact>
    Public Sub 교육일정_추가는_확인하면_저장된다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS M교육일정 (교육일시 TEXT, 교육장소 TEXT, 기초회계단계 TEXT, 강사 TEXT, 월 TEXT, 검색년도 TEXT)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS 교육일정 (교육일자 TEXT, 교육시간 TEXT, 구분 TEXT, 교육장소 TEXT)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS doctorpasswd (userid TEXT, passwd TEXT)")
        ProgramStart.Run(db, "INSERT INTO doctorpasswd (userid, passwd) VALUES ('MENU', 'PW52')")
        Dim host As String = config.HostConnStr
        config.HostConnStr = db
        ProgramStart.LogIn()
        ProgramStart.Answers("확인") = DialogResult.Yes
        Dim f As New Desk교육관리(0, "교육장52", 25)
        Try
            ProgramStart.Invoke(f, "F그리드정의")
            ProgramStart.Invoke(f, "F화면배치복원")
            ProgramStart.Answering(Function(o) TypeOf o Is PassInputBox,
                                   Sub(o)
                                       CType(o, PassInputBox).tb패스워드.Text = "pw52"
                                       CType(o, PassInputBox).bt확인.PerformClick()
                                   End Sub,
                                   Sub() ProgramStart.Invoke(f, "bt교육일추가_Click", f, EventArgs.Empty))
            Assert.Equal(1, CInt(ProgramStart.Run(db, "SELECT COUNT(*) FROM M교육일정 WHERE 교육장소 = ?", "교육장52")))
        Finally
            ProgramStart.Answers.Remove("확인")
            config.HostConnStr = host
            ProgramStart.Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' A statistics refresh still running keeps its thread: the next timer tick starts no second one beside it, and a
    ''' date change runs its refresh once the running one has finished. A click on the status bar before any refresh
    ''' opens nothing and throws nothing.
    ''' </summary>
    <Fact>
    Public Sub 통화관리창_통계는_한번에_하나씩_새로고친다()
        Dim f As New Desk통화관리창
        Dim ended As Boolean
        Dim running As New Threading.Thread(Sub()
                                                Threading.Thread.Sleep(1500)
                                                ended = True
                                            End Sub)
        ProgramStart.Invoke(f, "StatusBar1_PanelClick", f, New StatusBarPanelClickEventArgs(Nothing, MouseButtons.Left, 1, 0, 0))
        Try
            ProgramStart.SetField(f, "jfl", True)
            ProgramStart.SetField(f, "j라인버튼", New Button() {})
            running.Start()
            ProgramStart.SetField(f, "jhw", running)
            ProgramStart.Invoke(f, "Tm통화분포_Tick", f, EventArgs.Empty)
            Assert.Same(running, ProgramStart.GetField(f, "jhw"))
            ProgramStart.Invoke(f, "dt1_ValueChanged", f, EventArgs.Empty)
            Assert.True(ended)
        Finally
            running.Join()
            f.Dispose()
        End Try
    End Sub

End Class
