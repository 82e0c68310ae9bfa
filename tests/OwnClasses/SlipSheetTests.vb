Imports VelnoLia

''' <summary>
''' The stock count screen (SILSA) saving a branch's counts into the year's jago table, and the slip sheet (TIOSHEET)
''' reading a slip by its date and number (IL91) with its order notes (IL93), on the test's own tables.
''' </summary>
Public Class SlipSheetTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' In branch mode a changed row with neither stock month nor batch number writes nothing: the count of the row
    ''' before it, new to the branch, is inserted once and not a second time for that row.
    ''' </summary>
    <Fact>
    Public Sub 지점실사에서_제조번호없는_행은_앞_행의_저장을_되풀이하지_않는다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE jago91 (재고번호 INTEGER, 재고처 INTEGER, 지점실사량 DOUBLE, 재고월 INTEGER)")
        Dim f As New SILSA
        Try
            ProgramStart.SetField(f, "mFp유틸", ProgramStart.Columns(f.fp, 2, "재고월", "products_idx", "제조번호", "실사량", "import", "판매단위", "환산율", "대수량", "단위2"))
            f.fpS.Cells(0, 1).Value = 501 : f.fpS.Cells(0, 2).Text = "L1" : f.fpS.Cells(0, 3).Text = "12" : f.fpS.Cells(0, 4).Text = "1"
            f.fpS.Cells(1, 1).Value = 502 : f.fpS.Cells(1, 3).Text = "5" : f.fpS.Cells(1, 4).Text = "1"
            ProgramStart.SetField(f, "m본사지점구분", 2)
            f.lb거래처코드.Text = "7"
            f.dt1.Value = New Date(1991, 5, 2)
            ProgramStart.Invoke(f, "SAVE")
        Finally
            f.Dispose()
        End Try
        Assert.Equal(1, CInt(ProgramStart.Run(db, "SELECT COUNT(*) FROM jago91 WHERE 재고번호 = 501 AND 재고처 = 7 AND 지점실사량 = 12")))
        Assert.Equal(1, CInt(ProgramStart.Run(db, "SELECT COUNT(*) FROM jago91")))
    End Sub

    ''' <summary>
    ''' Reading slip 7 of a day (F_READ_JUN, as PDAprint starts it) finds its IL91 row by date and number, takes the
    ''' slip kind from it, and fills the notes from the slip's IL93 row.
    ''' </summary>
    <Fact>
    Public Sub 전표읽기는_날짜와_번호의_전표와_그_비고를_읽는다()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "h4slip_" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim own As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file
        Dim cat As New ADOX.Catalog
        cat.Create(own)
        ProgramStart.Run(own, "CREATE TABLE IL91 (iljarq TEXT(10), junno INTEGER, CC INTEGER, cust INTEGER, sa INTEGER, IL91JI INTEGER, IL12RQ INTEGER, IL15RQ INTEGER, CC결제액 DOUBLE)")
        ProgramStart.Run(own, "INSERT INTO IL91 VALUES ('2024-05-02', 7, 2, 0, 0, 0, 0, 0, 0)")
        ProgramStart.Run(own, "CREATE TABLE IL93 (iljarq TEXT(10), jeptype INTEGER, junno INTEGER, cust INTEGER, CC주문번호 TEXT(20), CC납품요청시간 TEXT(20), 비고1 TEXT(50), 비고2 TEXT(50), 송장 TEXT(20))")
        ProgramStart.Run(own, "INSERT INTO IL93 VALUES ('2024-05-02', 2, 7, 0, '', '', '오전 배송', '', '')")
        Dim saved As Integer = config.svFS_BALJU
        Dim f As New TIOSHEET
        Try
            ' Without order numbers (svFS_BALJU 0) the slip's IL93 row gives only its notes and invoice.
            config.svFS_BALJU = 0
            f.mDate = "2024-05-02"
            ProgramStart.SetField(f, "is전표번호복원중", True)
            f.UpDownNO.Value = 7
            ProgramStart.SetField(f, "is전표번호복원중", False)
            Using conn = CType(ProgramStart.OwnConnection(own), IDisposable)
                Assert.True(CBool(ProgramStart.Invoke(f, "F_READ_JUN", conn)))
            End Using
            Assert.Equal(2, f.InWorkKind)
            Assert.Equal("오전 배송", f.tb비고1.Text)
        Finally
            config.svFS_BALJU = saved
            f.Dispose()
        End Try
        IO.File.Delete(file)
    End Sub

End Class
