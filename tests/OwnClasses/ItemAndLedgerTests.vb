Imports System.Reflection
Imports VelnoLia

''' <summary>
''' The customer card with a photo (GuraeGetPic) saving a record read from a multi-connection database, and the item
''' card's management-code buttons (ItemGet), run by their handlers on the test's own tables.
''' </summary>
Public Class ItemAndLedgerTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Const NP As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Private Shared Function Box(ByVal o As Object, ByVal name As String) As TextBox
        Return CType(o.GetType().GetProperty(name, NP).GetValue(o, Nothing), TextBox)
    End Function

    ''' <summary>
    ''' A record opened from multi-connection entry 1 is saved there: its row in that database gets the new name.
    ''' </summary>
    <Fact>
    Public Sub 멀티커넥션에서_읽은_거래처는_그_DB에_저장된다()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "h5multi_" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim multi As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file
        Dim cat As New ADOX.Catalog
        cat.Create(multi)
        Dim cols As New List(Of String) From {"CODE_NAME", "CODE_NIQ", "CODE_IPADDR", "CODE_URL", "CODE_FILE", "CODE_POS", "CODE_KAME", "CODE_LOGIN", "CODE_SERVER", "CODE_LASTLOG", "CODE_STOP", "CODE_ID", "CODE_PROBLEM", "CODE_SOLVE", "CODE_CAU", "CODE_XX", "CODE_YY", "CODE_ZZ", "CODE_AA", "CODE_BB", "CODE_ORDER", "CODE_COMMENU", "CODE_DAB", "CODE_MONEY", "CODE_MONEY1", "CODE_PLUS", "CODE_ETC", "CODE_ALC", "CODE_JP", "CODE_JG", "CODE_ARP", "CODE_IO", "CODE_GUN", "CODE_GUNM", "CODE_GUNT", "CODE_CODE", "CODE_GUBUN", "CODE_LOCK"}
        For i As Integer = 1 To 22
            If i <> 7 Then cols.Add("CODE_ETC" & i)
        Next
        For i As Integer = 1 To 20
            cols.Add("CODE_Q" & i)
        Next
        ProgramStart.Run(multi, "CREATE TABLE CODE_GURAE (CODE int NOT NULL PRIMARY KEY," & String.Join(",", cols.Select(Function(c) c & " nvarchar(255)")) & ")")
        ProgramStart.Run(multi, "INSERT INTO CODE_GURAE (CODE, CODE_NAME) VALUES (5, '옛상호')")
        ProgramStart.Run(multi, "CREATE TABLE 작업로그 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,정보 nvarchar(255),항번 int,테이블 int,날자 nvarchar(8),포인터 int,DB int,길이 int,User nvarchar(255),당초금액 decimal(18,2),변경금액 decimal(18,2),당초수량 decimal(18,2),변경수량 decimal(18,2),다른룸번호 int,다른항목코드 int,다른금액 decimal(18,2),권한 nvarchar(255),IP int,비고2 nvarchar(255),구분 int)")

        ' What 초기화1 leaves after reading the record: its copy of the row's other columns and the loaded name.
        Dim copy As New DataTable
        For Each c In {"최근계약일", "존속시작일", "존속만료일", "임대만료", "대대료율", "대수수료율", "선수금", "최근수금일", "최근갱신월", "기타", "비고2", "비고3", "지급방법", "대당비고", "최종접속일", "선수금1", "대대금1", "대당비고1", "유지보수기본료", "유지보수만기일", "유지보수계약금", "유지보수수금일", "유지보수적용월", "소모품적용월", "연결계정"}
            copy.Columns.Add(c)
        Next
        For i As Integer = 1 To 20
            copy.Columns.Add("면" & i)
        Next
        copy.Rows.Add()
        Dim saved As ArrayList = config.al멀티커넥션
        config.al멀티커넥션 = New ArrayList From {New Object() {config.ini, config.ConnStr, "본점", "", 0}, New Object() {config.ini, multi, "지점", "", 0}}
        Dim f As New GuraeGetPic("수정", 5, 1, 1)
        Try
            Box(f, "tb상호").Text = "새상호" : Box(f, "tb사업자번호").Text = ""
            ProgramStart.SetField(f, "s원상호", "새상호") : ProgramStart.SetField(f, "s원사업자번호", "")
            ProgramStart.SetField(f, "dt거래처사본", copy) : ProgramStart.SetField(f, "dt거래처원본", New DataTable) : ProgramStart.SetField(f, "tqp", "h5거래처")
            ProgramStart.Invoke(f, "bt저장_Click", Nothing, EventArgs.Empty)
        Finally
            config.al멀티커넥션 = saved
            f.Dispose()
        End Try
        Assert.Equal("새상호", ProgramStart.Run(multi, "SELECT CODE_NAME FROM CODE_GURAE WHERE CODE = 5"))
        IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' Both management-code buttons warn of a duplicate when their UPDATE finds other items with that code, and report
    ''' the change when none has it.
    ''' </summary>
    <Fact>
    Public Sub 관리코드_버튼은_같은_코드의_품목이_있으면_중복을_알린다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS 품목 (관리번호 nvarchar(40), 관리코드 nvarchar(40), 비고1 nvarchar(255))")
        ProgramStart.Run(db, "INSERT INTO 품목 (관리번호, 관리코드, 비고1) VALUES ('', 'H5-관리', '')")
        Dim f As New ItemGet("", 7)
        Dim before As Integer
        Try
            Box(f, "tb관리코드").Text = "H5-관리"
            Box(f, "tb비고").Text = "H5-없는코드"
            SyncLock ProgramStart.Messages
                before = ProgramStart.Messages.Count
            End SyncLock
            ProgramStart.Invoke(f, "xvc", Nothing, EventArgs.Empty)
            ProgramStart.Invoke(f, "xvd", Nothing, EventArgs.Empty)
        Finally
            f.Dispose()
        End Try
        SyncLock ProgramStart.Messages
            Assert.Equal({"확인: 중복되는 관리코드가 있습니다", "확인: 관리코드 변경"}, ProgramStart.Messages.Skip(before).Where(Function(m) m.StartsWith("확인: ")).ToArray)
        End SyncLock
        Assert.Equal("7", ProgramStart.Run(db, "SELECT 관리번호 FROM 품목 WHERE 관리코드 = 'H5-관리'"))
    End Sub

End Class
