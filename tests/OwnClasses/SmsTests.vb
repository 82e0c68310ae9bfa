Imports VelnoLia

''' <summary>
''' The SMS screens on the test's own tables: SMS_kt_New's message list (CID읽기DB), SMSimg's recount of the month's
''' sent messages (F송신건수재계산), and SMSlogin's automatic login to the SMS server (SMS자동서버로그인). The SMS, LMS
''' and host databases are all the test's database here.
''' </summary>
Public Class SmsTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' With XDB "2" the list reads SMSH_INIT_OUT: a sent message there fills a row with its number, time and text.
    ''' </summary>
    <Fact>
    Public Sub XDB2의_문자목록은_보낸_문자로_채워진다()
        Dim db = ProgramStart.Database
        Dim xdb As String = config.XDB
        ProgramStart.Run(db, "CREATE TABLE SMSH_INIT_OUT (SMSH_INIT_OUT_IDX INTEGER, RECV_IDX TEXT(20), RECV_STRING TEXT(50), REG_TEL1_IDX INTEGER, REG_TEL1 TEXT(20), SEND_IDX INTEGER, RECV_TIME TEXT(30), RECV_MESSAGE TEXT(200), SEND_COUNT INTEGER, LAST_TIME TEXT(30))")
        config.XDB = "2"
        Try
            Dim sent As String = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ProgramStart.Run(db, "INSERT INTO SMSH_INIT_OUT VALUES (1, '', '한빛상사', 7, '01012345678', 501, ?, '주문이 접수되었습니다', 2, '')", sent)
            Using f As New SMS_kt_New
                f.CID읽기DB()
                Assert.Equal(1, f.lstitem.RowCount)
                Assert.Equal({"501", sent, "주문이 접수되었습니다"}, {f.lstitem.Cells(0, 0).Text, f.lstitem.Cells(0, 2).Text, f.lstitem.Cells(0, 3).Text})
            End Using
        Finally
            config.XDB = xdb
            ProgramStart.Run(db, "DROP TABLE SMSH_INIT_OUT")
        End Try
    End Sub

    ''' <summary>
    ''' The recount runs up to the host's current month and stores the pending messages: one short message waiting in
    ''' the log counts once as SMS and three times as LMS (the same log here), so the month's sent count becomes 4.
    ''' </summary>
    <Fact>
    Public Sub 송신건수재계산은_대기중인_문자를_세어_발송한건수에_넣는다()
        Dim db = ProgramStart.Database
        Dim saved() As String = {config.HostConnStr, config.SMSConnStr, config.LMSConnStr}
        Dim quota As DataTable = config.pSMS테이블
        ProgramStart.Run(db, "CREATE TABLE SMS테이블 (기준년월 INTEGER, 발송한건수 INTEGER, 한도건수 INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE sms발송내역 (발송상태 TEXT(10), 접수번호 TEXT(20), 메시지구분 TEXT(10))")
        config.HostConnStr = db : config.SMSConnStr = db : config.LMSConnStr = db
        Try
            ProgramStart.Run(db, "INSERT INTO SMS테이블 VALUES (202405, 0, 1000)")
            ProgramStart.Run(db, "INSERT INTO sms발송내역 VALUES ('대기', 'A1', 'SMS')")
            config.pSMS테이블 = New DataTable
            config.pSMS테이블.Columns.Add("기준년월", GetType(Integer))
            config.pSMS테이블.Rows.Add(202405)
            Using f As New SMSimg
                Assert.True(f.F송신건수재계산())
            End Using
            Assert.Equal(4, CInt(ProgramStart.Run(db, "SELECT 발송한건수 FROM SMS테이블")))
        Finally
            config.HostConnStr = saved(0) : config.SMSConnStr = saved(1) : config.LMSConnStr = saved(2)
            config.pSMS테이블 = quota
            ProgramStart.Run(db, "DROP TABLE SMS테이블")
            ProgramStart.Run(db, "DROP TABLE sms발송내역")
        End Try
    End Sub

    ''' <summary>
    ''' The stored SMS id and password of a user with no failed logins log in automatically.
    ''' </summary>
    <Fact>
    Public Sub 저장된_아이디와_패스워드로_자동로그인한다()
        Dim db = ProgramStart.Database
        Dim saved() As String = {config.HostConnStr, config.svCOMPANY, config.svCOMPNO, util.cfgRead("SMSID", "", ""), util.cfgRead("SMSPW", "", "")}
        Dim quota As DataTable = config.pSMS테이블
        ProgramStart.Run(db, "CREATE TABLE 사용자 (군번 TEXT(20), 주민번호 TEXT(20), 식별번호 INTEGER, 상급부대 TEXT(50), 사번 TEXT(20), sms아이디 TEXT(20), sms패스워드 TEXT(20), sms로그인횟수 INTEGER)")
        config.HostConnStr = db : config.svCOMPANY = "한빛상사" : config.svCOMPNO = "1234567890"
        Try
            ProgramStart.Run(db, "INSERT INTO 사용자 VALUES ('', '', 1, '한빛상사', '1234567890', 'hanbit', 'pw1234', 0)")
            util.cfg("SMSID", "hanbit") : util.cfg("SMSPW", "pw1234")
            Dim before As Integer = ProgramStart.Messages.Count
            Using f As New SMSlogin
                Assert.True(f.SMS자동서버로그인(False))
            End Using
            Assert.Empty(ProgramStart.Messages.Skip(before))
        Finally
            config.HostConnStr = saved(0) : config.svCOMPANY = saved(1) : config.svCOMPNO = saved(2)
            util.cfg("SMSID", saved(3)) : util.cfg("SMSPW", saved(4))
            config.pSMS테이블 = quota
            ProgramStart.Run(db, "DROP TABLE 사용자")
        End Try
    End Sub

End Class
