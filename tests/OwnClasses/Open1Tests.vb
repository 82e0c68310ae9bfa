Imports VelnoLia

''' <summary>
''' The program's own screens and the tax-invoice top-up dialog opened the way their callers open them, where a fault
''' that stopped them was mended.
''' </summary>
Public Class Open1Tests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The desk's windows open as the desk's menu opens them (util.F독립폼관리, a logged-in user): each loads without
    ''' an exception and is shown.
    ''' </summary>
    <Fact>
    Public Sub 데스크_메뉴의_창들이_열린다()
        ProgramStart.LogIn()
        Try
            For Each make As Func(Of Form) In New Func(Of Form)() {Function() New DeskTop, Function() New DeskUpdater(), Function() New Desk클라우드백업통합("")}
                Dim f As Form = util.F독립폼관리(make(), "", False, False)
                Application.DoEvents()
                Try
                    Assert.True(f.Visible, f.Name)
                    Assert.Empty(ProgramStart.Thrown)
                Finally
                    f.Close()
                    f.Dispose()
                End Try
            Next
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>Opens DeskFAQ as the service messenger's FAQ button does (modal, with its answer list) and acts on it.</summary>
    Private Sub OpenFAQ(ByVal user As Action(Of DeskFAQ))
        Dim dlg As New DeskFAQ()
        dlg.a메뉴모음 = New CL답변모음().QNA배열()
        ProgramStart.Answering(Function(f) f Is dlg, Sub(f)
                                                         user(dlg)
                                                         dlg.Close()
                                                     End Sub, Sub() dlg.ShowDialog())
    End Sub

    ''' <summary>
    ''' DeskFAQ keeps its sort choice and column widths under its layout key when it closes, and the next opening
    ''' shows them again.
    ''' </summary>
    <Fact>
    Public Sub FAQ창이_정렬과_열폭을_저장하고_다시_열면_그대로_보인다()
        ProgramStart.LogIn()
        Try
            OpenFAQ(Sub(f)
                        f.rd많이본글.Checked = True
                        f.fpS.Columns(1).Width = 120
                    End Sub)
            Dim sorted As Boolean, width As Single
            OpenFAQ(Sub(f)
                        sorted = f.rd많이본글.Checked
                        width = f.fpS.Columns(1).Width
                    End Sub)
            Assert.Empty(ProgramStart.Thrown)
            Assert.True(sorted)
            Assert.Equal(120.0F, width)
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' DeskFAQ keeps its OR-search tick under its layout key too, and the next opening ticks it again while Load runs,
    ''' before any post is loaded (here none can be: the posts come from the host): the window opens without an
    ''' exception and shows the tick. Ticking it before any post is loaded throws nothing either.
    ''' </summary>
    <Fact>
    Public Sub FAQ창이_OR검색을_저장하고_다시_열어도_오류없이_열린다()
        ProgramStart.LogIn()
        Try
            OpenFAQ(Sub(f)
                        Try
                            f.ckOR.Checked = True
                        Catch ex As Exception
                            ProgramStart.Thrown.Add(ex.GetType().Name & ": " & ex.Message)
                        End Try
                    End Sub)
            Dim ored As Boolean
            OpenFAQ(Sub(f)
                        ored = f.ckOR.Checked
                        f.ckOR.Checked = False
                    End Sub)
            Assert.Empty(ProgramStart.Thrown)
            Assert.True(ored)
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' The tax-invoice top-up dialog, built as Desk특수업종.bt전자충전_Click builds it for a service customer (that
    ''' screen's Load closes it past KEYLIMIT before its grid is set up, so the button can't be reached), has its own
    ''' table: with the multiplier at 2, the 300 button tops up 600, and the total is the existing amount plus 600 (util.TRA
    ''' shows both in full: the pictures "0" and "," are too narrow, so it takes its overflow picture of nines).
    ''' </summary>
    <Fact>
    Public Sub 전자충전창의_300버튼이_배수만큼_충전한다()
        ProgramStart.LogIn()
        Try
            Dim dlg = New eTAX_Charge
            dlg.Text = "충전창  [ 거래처 ]"
            dlg.tb기존.Text = util.TRA(util.drVAL("5,000", True), "0", "원", -1, -1).Trim
            dlg.tb합계.Text = dlg.tb기존.Text
            dlg.tb비고.Text = ""
            Dim 충전, 합계 As String
            ProgramStart.Answering(Function(f) f Is dlg, Sub(f)
                                                             dlg.up배수.Value = 2
                                                             dlg.bt300.PerformClick()
                                                             충전 = dlg.tb충전.Text
                                                             합계 = dlg.tb합계.Text
                                                             dlg.bt적용.PerformClick()
                                                         End Sub, Sub() Assert.Equal(DialogResult.OK, dlg.ShowDialog()))
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal("5000", dlg.tb기존.Text)
            Assert.Equal("600", 충전)
            Assert.Equal("5600", 합계)
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' The staff board opens as the desk's menu opens it (util.F독립폼관리); when its host database can't be opened on the
    ''' first load (here no host is set), it says why in a message box and stays open instead of failing on the posts it
    ''' never read.
    ''' </summary>
    <Fact>
    Public Sub 직원게시판이_호스트에_닿지_못하면_알리고_열린다()
        ProgramStart.LogIn()
        Dim host As String = config.HostConnStr
        Try
            config.HostConnStr = ""
            Dim seen As Integer
            SyncLock ProgramStart.Messages
                seen = ProgramStart.Messages.Count
            End SyncLock
            Dim f As Form = util.F독립폼관리(New Desk직원게시판, "", False, False)
            Application.DoEvents()
            Try
                Assert.Empty(ProgramStart.Thrown)
                Assert.True(f.Visible, f.Name)
                SyncLock ProgramStart.Messages
                    Assert.True(ProgramStart.Messages.Count > seen)
                End SyncLock
            Finally
                f.Close()
                f.Dispose()
            End Try
        Finally
            config.HostConnStr = host
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' DeskUpdater, opened as the desk's menu opens it, shows the check period's label in its label column and leaves
    ''' the value cell beside it, the one its timer reads as the period, for the user's number.
    ''' </summary>
    <Fact>
    Public Sub 업데이트창의_체크주기_이름이_값칸이_아닌_이름칸에_있다()
        ProgramStart.LogIn()
        Try
            Dim f As DeskUpdater = CType(util.F독립폼관리(New DeskUpdater(), "", False, False), DeskUpdater)
            Application.DoEvents()
            Try
                Assert.Empty(ProgramStart.Thrown)
                Assert.Equal("체크 주기(초단위)", f.fps.Cells(4, 0).Text)
                Assert.Equal("", f.fps.Cells(4, 1).Text)
            Finally
                f.Close()
                f.Dispose()
            End Try
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' The notice-condition dialog as the staff board's 공지발송 button opens it (modal, with the post's condition, taking
    ''' the condition back however it closes): the choices confirmed in it come back when the board opens it again with
    ''' the condition it returned.
    ''' </summary>
    <Fact>
    Public Sub 공지조건창이_고른_조건을_다시_열어도_보인다()
        ProgramStart.LogIn()
        Try
            Dim dlg As New GongJiCFG
            dlg.p공지조건 = ""
            ProgramStart.Answering(Function(f) f Is dlg, Sub(f)
                                                             dlg.cb지점처리.SelectedIndex = 2
                                                             dlg.cb재고금액평가.SelectedIndex = 3
                                                             dlg.bt확인.PerformClick()
                                                         End Sub, Sub() dlg.ShowDialog())
            Dim 조건 As String = dlg.p공지조건
            dlg.Dispose()
            Dim again As New GongJiCFG
            again.p공지조건 = 조건
            Dim 지점처리, 재고금액평가 As Integer
            ProgramStart.Answering(Function(f) f Is again, Sub(f)
                                                               지점처리 = again.cb지점처리.SelectedIndex
                                                               재고금액평가 = again.cb재고금액평가.SelectedIndex
                                                               again.Close()
                                                           End Sub, Sub() again.ShowDialog())
            again.Dispose()
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal(2, 지점처리)
            Assert.Equal(3, 재고금액평가)
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' The branch stock of an item (ITEMGT2), opened as ItemGet's 지점처리 button opens it (modal, item and year set):
    ''' its Load builds the grid's table without an exception, and with no branch chosen the dialog closes itself.
    ''' </summary>
    <Fact>
    Public Sub 지점재고창이_예외없이_열리고_지점이_없으면_스스로_닫힌다()
        ProgramStart.LogIn()
        Dim frm As New ITEMGT2
        Try
            frm.pWORK = "수정"
            frm.p품목코드 = 1
            frm.c품명 = "품목"
            frm.c규격 = ""
            frm.pYY = CStr(config.x가상시계.Year)
            ProgramStart.Answering(Function(f) f Is frm, Sub(f) f.Close(), Sub() frm.ShowDialog())
            Assert.Empty(ProgramStart.Thrown)
            Assert.IsType(Of DataTable)(frm.fpS.DataSource)
        Finally
            frm.Dispose()
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' The setup's install help window, opened as the setup's help button opens it, on a host list that holds no open
    ''' entry: the list stays empty, and its view button, still enabled, opens nothing instead of reading row -1.
    ''' </summary>
    <Fact>
    Public Sub 설치도움말창은_열린_항목이_없으면_보기를_눌러도_오류없이_남는다()
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE support_list (cid int, support_name nvarchar(50), open_state nvarchar(10), state_index int, support_index int, setup_manager nvarchar(20), cat nvarchar(20))")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO support_list VALUES (7, '닫힌 안내', 'close', 1, 1, 'A', 'B')")
        Dim host As String = config.HostConnStr
        config.HostConnStr = ProgramStart.Database
        Dim f As New HelpInstall
        Try
            f.Show()
            Application.DoEvents()
            Assert.Equal(0, f.cb자주사용.Items.Count)
            Assert.True(f.bt세부내용보기.Enabled)
            f.bt세부내용보기.PerformClick()
            Application.DoEvents()
            Assert.True(f.Visible)
            Assert.False(Application.OpenForms.OfType(Of QNAhelp).Any())
        Finally
            config.HostConnStr = host
            f.Close()
            f.Dispose()
            ProgramStart.Run(ProgramStart.Database, "DROP TABLE support_list")
        End Try
    End Sub

    ''' <summary>
    ''' The login window's password change (PassdwordChange, modal, as LOGO2015's button opens it): a user whose ID is
    ''' letters, with the right old password and a new one typed twice, gets the new password stored.
    ''' </summary>
    <Fact>
    Public Sub 비밀번호변경창이_영문아이디의_비밀번호를_바꾼다()
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE 시스템암호 (사용자ID nvarchar(20), 패스워드 nvarchar(20))")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO 시스템암호 VALUES ('KIM', 'OLD1')")
        ProgramStart.Thrown.Clear()
        Dim dlg As New PassdwordChange
        Try
            dlg.tb아이디.Text = "KIM"
            dlg.tb패스워드.Text = "old1"
            dlg.tb새패스워드.Text = "new1"
            dlg.tb새패스워드확인용.Text = "new1"
            ProgramStart.Answering(Function(f) f Is dlg, Sub(f)
                                                             Try
                                                                 dlg.bt변경.PerformClick()
                                                             Catch ex As Exception
                                                                 ProgramStart.Thrown.Add(ex.GetType().Name & ": " & ex.Message)
                                                                 dlg.Close()
                                                             End Try
                                                         End Sub, Sub() dlg.ShowDialog())
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal("NEW1", ProgramStart.Run(ProgramStart.Database, "SELECT 패스워드 FROM 시스템암호 WHERE 사용자ID = ?", "KIM"))
        Finally
            dlg.Dispose()
            ProgramStart.Run(ProgramStart.Database, "DROP TABLE 시스템암호")
        End Try
    End Sub

    ''' <summary>
    ''' The attendance sheet (WorkStat, as the desk's menu makes it) asks is정상근무일 for each day of the month when it
    ''' colours the day headers and counts the red cells: a day whose month and day are in its holiday list (12 February)
    ''' is not a regular working day; the day before it is.
    ''' </summary>
    <Fact>
    Public Sub 근무현황이_지정된_휴일을_정상근무일로_세지_않는다()
        Using f As New WorkStat
            Assert.False(f.is정상근무일(New DateTime(2015, 2, 12)))
            Assert.True(f.is정상근무일(New DateTime(2015, 2, 11)))
        End Using
    End Sub

    ''' <summary>
    ''' The staff weather upload (CWeather직원업로드용, as CWeather______ calls it for a region: the host connection, the
    ''' region, its XML code and the service address) on an answer whose header carries the service's success code "00"
    ''' and a full set of eight observation items: it reads them and stores the answer under the XML code.
    ''' </summary>
    <Fact>
    Public Sub 직원용_날씨수집이_정상응답을_읽고_저장한다()
        Dim items As String = ""
        For Each c In New String() {"PTY|1", "REH|60", "RN1|0", "T1H|5.2", "UUU|0.5", "VEC|100", "VVV|1.1", "WSD|2.1"}
            items &= "<item><baseDate>20240315</baseDate><baseTime>0600</baseTime><category>" & c.Split("|"c)(0) & "</category><nx>60</nx><ny>127</ny><obsrValue>" & c.Split("|"c)(1) & "</obsrValue></item>"
        Next
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "weather_" & Guid.NewGuid.ToString("N") & ".xml")
        IO.File.WriteAllText(file, "<response><header><resultCode>00</resultCode><resultMsg>NORMAL_SERVICE</resultMsg></header><body><items>" & items & "</items></body></response>")
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE tbl_직원기본_원격 (code nvarchar(50), 직원정보 memo, 갱신일시 nvarchar(30))")
        Try
            ' The program's own connection class (each project compiles its own copy of the OleDb stand-in).
            Dim conn As Object = Activator.CreateInstance(GetType(CWeather직원업로드용).Assembly.GetType("System.Data.OleDb.OleDbConnection"), ProgramStart.Database)
            Dim result As String
            Try
                conn.Open()
                result = New CWeather직원업로드용().F현재날씨XML_SUB_초단기실황_직원업로드(conn, "서울", "날씨시험1", New Uri(file).AbsoluteUri)
            Finally
                conn.Close()
            End Try
            Assert.Equal("True", result)
            Assert.Contains("NORMAL_SERVICE", CStr(ProgramStart.Run(ProgramStart.Database, "SELECT 직원정보 FROM tbl_직원기본_원격 WHERE code = ?", "날씨시험1")))
        Finally
            ProgramStart.Run(ProgramStart.Database, "DROP TABLE tbl_직원기본_원격")
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' The company picker (기초정보등록_회사선택, modal, as the customer screens' 회사변경 button opens it) lists every
    ''' company on opening: one stored without a business number (null) shows with that column blank, and the one after
    ''' it still gets its name and number.
    ''' </summary>
    <Fact>
    Public Sub 회사선택창이_사업자번호_없는_회사도_목록에_보인다()
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE TBL_Company (사업자Autokey int, 상호 nvarchar(50), 사업자번호 nvarchar(20), 사용여부 nvarchar(1), 등록일 nvarchar(10), 담당자 nvarchar(20), 부가전화번호 nvarchar(20))")
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE TBL_Company_Master (사업자Autokey int)")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO TBL_Company VALUES (1, '가나상사', NULL, 'T', '2024-01-02', '김', '02')")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO TBL_Company VALUES (2, '다라상사', '1234567890', 'T', '2024-01-03', '이', '03')")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO TBL_Company_Master VALUES (1)")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO TBL_Company_Master VALUES (2)")
        ProgramStart.Thrown.Clear()
        Dim dlg As New 기초정보등록_회사선택
        Dim listed As New Dictionary(Of String, String)
        Try
            ProgramStart.Answering(Function(f) f Is dlg, Sub(f)
                                                             For r As Integer = 0 To dlg.fp1_sheet1.RowCount - 1
                                                                 listed(dlg.fp1_sheet1.Cells(r, 0).Text) = dlg.fp1_sheet1.Cells(r, 1).Text
                                                             Next
                                                             dlg.Close()
                                                         End Sub, Sub()
                                                                      Try
                                                                          dlg.ShowDialog()
                                                                      Catch ex As Exception
                                                                          ProgramStart.Thrown.Add(ex.GetType().Name & ": " & ex.Message)
                                                                      End Try
                                                                  End Sub)
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal("", listed("가나상사"))
            Assert.NotEqual("", listed("다라상사"))
        Finally
            dlg.Dispose()
            ProgramStart.Run(ProgramStart.Database, "DROP TABLE TBL_Company")
            ProgramStart.Run(ProgramStart.Database, "DROP TABLE TBL_Company_Master")
        End Try
    End Sub

End Class
