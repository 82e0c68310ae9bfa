Imports VelnoLia

''' <summary>
''' Main, the menu window, made the way LOGO2015 makes it once the licence check has passed:
''' Initial.PUBARRAY fills the menu lists, then New Main builds the view and labels its items. A
''' menu item's Text is the command its Click handler hands to MainMenuSender, and
''' MainMenuExcuterGO finds that command by its position in the Initial list of its group. MainMdi, the
''' logo window Main's Load makes inside it, is shown on its own (an MDI child needs Main shown).
''' </summary>
Public Class MainViewTests

    <Fact>
    Public Sub 메뉴항목마다_MainMenuExcuter가_화면으로_잇는_명령이_달린다()
        Initial.PUBARRAY()
        Using f As New Main
            ' Position 4 of PANMENU opens GURMAN, position 1 of MEMMENU BIWON, of JAJEMENU JEGOINQR,
            ' of WONMENU ITEMWON, of EMMENU XCARD, of UTILMENU SMSimg, position 2 of SUB순위표 DEPART.
            Assert.Equal(3, StrASCAN(Initial.PANMENU, f.Menu판매4.Text))
            Assert.Equal(0, StrASCAN(Initial.MEMMENU, f.Menu고객1.Text))
            Assert.Equal(0, StrASCAN(Initial.JAJEMENU, f.Menu재고1.Text))
            Assert.Equal(0, StrASCAN(Initial.WONMENU, f.Menu원장1.Text))
            Assert.Equal(0, StrASCAN(Initial.EMMENU, f.Menu어음1.Text))
            Assert.Equal(0, StrASCAN(Initial.UTILMENU, f.Menu기타1.Text))
            Assert.Equal(1, StrASCAN(Initial.SUB순위표, f.Menu판매6_2.Text))

            ' Each item hangs under the group its name gives it.
            Assert.Same(f.Menu판매, f.Menu판매4.OwnerItem)
            Assert.Same(f.Menu판매6, f.Menu판매6_2.OwnerItem)
            Assert.Same(f.Menu판매, f.Menu판매6.OwnerItem)
            Assert.Same(f.Menu기타5_4, f.ctm계정과목변경.OwnerItem)
        End Using
    End Sub

    ''' <summary>
    ''' MainMdi's favourite icons: the favourites given as their setting holds them (three-digit menu numbers, which
    ''' F즐겨찾기생성 puts in the list) and shown as icons through the "show icons" menu item; releasing the mouse on a
    ''' favourite's icon with no other icon under it (F즐겨찾기아이콘_MouseUp) lays the same favourites out again as new icons.
    ''' </summary>
    <Fact>
    Public Sub 즐겨찾기_아이콘에서_마우스를_놓으면_즐겨찾기를_아이콘으로_다시_놓는다()
        ProgramStart.BehindLicenceCheck()
        Dim icons = Function(m As MainMdi) CType(GetType(MainMdi).GetField("p즐겨찾기메뉴버튼", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m), Button())
        Dim kept = config.img아이콘배열
        Using f As New MainMdi
            f.Show()
            ' C즐겨찾기 leaves the menu icons unread here (EtcParams.check_Rn): empty slots stand for them.
            config.img아이콘배열 = New Image(config.al전체메뉴.Length - 1) {}
            f.F즐겨찾기생성("004")
            f.ctm즐겨찾기아이콘표시.PerformClick()
            Dim icon = icons(f)(0)
            Assert.Equal({4, -1}, icons(f).Select(Function(b) CInt(b.Tag)))

            GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(icon, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Assert.False(icon.Visible)
            Assert.NotSame(icon, icons(f)(0))
            Assert.Equal({4, -1}, icons(f).Select(Function(b) CInt(b.Tag)))
            Assert.True(icons(f).All(Function(b) b.Visible))
            Assert.Equal(1, f.fp즐겨찾기S.RowCount)
            Assert.Equal(config.al전체메뉴(4), f.fp즐겨찾기S.Cells(0, 0).Text)
        End Using
        config.img아이콘배열 = kept
    End Sub

    ''' <summary>
    ''' MainMdi's schedule start (F초기화_일정) makes a CSchedule and reads the holidays (F기념일(False)). With no holiday
    ''' file kept for the clock's date, it clears the older kept holiday files in KhCalendar before the download; the
    ''' program's settings file beside that folder stays.
    ''' </summary>
    <Fact>
    Public Sub 기념일읽기는_지난_기념일파일만_지우고_설정파일은_둔다()
        ProgramStart.BehindLicenceCheck()
        Dim settings As String = config.XDIR & "dr200.ini"
        Dim stale As String = config.XDIR & "KhCalendar\KhOptions.php_2000-01-01.ini"
        config.ini.SaveIni()
        IO.Directory.CreateDirectory(config.XDIR & "KhCalendar")
        IO.File.WriteAllText(stale, "20000101" & vbTab & "지난 기념일")
        Dim schedule As New CSchedule
        schedule.F기념일(False)
        Assert.True(IO.File.Exists(settings))
        Assert.False(IO.File.Exists(stale))
    End Sub

    ''' <summary>
    ''' SMS_kt_New's caller lookup (CID거래처검색) finds the customer whose phone the incoming number is and writes its
    ''' name and key into the call log suSMS.
    ''' </summary>
    <Fact>
    Public Sub 걸려온_번호의_거래처가_수신기록에_남는다()
        ProgramStart.BehindLicenceCheck()
        ProgramStart.Run(config.ConnStr, "CREATE TABLE 상호 (KEY INTEGER, 상호 TEXT(50), 유선전1 TEXT(20), 유선전2 TEXT(20), 유선전3 TEXT(20), 팩스번호 TEXT(20))")
        ProgramStart.Run(config.ConnStr, "CREATE TABLE suSMS (kTime TEXT(20), s발신전화 TEXT(20), s수신전화 TEXT(20), s상호 TEXT(50), s상태 TEXT(20), s고객ID INTEGER, s직원 TEXT(20))")
        Try
            ProgramStart.Run(config.ConnStr, "INSERT INTO 상호 (KEY, 상호, 유선전1) VALUES (7, '한빛상사', '0212345678')")
            Using f As New SMS_kt_New
                f.CID거래처검색("2024-03-05 10:00", "0212345678", "0311112222")
            End Using
            Assert.Equal("한빛상사", CStr(ProgramStart.Run(config.ConnStr, "SELECT s상호 FROM suSMS")))
            Assert.Equal(7, CInt(ProgramStart.Run(config.ConnStr, "SELECT s고객ID FROM suSMS")))
        Finally
            ProgramStart.Run(config.ConnStr, "DROP TABLE 상호")
            ProgramStart.Run(config.ConnStr, "DROP TABLE suSMS")
        End Try
    End Sub

    ''' <summary>
    ''' SMS_kt_New's customer panel (amim) shows the picked customer's amap row: its phone and fax go into the info box.
    ''' </summary>
    <Fact>
    Public Sub 고른_거래처의_전화와_팩스가_거래처정보에_나온다()
        ProgramStart.BehindLicenceCheck()
        Dim cols As String = "프리束寬 INTEGER, 프리束거래처 TEXT(50), 프리束수신처 TEXT(20), 전화번호 TEXT(20), FAX번호 TEXT(20), 주문관련주의사항 TEXT(50), 계산서관련사항 TEXT(50), 반품정책 TEXT(50), 원가결정방식 TEXT(50), 거래처신뢰도 TEXT(50)"
        For n = 1 To 4
            cols &= ", 담당자" & n & " TEXT(20), 담당자" & n & "전화 TEXT(20)"
        Next
        ProgramStart.Run(config.ConnStr, "CREATE TABLE amap (" & cols & ")")
        Try
            ProgramStart.Run(config.ConnStr, "INSERT INTO amap (프리束寬, 프리束거래처, 전화번호, FAX번호) VALUES (7, '한빛상사', '02-123-4567', '02-123-4568')")
            Using f As New SMS_kt_New
                GetType(SMS_kt_New).GetMethod("amim", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {7})
                Assert.Contains("전화:02-123-4567 FAX:02-123-4568", f.tb거래처정보.Text)
            End Using
        Finally
            ProgramStart.Run(config.ConnStr, "DROP TABLE amap")
        End Try
    End Sub

    ''' <summary>
    ''' Main's timer opens the public memo popups (XMEMO.popup공개팝업띄우기) of the memos the public check registered
    ''' (XMEMO.DB공개팝업대상등록), and runs again whenever the check registers more: a memo whose popup is open gets
    ''' no second window on the next run.
    ''' </summary>
    <Fact>
    Public Sub 공개메모_팝업은_다음_회차에_같은_메모의_창을_또_열지_않는다()
        ProgramStart.BehindLicenceCheck()
        Dim key As Integer = 990001
        Dim popups = Function() Application.OpenForms.OfType(Of xMEMO_talk)().Where(Function(t) t.autokey = key).ToList
        XMEMO.DB공개팝업대상등록(key, key)
        Try
            XMEMO.popup공개팝업띄우기()
            XMEMO.popup공개팝업띄우기()
            Application.DoEvents()
            Assert.Equal(1, popups().Count)
        Finally
            For Each t In popups()
                t.Close()
                t.Dispose()
            Next
            Dim i As Integer = config.XMEMO_오픈된autokey.IndexOf(key)
            If i >= 0 Then
                config.XMEMO_오픈된autokey.RemoveAt(i)
                config.XMEMO_오픈된Form.RemoveAt(i)
                config.XMEMO_오픈된상태.RemoveAt(i)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The delivery statement (fmChkPrtDeliveryWin) as a print or preview draws its page: BeginPrint makes the fonts,
    ''' then PrintPage, with the item file there, draws the form and the header text of both copies.
    ''' </summary>
    <Fact>
    Public Sub 거래명세서_인쇄는_머리글_글자까지_그린다()
        ProgramStart.BehindLicenceCheck()
        modCommon.SetInfo = New clsSetInfo
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim items As Boolean = IO.File.Exists(modCommon.PrtFile)
        Try
            If Not items Then IO.File.WriteAllText(modCommon.PrtFile, "")
            Using f As New fmChkPrtDeliveryWin(New DataTable), page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
                Dim money As New Collection
                money.Add("", "")
                GetType(fmChkPrtDeliveryWin).GetField("SumMoney", flags).SetValue(f, money)
                GetType(fmChkPrtDeliveryWin).GetMethod("_PDoc_BeginPrint", flags).Invoke(f, {Nothing, New Printing.PrintEventArgs})
                Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), Nothing)
                GetType(fmChkPrtDeliveryWin).GetMethod("_PDoc_PrintPage", flags).Invoke(f, {Nothing, e})
                Assert.False(e.HasMorePages)
            End Using
        Finally
            If Not items Then IO.File.Delete(modCommon.PrtFile)
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' The POS window's number pad (btum0 to btum9, beside the bt0 to bt9 keys): a pressed key adds its digit to the
    ''' entry box.
    ''' </summary>
    <Fact>
    Public Sub POS_숫자패드는_숫자만_입력란에_넣는다()
        ProgramStart.BehindLicenceCheck()
        ProgramStart.Thrown.Clear()
        Dim f As New fmDalteVelMain
        Try
            f.Show()
            Application.DoEvents()
            f.tbItem.Text = ""
            Dim typed As New List(Of String)
            AddHandler f.tbItem.TextChanged, Sub() typed.Add(f.tbItem.Text)
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.btum5, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Assert.Equal("5", typed.First)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

End Class
