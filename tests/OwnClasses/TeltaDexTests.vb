Imports VelnoLia

''' <summary>
''' The bank transfer screen (DeskTeltaDex10), opened as DeskTeltaDex's transfer button opens it: the holder lookup
''' writes its request to a file in the InternetBanking folder, and the poll reads the bot's answer from its result file.
''' </summary>
Public Class TeltaDexTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    <Fact>
    Public Sub 예금주조회는_요청파일을_쓰고_결과파일의_예금주를_보인다()
        Dim folder As String = IO.Path.Combine(Application.StartupPath, "InternetBanking", "Result")
        IO.Directory.CreateDirectory(folder)
        ProgramStart.LogIn()
        Dim f As DeskTeltaDex10 = CType(util.F독립폼관리(New DeskTeltaDex10(), "", False, False), DeskTeltaDex10)
        Application.DoEvents()
        Try
            Dim path = Function(name As String) CStr(ProgramStart.GetField(f, name))
            f.tb예금주계좌.Text = "1002-123-456789"
            Try
                f.bt예금주.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' The bot (JsonAldavelBot.jar) is not here, so starting it fails after the request is written.
            End Try
            Assert.Contains("'2' : '1002-123-456789'", IO.File.ReadAllText(path("s입력폴더")))
            IO.File.WriteAllText(path("s결과폴더"), "{""data"" : ""홍길동""}")
            ProgramStart.Invoke(f, "tm결과찾기_Tick", Nothing, EventArgs.Empty)
            Assert.Equal("홍길동", f.lb예금주.Text)
        Finally
            ProgramStart.Done(f)
            IO.Directory.Delete(IO.Path.GetDirectoryName(folder), True)
        End Try
    End Sub

    ''' <summary>
    ''' J_CustTeltaDex's expense slip (경비전표저장) writes the ticked row as one line of the year's SALBUNSD table, each
    ''' value in its own column, and stamps the row's SALBUN record with the slip number.
    ''' </summary>
    <Fact>
    Public Sub 경비전표는_행을_제_칸에_저장한다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE SALBUNSD91 (UNIQ INTEGER PRIMARY KEY, 번호 INTEGER, DT_date TEXT, CUST INTEGER, SCODE INTEGER, SNAME TEXT, 수량단가 DOUBLE, 수량 DOUBLE, 금액 DOUBLE, 부가세 DOUBLE, CUSTTD DOUBLE, CSTAXTD DOUBLE, 환율 DOUBLE, 환율일자 TEXT, 단위 TEXT, 메모1 TEXT, 순번 INTEGER, 분류 INTEGER, 규격 TEXT, 명칭 TEXT, 출고단가 DOUBLE, 출고금액 DOUBLE, 반품수량 DOUBLE, 메모번호 TEXT, 담당자 INTEGER, 매출구분 INTEGER, 입력자 INTEGER, 입력일시 INTEGER, 변경자 INTEGER, 변경일시 INTEGER, 선택 INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE SALBUN (UNIQ INTEGER PRIMARY KEY, 번호 INTEGER, DT_date TEXT, 발행처 INTEGER, 메모1 TEXT)")
        ProgramStart.Run(db, "INSERT INTO SALBUN VALUES (1, 501, '91010100', 0, '')")
        Dim f As New J_CustTeltaDex
        Try
            ProgramStart.SetField(f, "mfp유틸", ProgramStart.Columns(f.fp, 1, "#STACKER", "#NAM", "#사이즈", "#B", "#NUM", "#POSULL"))
            f.fpS.Cells(0, 0).Text = "501" : f.fpS.Cells(0, 1).Text = "사무용품" : f.fpS.Cells(0, 3).Text = "X-91010100"
            f.lb거래처코드.Text = "7" : f.lb품목코드.Text = "3" : ProgramStart.SetField(f, "mOrder번호", "5")
            CType(f.GetType().GetProperty("lb사원코드1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Label).Text = "5"
            ProgramStart.SetField(f, "mFindField", New String() {"", "적요"}) : ProgramStart.SetField(f, "mFindItem", New Object() {"", "사무용품"})
            ProgramStart.SetField(f, "mPara금액", 11000) : ProgramStart.SetField(f, "mJunNo", 1)
            ' The program's own OleDb stand-in, not the one compiled into the tests.
            Using conn = CType(ProgramStart.OwnConnection(db), IDbConnection)
                ProgramStart.Invoke(f, "경비전표저장", "0", 77, conn, conn.CreateCommand)
            End Using
            Assert.Equal("사무용품", ProgramStart.Run(db, "SELECT 명칭 FROM SALBUNSD91 WHERE 번호 = 77 AND CUST = 7 AND SCODE = 3 AND 순번 = 1 AND 담당자 = 5 AND 출고단가 = 0 AND 매출구분 = 12"))
            Assert.Equal(77, CInt(ProgramStart.Run(db, "SELECT 발행처 FROM SALBUN WHERE UNIQ = 1")))
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' J_CustTeltaDex1906: clearing a customer's ERP code (0) saves the cleared code, and cancelling a pickup clears
    ''' the pickup of the active row's reservation in 외래접수.
    ''' </summary>
    <Fact>
    Public Sub ERP코드해제와_수령취소는_데이터베이스에_저장된다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE ALDAVEL_CUST1 (번호 INTEGER PRIMARY KEY, 거래처코드 TEXT, ERP차변코드 INTEGER, ERP차변명 TEXT)")
        ProgramStart.Run(db, "INSERT INTO ALDAVEL_CUST1 VALUES (1, 'C01', 35, '35')")
        ProgramStart.Run(db, "CREATE TABLE 외래접수 (예약번호 TEXT PRIMARY KEY, 환자명 TEXT, 약수령시간 INTEGER, 다음약수령시간 TEXT)")
        ProgramStart.Run(db, "INSERT INTO 외래접수 VALUES ('R-100', '홍길동', 930, '1400')")
        Dim f As New J_CustTeltaDex1906
        Try
            Dim cols = ProgramStart.Columns(f.fp, 1, "거래처코드", "ERP차변명", "환자명", "수령시간", "예약번호", "약수령시간", "다음약수령시간")
            ProgramStart.SetField(f, "aapd", cols) : ProgramStart.SetField(f, "mfpH", cols)
            f.fpS.Cells(0, 0).Text = "C01" : f.fpS.Cells(0, 2).Text = "홍길동" : f.fpS.Cells(0, 4).Text = "R-100"
            ProgramStart.SetField(f, "변경", True)
            ProgramStart.Invoke(f, "F거래처ERP코드저장", 0, 0, "")
            Assert.Equal(0, CInt(ProgramStart.Run(db, "SELECT ERP차변코드 FROM ALDAVEL_CUST1 WHERE 번호 = 1")))

            ProgramStart.Answers("상병 수령취소 확인") = DialogResult.Yes
            ProgramStart.Invoke(f, "F_btn수령확인_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, CInt(ProgramStart.Run(db, "SELECT 약수령시간 FROM 외래접수 WHERE 예약번호 = 'R-100'")))
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' J_CustTeltaDex1906's submission of a bank result file (main_TeltaDex제출): when a row of the file fails, none
    ''' of the file's rows stay in the master table, so the file can be run again.
    ''' </summary>
    <Fact>
    Public Sub 결과파일의_한_행이_실패하면_아무_행도_남지_않는다()
        Dim db = ProgramStart.Database
        Dim names = {"청구년월", "출금이체파일생성번호", "CMS상품명", "CMS계약번호", "출금동의키", "CMS순번", "CMS코드", "이체결과코드", "이체결과내용", "이체결과내용구분코드", "이체결과입금은행코드", "이체결과입금계좌번호", "이체결과이체금액", "수납번호", "수납구분", "입력시스템번호", "처리일자", "처리시간", "증권번호", "피보험자", "납부자", "계좌번호", "예금주", "수납금액", "수납금액2", "출금금액", "최초입력일", "수정일자", "수정자", "취소일자", "입력지점코드", "입력부서전화번호", "수납자"}
        ProgramStart.Run(db, "CREATE TABLE MERP_출금이체파일납부자관리와출금동의마스타 (구분코드 INTEGER, " & String.Join(" TEXT, ", names) & " TEXT)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS T_02수집History (대표사업자번호 TEXT, kind INTEGER, mdate TEXT, mID TEXT, msuMDate TEXT, msuMID TEXT, showYN TEXT, logTime TEXT, col2 TEXT, T_01사업자번호Autokey INTEGER)")
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "TeltaDexTests_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim row = Function(month As String, no As String) "<결과정보>" & month & "<증권번호>" & no & "</증권번호><청약금>1000</청약금><건정감대보험료>0</건정감대보험료><순보험료>1000</순보험료><분납회차>1</분납회차><분납금액>1000</분납금액><분납종료월>202412</분납종료월><피보험자>김</피보험자><납부자>김</납부자><계좌번호>111</계좌번호><은행코드>004</은행코드><예금주>김</예금주></결과정보>"
        ' The second row has no 청구년월, so it fails after the first row's insert.
        IO.File.WriteAllText(IO.Path.Combine(folder, "result.xml"), "<응답><헤더><처리일자>20240105</처리일자><처리시간>101500</처리시간><파일건수_x002B_2>4</파일건수_x002B_2></헤더><요약><건수>2</건수></요약>" & row("<청구년월>209101</청구년월>", "123") & row("", "124") & "</응답>")
        Dim saved = {J_config.resultFilePath, J_config.landefenFolderPath}
        Dim f As New J_CustTeltaDex1906
        Try
            J_config.resultFilePath = IO.Path.Combine(folder, "result.xml") : J_config.landefenFolderPath = folder
            ProgramStart.SetField(f, "bankid", "88") : ProgramStart.SetField(f, "sendGubun", "S1") : ProgramStart.SetField(f, "출금이체일자", "20240105") : ProgramStart.SetField(f, "자동이체신청만료일시", "20241231")
            ProgramStart.Invoke(f, "main_TeltaDex제출")
            Assert.Equal(0, CInt(ProgramStart.Run(db, "SELECT COUNT(*) FROM MERP_출금이체파일납부자관리와출금동의마스타 WHERE 증권번호 = '123'")))
        Finally
            J_config.resultFilePath = saved(0) : J_config.landefenFolderPath = saved(1)
            f.Dispose()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Class
