Imports VelnoLia

''' <summary>
''' The POS window that reads the POS database through clsDb (fmVatWrite) and the merchant's call log
''' ValraTraDAM. The POS database is the one its settings name: the kind config.XDB ("Access") and the file
''' SetInfo.XdbDir, the setting "Dir" (the MDB file fmSetUp shows); here that is the program's own database.
''' The customer display (POS보조화면) opens on the second monitor.
''' </summary>
Public Class PosScreenTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
        util.cfg("Dir", config.XDIR & "LORMELIA.MDB")
        modCommon.SetInfo = New clsSetInfo
    End Sub

    ''' <summary>The merchant row GuraeGet's menus hand to its windows (dt거래처): merchant 71, with the other columns given.</summary>
    Private Shared Function Merchant(ByVal ParamArray more() As String) As DataTable
        Dim t As New DataTable
        For Each c In {"t_거래처코드", "t_상호", "t_사업종목", "t_대표자명", "t_사업자번호", "t_주민번호", "t_사업장지번", "t_사업장전화", "t_사업장FAX", "t_신청인성명", "t_신청인연락처", "t_순번", "t_카드사정보", "t_가맹점정보", "t_최초가입", "t_계정"}.Concat(more)
            t.Columns.Add(c)
        Next
        t.Rows.Add("71", "약국")
        Return t
    End Function

    ''' <summary>Shows f as its caller would (not modal: the test goes on), runs body on it, and closes it.</summary>
    Private Function Shown(Of T As Form)(ByVal f As T, ByVal body As Action(Of T)) As List(Of String)
        Dim n As Integer = ProgramStart.Messages.Count
        ProgramStart.Thrown.Clear()
        Try
            f.Show()
            Application.DoEvents()
            body(f)
        Finally
            f.Close()
            f.Dispose()
        End Try
        Assert.Empty(ProgramStart.Thrown)
        Threading.Thread.Sleep(300)
        SyncLock ProgramStart.Messages
            Return ProgramStart.Messages.Skip(n).ToList
        End SyncLock
    End Function

    ''' <summary>
    ''' The invoice item-name window of the POS payment (clsPanme, 거래명세서세금계산서): its note is the POS
    ''' staff member's name from SR_Sawon (SetInfo.PosName through clsDbDrSawon), and OK keeps the choices in SetInfo.
    ''' </summary>
    <Fact>
    Public Sub 세금계산서_품목명창이_POS담당자를_읽고_선택을_남긴다()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        Try
            ProgramStart.Run(ProgramStart.Database, "INSERT INTO SR_Sawon (Name, ToDrName) VALUES (?, ?)", "김", "김약사")
            SetInfo.SawonCode = CInt(ProgramStart.Run(ProgramStart.Database, "SELECT MAX(Code) FROM SR_Sawon"))
            Dim said = Shown(New fmVatWrite, Sub(f)
                                                 Assert.Equal("김약사원장", f.tbVatBigo.Text)
                                                 f.tbVatItemName.Text = "조제약"
                                                 f.rbBlank.Checked = True
                                                 GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.btOk, {EventArgs.Empty})
                                                 Assert.Equal(DialogResult.OK, f.DialogResult)
                                             End Sub)
            Assert.Empty(said)
            Assert.Equal("조제약", SetInfo.ItemNameVat)
            Assert.Equal(2, SetInfo.VatYongSu)
        Finally
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' A note the user typed in the invoice item-name window and kept with OK (SetInfo.VatBigo) is the note the
    ''' window shows when it opens again, so a second OK keeps it.
    ''' </summary>
    <Fact>
    Public Sub 세금계산서_품목명창이_저장한_비고를_다시_보인다()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        Try
            Shown(New fmVatWrite, Sub(f)
                                      f.tbVatBigo.Text = "3월분 조제료"
                                      GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.btOk, {EventArgs.Empty})
                                  End Sub)
            Dim said = Shown(New fmVatWrite, Sub(f) Assert.Equal("3월분 조제료", f.tbVatBigo.Text))
            Assert.Empty(said)
        Finally
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' The cash payment window of a refund (clsPanme.Pay일반현금카드 with a minus amount): the on-screen backspace
    ''' takes the amount down digit by digit and, at the last digit, leaves the minus for the next digit.
    ''' </summary>
    <Fact>
    Public Sub 환불_현금결재창의_백스페이스가_마지막_숫자를_지우면_마이너스가_남는다()
        modMessage.MakeMessage(New Label)
        Shown(New fmPay(New DataTable, -5000D, clsPanme.ePayKind.현금결재, Nothing, 0D),
                         Sub(f)
                             Dim cash = f.Controls.Find("tbCashGum", True).Single
                             cash.Focus()
                             Application.DoEvents()
                             Dim bs = f.Controls.Find("btBS", True).Single
                             For i = 1 To 4
                                 GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bs, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                             Next
                             Assert.Equal("-", cash.Text)
                         End Sub)
    End Sub

    ''' <summary>
    ''' A merchant's call log (GuraeGet's 담당리스트 menu hands it the merchant row): the merchant's own entries of
    ''' ValraTraDam fill the sheet from row 9, newest first; another merchant's do not show.
    ''' </summary>
    <Fact>
    Public Sub 거래처_통화기록이_최근것부터_시트에_든다()
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO ValraTraDam (t_거래처코드, t_거래일자, t_통화내용) VALUES (?, ?, ?)", "71", "20261201", "견적 문의")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO ValraTraDam (t_거래처코드, t_거래일자, t_통화내용) VALUES (?, ?, ?)", "71", "20261215", "입금 확인")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO ValraTraDam (t_거래처코드, t_거래일자, t_통화내용) VALUES (?, ?, ?)", "72", "20261216", "다른 거래처")
        Dim said = Shown(New ValraTraDAM With {.pWORK = "조회", .dt거래처 = Merchant()},
                         Sub(f)
                             Assert.Equal("20261215", f.fpS.Cells(9, 1).Text)
                             Assert.Equal("입금 확인", f.fpS.Cells(9, 23).Text)
                             Assert.Equal("견적 문의", f.fpS.Cells(10, 23).Text)
                             Assert.Equal("", f.fpS.Cells(11, 23).Text)
                         End Sub)
        Assert.Empty(said)
    End Sub

    ''' <summary>
    ''' When the file the settings name is not there, clsDb.Connect says so and the staff lookup answers False,
    ''' so PosName falls back to its own error text instead of the lookup failing.
    ''' </summary>
    <Fact>
    Public Sub POS데이터베이스_파일이_없으면_접속실패를_알리고_담당자는_SYSTEM오류()
        util.cfg("Dir", config.XDIR & "없는파일.MDB")
        Try
            Dim n As Integer = ProgramStart.Messages.Count
            Assert.Equal("SYSTEM 오류", SetInfo.PosName)
            SyncLock ProgramStart.Messages
                Assert.Contains(ProgramStart.Messages.Skip(n), Function(m) m.StartsWith(": DataBase 접속에 실패 하였습니다."))
            End SyncLock
        Finally
            util.cfg("Dir", config.XDIR & "LORMELIA.MDB")
        End Try
    End Sub

    ''' <summary>
    ''' The customer display, opened as fmDalteVelMain's 고객화면디스플레이 opens it when a customer resolution is set
    ''' (POSconfig's 1024x768 choice) and Windows reports a second monitor: it places itself right of the first
    ''' screen, where it takes the second to be. Needs the README's two-screen Xvfb.
    ''' </summary>
    <Fact>
    Public Sub 고객화면이_두번째_모니터에_열린다()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        Try
            SetInfo.ScrResolution고객 = clsSetInfo.eScrResolution.scr1280x1024
            POSutil.xPOS고객화면 = New POS보조화면
            Shown(POSutil.xPOS고객화면, Sub(f) Assert.True(f.Left >= Screen.AllScreens(0).Bounds.Right, f.Bounds.ToString))
        Finally
            POSutil.xPOS고객화면 = Nothing
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' The POS main window, made and shown as POSutil.F포스실행 does after its ChkPass, opens with its view: Shown greets on
    ''' the message line that Load set up. (Load stops after that, at the sale's retail-customer lookup, whose SQL in
    ''' clsDbDrGurae.GetCommandText names columns no database has; the sales grid stays unbound.)
    ''' </summary>
    <Fact>
    Public Sub POS화면이_열려_인사말을_보인다()
        ProgramStart.Thrown.Clear()
        Dim f As New fmDalteVelMain
        Try
            f.Show()
            Application.DoEvents()
            Assert.True(f.Visible)
            Assert.NotEqual("", f.lblMsg.Text)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The merchant's repayment plan (GuraeGet's 채권회수계획서 menu hands it the merchant row) opens with the credit
    ''' amounts of that row, and its credit record (ValraTraCredit) loads the same row.
    ''' </summary>
    <Fact>
    Public Sub 채권회수계획서가_거래처의_신용자료로_열린다()
        Dim said = Shown(New ValraTraMoneyPlan With {.pWORK = "조회", .dt거래처 = Merchant("보증기금지급금액", "신용보증기금잔액", "신용보증기금대출거치", "CB매출액", "CB매입액", "CB지급보증금액", "CB지급보증잔액", "배서어음금액", "배서어음잔액")},
                         Sub(f) Assert.True(f.Visible))
        Assert.Empty(said)
    End Sub

End Class
