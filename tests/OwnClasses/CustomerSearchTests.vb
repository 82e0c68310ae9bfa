Imports VelnoLia

''' <summary>
''' The steel weight dialog (PrilerexSteel), which keeps its options under the setting 철강중량 when it closes and
''' restores them when it opens, and the sales-staff performance screen (SASIL), whose print runs its calculation on
''' a worker thread while the screen's timer shows the progress.
''' </summary>
Public Class CustomerSearchTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The unit EA and the third weight formula, chosen and closed, are chosen again when the dialog opens next. The
    ''' item is the one the slip screen has just read (ItemUT.ItemRead's last item), a plain round bar with no spec.
    ''' </summary>
    <Fact>
    Public Sub 철강중량은_고른_EA와_계산법을_다시_열어도_고른다()
        Dim saved As String = util.cfgRead("철강중량", "", "")
        config.xItem최근읽은코드 = 987001
        config.aItemFieldInfo = {"비중", "구조율"}
        config.aItemNowInfo = {"", ""}
        ProgramStart.Thrown.Clear()
        Dim f As New PrilerexSteel With {.p품목코드 = 987001}
        Try
            f.Show()
            Assert.Empty(ProgramStart.Thrown)
            f.rdEA.Checked = True
            f.cb구조율계산법.SelectedIndex = 2
            f.Close()
            f.Dispose()
            f = New PrilerexSteel With {.p품목코드 = 987001}
            f.Show()
            Assert.Empty(ProgramStart.Thrown)
            Assert.True(f.rdEA.Checked)
            Assert.Equal(2, f.cb구조율계산법.SelectedIndex)
        Finally
            f.Close()
            f.Dispose()
            util.cfg("철강중량", saved)
        End Try
    End Sub

    ''' <summary>
    ''' Print's calculation, once it has stopped (the report query, whose parts are hidden texts, does not run here),
    ''' sets the screen back on the screen's own thread: the stop button reads 종료 again and the cursor is the arrow.
    ''' The click's own steps before the worker are taken as it takes them: its date check (config.DemoCheck) stops
    ''' at the rights code Z2, which F메뉴포인터 does not map.
    ''' </summary>
    <Fact>
    Public Sub 사원실적_인쇄계산은_화면을_화면스레드에서_되돌린다()
        ProgramStart.LogIn()
        menuGO.F폼실행("SASIL", "SASIL")
        Application.DoEvents()
        Dim f As SASIL = Application.OpenForms.OfType(Of SASIL)().Single()
        Dim ui As Integer = Threading.Thread.CurrentThread.ManagedThreadId
        Dim others As New List(Of String)
        Dim failed As New List(Of String)
        Dim prt As New frmPRINT
        Try
            AddHandler f.bt종료.TextChanged, Sub() If Threading.Thread.CurrentThread.ManagedThreadId <> ui Then others.Add("bt종료")
            AddHandler f.CursorChanged, Sub() If Threading.Thread.CurrentThread.ManagedThreadId <> ui Then others.Add("Cursor")
            ProgramStart.SetField(f, "ISDATE", util.DTOC(f.dt1.Value, False, 0))
            ProgramStart.SetField(f, "IEDATE", util.DTOC(f.dt2.Value, False, 0))
            ProgramStart.SetField(f, "ISD", f.dt1.Value.Year)
            ProgramStart.SetField(f, "IED", f.dt2.Value.Year)
            f.Cursor = Cursors.WaitCursor
            ProgramStart.Invoke(f, "ProgMAKE", True)
            ProgramStart.SetField(f, "frmPRT", prt)
            Dim worker As New Threading.Thread(Sub()
                                                   Try
                                                       ProgramStart.Invoke(f, "Cal산출")
                                                   Catch ex As Exception
                                                       failed.Add(ex.InnerException?.Message)
                                                   End Try
                                               End Sub)
            ProgramStart.SetField(f, "thdSASIL", worker)
            worker.Start()
            Dim until As Date = Now.AddSeconds(30)
            While worker.IsAlive AndAlso Now < until
                Application.DoEvents()
            End While
            Application.DoEvents()
            Assert.False(worker.IsAlive)
            Assert.Empty(failed)
            Assert.Equal("종     료", f.bt종료.Text)
            Assert.Equal(Cursors.Arrow, f.Cursor)
            Assert.Empty(others)
        Finally
            prt.Dispose()
            ProgramStart.Done(f)
        End Try
    End Sub

End Class
