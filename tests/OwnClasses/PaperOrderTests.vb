Imports VelnoLia

''' <summary>
''' Desk용지주문관리 on the test's own tables: the order sheet prices each item by its count (FAI시트표시), and the
''' approval message (F메시지등록) records in the order's log whether it was approved or not.
''' </summary>
Public Class PaperOrderTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>Three sheets of kind 라 are billed as three times the sheet price (495 × 3).</summary>
    <Fact>
    Public Sub 주문시트는_장수만큼_금액을_매긴다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS DR_약어 (거래처 TEXT, 계정구분 TEXT, 출력물 TEXT, 일자 TEXT, 약어 TEXT)")
        ProgramStart.Run(db, "INSERT INTO DR_약어 VALUES ('', '라3', '1', '9999', '약')")
        Dim f As New Desk용지주문관리
        ' The screen's 1-second timer counts from the reload time that its Load stamps; these steps run without Load.
        f.tm1000ms컨트롤.Stop()
        Dim columns As New fp유틸(f.fp) With {.spFIELD = New String(,) {{"약어", "", ""}, {"거래처", "", ""}}}
        ProgramStart.SetField(f, "m_목록열위치", columns)
        ProgramStart.SetField(f, "ibd", New COrderMsn)
        ProgramStart.SetField(f, "ian", "입금내역:CBBB장3 메모:")
        f.fpS.RowCount = 1 : f.fpS.ColumnCount = 2
        Using cn = CType(ProgramStart.OwnConnection(db), IDisposable)
            ProgramStart.Invoke(f, "FAI시트표시", cn, cn, 0, 0)
        End Using
        Assert.Equal(1485, CType(ProgramStart.GetField(f, "m_금액목록"), List(Of Integer))(0))
        f.Dispose()
    End Sub

    ''' <summary>
    ''' An order without an account holder is recorded as not approved (N) in its log, one with a holder as approved
    ''' (Y); both run through to the end.
    ''' </summary>
    <Fact>
    Public Sub 용지승인은_비승인을_비승인으로_기록한다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS [25))주문메시지] (ORDERID TEXT)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS [0123))주문메시지] (NO INTEGER PRIMARY KEY, FWORK TEXT, SSDATE TEXT, orderTMP TEXT, 소속명 TEXT)")
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS [23))로그기록] (ORDERID INTEGER PRIMARY KEY, 사용자정보 TEXT)")
        ProgramStart.Run(db, "INSERT INTO [0123))주문메시지] VALUES (5501, 'Y', '', '', '')")
        ProgramStart.Run(db, "INSERT INTO [23))로그기록] VALUES (5501, ?)", New COrderMsn().Encoding())
        Dim f As New Desk용지주문관리
        f.tm1000ms컨트롤.Stop()
        f.fpAIS.RowCount = 10
        ProgramStart.SetField(f, "c거래처정보", New Collection)
        ProgramStart.SetField(f, "m_작업번호", 5501)
        For Each holder In {"", "홍길동"}
            Dim ibd As New COrderMsn With {.PAPER = 5501, .예금주 = holder}
            ProgramStart.SetField(f, "ibd", ibd)
            Using cn = CType(ProgramStart.OwnConnection(db), IDisposable)
                Assert.True(CBool(ProgramStart.Invoke(f, "F메시지등록", cn)))
            End Using
            Dim logged As New COrderMsn
            logged.Decoding(CStr(ProgramStart.Run(db, "SELECT 사용자정보 FROM [23))로그기록] WHERE ORDERID=5501")))
            Assert.Equal(If(holder = "", "N", "Y"), logged.용지승인여부)
            Assert.Equal(5501, logged.PAPER)
        Next
        f.Dispose()
    End Sub

End Class
