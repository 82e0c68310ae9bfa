Imports VelnoLia

''' <summary>
''' Start steps and the click-to-call window: the start's remap of the old item keys (MainStart.YEAR보건체크), the
''' special-business start's mandatory and deposit items (MainUt.F코사마트초기화), and the call buttons of the KT
''' window (KTOpenAPIVBSample) with no caller number picked.
''' </summary>
Public Class StartAndKindTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' With no special item code above 200, the old keys are remapped to the BGKP codes of their slots: key 10 takes
    ''' slot 10's code, key 302 slot 82's, and a key in no remapped range, 150, is cleared.
    ''' </summary>
    <Fact>
    Public Sub 옛_품목키는_색인의_코드로_바뀐다()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "h1keys_" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim db As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file
        Dim cat As New ADOX.Catalog
        cat.Create(db)
        ProgramStart.Run(db, "CREATE TABLE ITEM (ITGODDS TEXT, itgoddscd TEXT, ITLINENO INTEGER)")
        ProgramStart.Run(db, "CREATE TABLE BGKP (색인 INTEGER, 코드 TEXT)")
        ProgramStart.Run(db, "CREATE TABLE ITEM2 (jpk INTEGER, ASKEY INTEGER)")
        For i As Integer = 1 To 100
            ProgramStart.Run(db, "INSERT INTO BGKP (색인, 코드) VALUES (?, ?)", i, CStr(500 + i))
        Next
        For Each k In {10, 302, 150}
            ProgramStart.Run(db, "INSERT INTO ITEM2 (jpk, ASKEY) VALUES (?, ?)", k, k)
        Next
        Dim cn As Object = ProgramStart.OwnConnection(db)
        Try
            ProgramStart.Invoke(New MainStart, "YEAR보건체크", cn)
        Finally
            cn.Close()
        End Try
        Assert.Equal(510L, CLng(ProgramStart.Run(db, "SELECT ASKEY FROM ITEM2 WHERE jpk = 10")))
        Assert.Equal(582L, CLng(ProgramStart.Run(db, "SELECT ASKEY FROM ITEM2 WHERE jpk = 302")))
        Assert.Equal(0L, CLng(ProgramStart.Run(db, "SELECT ASKEY FROM ITEM2 WHERE jpk = 150")))
        IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' Mandatory and deposit items with no SUB_SET row yet get one each, stamped with today's date, and the start goes on.
    ''' </summary>
    <Fact>
    Public Sub 코사마트_필수품목은_없으면_SUB_SET에_넣는다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS SUB_SET (S_FWORK INTEGER, SI_ID TEXT, S_REMARK TEXT, S_VIP INTEGER, S_USETAG TEXT, S_CREAT TEXT, S_LUPDATE TEXT, S_IPADDR3 TEXT, S_GROUP INTEGER)")
        Dim saved As Object() = {config.x코사마트필수품목, config.x코사마트보증금품목}
        config.x코사마트필수품목 = {"H1-필수1", "H1-필수2", "H1-필수3", "H1-필수4"}
        config.x코사마트보증금품목 = {"H1-보증1", "H1-보증2"}
        Try
            MainUt.F코사마트초기화()
        Finally
            config.x코사마트필수품목 = CType(saved(0), String())
            config.x코사마트보증금품목 = CType(saved(1), String())
        End Try
        Assert.Equal(6L, CLng(ProgramStart.Run(db, "SELECT COUNT(*) FROM SUB_SET WHERE SI_ID LIKE 'H1-%'")))
        Assert.Equal(util.DTOC4(config.x가상시계, False), ProgramStart.Run(db, "SELECT S_CREAT FROM SUB_SET WHERE SI_ID = ?", "H1-보증2"))
    End Sub

    ''' <summary>
    ''' Logged in with a callee typed but no caller number picked from the lists, the call and conference-call buttons ask
    ''' for a caller number and the text buttons for a sender number, and the conference invite and kick-out buttons go
    ''' to the service, none with an exception.
    ''' </summary>
    <Fact>
    Public Sub 발신번호를_고르지_않고_전화걸기를_누르면_고르라고_한다()
        Dim f As New KTOpenAPIVBSample
        Dim before As Integer
        Try
            f.Show()
            ProgramStart.SetField(f, "bLogin", True)
            f.textCalleeNumber.Text = "01011112222"
            f.textCONDBID.Text = "1234"
            SyncLock ProgramStart.Messages
                before = ProgramStart.Messages.Count
            End SyncLock
            For Each handler In {"btnSendCTC_Click", "btnSendCON_Click", "btnSendCONAddUser_Click", "btnSendCONDelUser_Click",
                                "btnSendSMS_Click", "btnSendReserveSMS_Click", "btnEditReserveSMS_Click", "btnCancelReserveSMS_Click"}
                ProgramStart.Invoke(f, handler, f, EventArgs.Empty)
            Next
        Finally
            f.Close() : f.Dispose()
        End Try
        SyncLock ProgramStart.Messages
            Assert.Equal(2, ProgramStart.Messages.Skip(before).Count(Function(m) m.EndsWith("발신번호 리스트에서 발신번호를 선택해 주세요.")))
            Assert.Equal(4, ProgramStart.Messages.Skip(before).Count(Function(m) m.EndsWith("발신자 번호를 선택하세요")))
        End SyncLock
    End Sub

End Class
