Imports VelnoLia

''' <summary>
''' Schedule's save of a new entry (bt저장 after 추가) into 일정관리; the statement print options (Tio거래표), whose ad
''' text colour and font are kept apart from the ad text when the dialog closes; and the slip search's batch job
''' (Tio전표찾기.일괄작업), which stops a slip with a pending request check before writing anything for it.
''' </summary>
Public Class ScheduleAndSlipFindTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>A new entry at 09:30 with a 5-minute alarm, repeated weekly, is stored with its title, time, repeat and alarm.</summary>
    <Fact>
    Public Sub 새_일정을_저장한다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS 일정관리 (ID INTEGER PRIMARY KEY, 등록자ID TEXT, 제목 TEXT, 시간 TEXT, 내용 TEXT, 링크ID INTEGER, 분류 TEXT, 날짜 TEXT, 공간 TEXT, 배경2 TEXT, 반복주기 INTEGER, 알람 TEXT)")
        ProgramStart.LogIn()
        Dim f As New Schedule
        f.cb시작시.Items.Add("09") : f.cb시작시.SelectedIndex = 0
        f.cb시작분.Items.Add("30") : f.cb시작분.SelectedIndex = 0
        f.cb알람.SelectedIndex = 2
        f.cb반복주기.SelectedIndex = 2
        f.cb휴일넘김.SelectedIndex = 0
        f.dtEdit.Value = New Date(2024, 3, 4)
        f.tb비고.Text = "거래처 방문"
        ProgramStart.SetField(f, "bl_추가", True)
        ' The screen's refresh after the save (F화면설정맨뒤) reads tables and the calendar that these steps don't make.
        Try
            ProgramStart.Invoke(f, "bt저장_Click", f, EventArgs.Empty)
        Catch ex As Reflection.TargetInvocationException
        End Try
        Assert.Equal(1L, CLng(ProgramStart.Run(db, "SELECT COUNT(*) FROM 일정관리 WHERE 등록자ID='MENU' AND 제목='거래처 방문' AND 시간 LIKE '%09:30' AND 반복주기=2 AND 알람 LIKE '2024-03-04 % 09:25'")))
        f.Dispose()
        ProgramStart.LogOut()
    End Sub

    ''' <summary>
    ''' The ad text colour and font the user picks stay where the statement print reads them (거래표KS색, 거래표KS폰트) when
    ''' the dialog closes, and ad line 1 keeps its text.
    ''' </summary>
    <Fact>
    Public Sub 광고_글자색과_폰트는_닫아도_남는다()
        Dim f As New Tio거래표
        f.tb광고1.Text = "봄맞이 할인"
        Dim font As New Font(FontFamily.GenericSansSerif, 12, FontStyle.Bold)
        For Each button In {"bt공지123색상_Click", "bt공지123폰트_Click"}
            ProgramStart.Answering(Function(o) o.GetType().Name = "DialogForm",
                                   Sub(d)
                                       Dim dialog = ProgramStart.GetField(d, "owner")
                                       If TypeOf dialog Is ColorDialog Then CType(dialog, ColorDialog).Color = Color.Red Else CType(dialog, FontDialog).Font = font
                                       d.DialogResult = DialogResult.OK
                                   End Sub,
                                   Sub() ProgramStart.Invoke(f, button, f, EventArgs.Empty))
        Next
        ProgramStart.Invoke(f, "Tio거래표_FormClosing", f, New FormClosingEventArgs(CloseReason.UserClosing, False))
        ' The close also asks the slip sheet to drop its next key; no slip sheet is open here.
        config.x스프레드_키_무력화요청 = False
        Assert.Equal(util.F컬러문자열생성(Color.Red), util.cfgRead("거래표KS색", "", ""))
        Assert.Equal(util.F폰트문자열생성(font), util.cfgRead("거래표KS폰트", "", ""))
        Assert.Equal("봄맞이 할인", config.cfgFCOMPB1)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' A slip whose sub-work row points at a request key with a pending check (TIOREQCHECK) stops the batch with the
    ''' message, and its sub-rows in TIOSHEETSUB stay unstamped.
    ''' </summary>
    <Fact>
    Public Sub 의뢰구간_미처리면_전표를_건드리지_않는다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS TIOSHEETSUB (sjazrljup TEXT, sjazrljuno INTEGER, sjazrljunup TEXT, sjazrlsa TEXT, sjatousa INTEGER, sjazrlblsur TEXT, sjazrlblchul TEXT, sjatoudate TEXT, sjatouno INTEGER, sjatouseq INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS TIOSUBPORT (sjadate TEXT, sjazrljuno INTEGER, sjazrlst INTEGER, sjatously INTEGER, sjazst TEXT, sjazrljunup TEXT, sjatousa INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS TIOSUBPORT24 (sjazrljup TEXT, sjazrljuno INTEGER, sjatously INTEGER, sjatousa INTEGER, sjazrlchulno TEXT, sjazst TEXT, sjajobu INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS TIOREQCHECK (sjazrljupo TEXT, sjazrljunup TEXT)")
        ' Slip 240115-01 / 3: one sub-work row (its request key 0115-01) and a pending check on its chain K7.
        ProgramStart.Run(db, "INSERT INTO TIOSUBPORT24 (sjazrljup, sjazrljuno, sjatously, sjazrlchulno) VALUES ('240115-01', 3, 0, 'K7|A')")
        ProgramStart.Run(db, "INSERT INTO TIOSHEETSUB (sjazrljup, sjazrljuno, sjazrljunup) VALUES ('240110-05', 1, '0115-01')")
        ProgramStart.Run(db, "INSERT INTO TIOREQCHECK (sjazrljupo, sjazrljunup) VALUES ('K7', '0115-01')")
        Dim f As New Tio전표찾기
        Dim columns As New fp유틸(f.Fp) With {.spFIELD = New String(,) {{"선택", "", ""}, {"전표번호", "", ""}, {"접수여부", "", ""}, {"접수일시", "", ""}, {"순번", "", ""}, {"상대전표", "", ""}, {"하회선", "", ""}, {"예약구분", "", ""}, {"진행상태", "", ""}}}
        ProgramStart.SetField(f, "fp그리드유틸", columns)
        f.fps.ColumnCount = 9 : f.fps.RowCount = 1
        f.fps.Cells(0, 0).Value = True
        f.fps.Cells(0, 1).Text = "1"
        f.fps.Cells(0, 2).Value = False
        f.fps.Cells(0, 3).Text = "20240115-01"
        f.fps.Cells(0, 4).Text = "3"
        f.fps.Cells(0, 5).Text = "0"
        f.fps.Cells(0, 6).Text = "0"
        f.fps.Cells(0, 8).Text = "1"
        ProgramStart.Answers("작업확인") = DialogResult.Yes
        Using cn = CType(ProgramStart.OwnConnection(db), IDisposable)
            ProgramStart.SetField(f, "ParamConn", cn)
            ProgramStart.Invoke(f, "일괄작업", 7, "처리요청")
        End Using
        ProgramStart.Answers.Remove("작업확인")
        Assert.Contains(ProgramStart.Messages, Function(m) m.StartsWith("접수번호 : 3 / K7"))
        Assert.Equal(1L, CLng(ProgramStart.Run(db, "SELECT COUNT(*) FROM TIOSHEETSUB WHERE sjazrljunup='0115-01' AND sjatousa IS NULL")))
        f.Dispose()
    End Sub

End Class
