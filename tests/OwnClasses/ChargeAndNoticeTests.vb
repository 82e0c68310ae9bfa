Imports VelnoLia

''' <summary>
''' Desk전자충전관리's charge (충전하기) on the test's own iMSN and 거래처 tables, and DrNoticeSchecdule's shape check
''' of an edited list cell.
''' </summary>
Public Class ChargeAndNoticeTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The customer's details are kept for the charge, and the charge writes the order's 충전정보 and the
    ''' customer's 충전화일 (5000 before + 3000 charged).
    ''' </summary>
    <Fact>
    Public Sub 충전은_주문과_거래처에_저장된다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE iMSN4857 (번호 INTEGER PRIMARY KEY, 다구성 TEXT, 입금여부 TEXT, 충전정보 TEXT, 충전기존 INTEGER)")
        ProgramStart.Run(db, "INSERT INTO iMSN4857 VALUES (1, '', '', '', 0)")
        ProgramStart.Run(db, "CREATE TABLE 거래처4857 (글번호 INTEGER PRIMARY KEY, 기존잔액 INTEGER, 충전화일 INTEGER)")
        ProgramStart.Run(db, "INSERT INTO 거래처4857 VALUES (1, 0, 0)")
        Dim host As String = config.HostConnStr
        Dim f As New Desk전자충전관리
        Try
            config.HostConnStr = db
            f.write거래처정보("1", "DAGUK") : f.write거래처정보("4857", "VCODE")
            f.write거래처정보("5000", "JCHARGE") : f.write거래처정보("3000", "CHARGE")
            ProgramStart.SetField(f, "현재주문순번", 4857) : ProgramStart.SetField(f, "현재주문", New COrderMsn)
            Assert.True(CBool(ProgramStart.Invoke(f, "충전하기")))
        Finally
            config.HostConnStr = host
            f.Dispose()
        End Try
        Assert.NotEqual("", CStr(ProgramStart.Run(db, "SELECT 충전정보 FROM iMSN4857")).Trim)
        Assert.Equal(8000L, CLng(ProgramStart.Run(db, "SELECT 충전화일 FROM 거래처4857")))
    End Sub

    ''' <summary>
    ''' An edited list cell is checked in the shape the list holds it: dates as 2024-05-01, times as 09:30.
    ''' </summary>
    <Fact>
    Public Sub 일정목록의_날짜와_시간은_저장된_모양으로_고친다()
        Dim f As New DrNoticeSchecdule
        Dim i As Integer = 0
        For Each n In {"C_column1", "C_column2", "C_column3", "C_column4", "C_column5", "C_column6", "C_column7", "C_column8"}
            ProgramStart.SetField(f, n, i) : i += 1
        Next
        Assert.True(f.F형식오류체크(3, "2024-05-01"))
        Assert.True(f.F형식오류체크(4, "09:30"))
        f.Dispose()
    End Sub

End Class
