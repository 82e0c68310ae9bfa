' Runs the environment-settings menu. On load it shows or hides each settings button by a
' permission code and disables some context-menu items when config.MAINWORK is "S". Every numbered
' button goes through F사용환경실행. That method checks the mode restriction and the permission, then
' either opens a form as an MDI child of config.n메인폼 or passes it to F독립폼관리, depending on
' util.cfg숫자("A25"). Context-menu handlers open dialogs, start downloads or processes, or add a
' demo request row to Z_ASPLIST. Several test items also require config.xTEST직원임시테스트 and the
' administrator password from settings.
Imports eznext.Common
Imports VelnoLia.menuGO
Imports System.Net
Imports System.IO
Imports Microsoft.Win32


Public Class GitaForm
    ''' <summary>
    ''' Starts True and is set to False by is_Load. F사용환경실행 uses it to decide where the ct계정과목 and
    ''' ct기타환경 drop-downs appear: at the main form's location before load, or beside their buttons
    ''' after load.
    ''' </summary>
    Dim FirstRun As Boolean = True
    Dim DbCmd As OleDb.OleDbCommand
    Dim DbReader As OleDb.OleDbDataReader

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub is_Closed(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Escape closes the form even when a child control has focus, because is_Load turns on
    ''' KeyPreview. Setting Handled first keeps the key from being processed further.
    ''' </summary>
    Private Sub is_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub is_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview sends key events to the form before the focused control, which is what lets
        ' is_KeyUp catch Escape anywhere on the form.
        Me.KeyPreview = True
        FirstRun = False

        ' Each button's Visible is the result of config.ChkPass with a permission code and the
        ' button's menu number. bt9 and bt스마트폰환경 share A033 and 9. bt15 and bt온라인주문환경 share A053
        ' but pass 15 and 16.
        bt1수량단가양식.Visible = config.ChkPass("A025", 1)
        bt2인쇄환경.Visible = config.ChkPass("A026", 2)
        bt3사용회사등록.Visible = config.ChkPass("A027", 3)
        bt4계정과목관리.Visible = config.ChkPass("A028", 4)
        bt5거래처사원처리법.Visible = config.ChkPass("A029", 5)
        bt6품목처리법.Visible = config.ChkPass("A030", 6)
        bt7공통처리사항.Visible = config.ChkPass("A031", 7)
        bt8개별처리사항.Visible = config.ChkPass("A032", 8)
        bt9전표입력환경.Visible = config.ChkPass("A033", 9)
        bt스마트폰환경.Visible = config.ChkPass("A033", 9)
        bt10사용자관리및권한설정.Visible = config.ChkPass("A034", 10)
        bt11네트워크승인.Visible = config.ChkPass("A035", 11)
        bt12지점자금관리거래처등록.Visible = config.ChkPass("A036", 12)
        bt13양식지여백주기.Visible = config.ChkPass("A051", 13)
        bt14출력양식변경.Visible = config.ChkPass("A052", 14)
        bt15기타.Visible = config.ChkPass("A053", 15)
        bt온라인주문환경.Visible = config.ChkPass("A053", 16)

        Call MainUt.F복수공급자컨트롤제어(ctm복수공급자등록및선택)
        bt자료관리.Visible = config.ChkPass("A2", 6)
        ctmtest알디스계좌조회.Visible = config.ChkPass("A2", 85)
        ctmtest회계.Visible = config.ChkPass("A2", 91)
        ' The caption is built from whatever config.SaName("") returns, so this button's text
        ' follows that setting rather than a fixed word.
        bt5거래처사원처리법.Text = "거래처/" + config.SaName("") + " 처리법 설정"

        ' In mode "S" these context items stay visible but cannot be clicked. F사용환경실행 separately
        ' refuses menus 4, 10, 11, 12 and 15 in the same mode.
        If config.MAINWORK = "S" Then
            ctm매장선택.Enabled = False
            ctm품목정의.Enabled = False
            ctm대분류별할인.Enabled = False
            ctm기타공통처리.Enabled = False
            ctm받을어음할인한도.Enabled = False
            ctm현황용거래처.Enabled = False
            ctm급여수당항목.Enabled = False
            ctmPDA관리.Enabled = False
            ctmANN.Enabled = False
            ctmAnn업데이트.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' WORK is the 1-based menu number sent by the bt handlers. The steps run in a fixed order:
    ''' mode restriction, then the "A25" permission, then the background entry read with index WORK
    ''' - 1 (menu 1 reads entry 0), then dispatch. Both refusals exit before the cursor changes, so
    ''' no cursor restore is needed on those paths.
    ''' </summary>
    Public Sub F사용환경실행(ByVal WORK As Int32)
        Dim BackImgFile As String
        Dim R As Form
        Dim ct As CompanyNew
        Dim Jr As JI_RESIST
        Dim ct2 As CompanyNew
        Dim Jr2 As JI_RESIST

        If config.MAINWORK = "S" Then
            ' util.ASCAN result above -1 is taken to mean WORK is in the list. For example, WORK
            ' 12 in mode "S" shows the restriction notice and stops.
            If util.ASCAN({4, 10, 11, 12, 15}, WORK) > -1 Then
                Call util.SIGN("기능제한", 2, "스튜디오&뷰티샵에서는 해당 기능은 사용하실 수 없습니다.", True)
                Exit Sub
            End If
        End If

        If Not config.ChkPass("A25", WORK) Then
            MsgBox("사용 권한이 없습니다 .", MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If

        ' BackImgFile is used only by the MDI branch, where it becomes the opened form's Tag. The
        ' independent-window branch never reads it.
        BackImgFile = Initial.aCfgMenu(WORK - 1)
        Cursor = Cursors.WaitCursor
        ' A value of 0 selects the MDI path. There, cases that build a form set R and fall through
        ' to the shared show code below. Cases that show a dialog or drop-down restore the cursor
        ' and exit, so R is never used unset. In the Else branch, forms go to F독립폼관리 and most
        ' cases fall through to the final cursor reset.
        If util.cfg숫자("A25") = 0 Then
            Select Case WORK
                Case 1
                    ' An open form found by menuGO.F폼존재 is reused. A new one is created only when
                    ' the lookup returns Nothing.
                    R = menuGO.F폼존재("A25")
                    If R Is Nothing Then R = New XXEaPrice
                Case 2, 5, 6, 7, 8, 9, 16


                    ' Maps menu numbers to GitaSuper page numbers: 2→0, 5→4, 6→5, 8→6, 9→7, 7→8,
                    ' 16→10. Menus 7 and 8 are not in order: menu 7 opens page 8, and menu 8 opens
                    ' page 6. The same table is repeated in the Else branch, and both copies must
                    ' change together.
                    Select Case WORK
                        Case 2
                            WORK = 0
                        Case 5
                            WORK = 4
                        Case 6
                            WORK = 5
                        Case 8
                            WORK = 6
                        Case 9
                            WORK = 7
                        Case 7
                            WORK = 8
                        Case 16
                            WORK = 10
                    End Select

                    ' The remapped number is also passed to F폼존재, so each GitaSuper page is looked
                    ' up and reused separately.
                    R = menuGO.F폼존재("A26", WORK)
                    If R Is Nothing Then R = New GitaSuper(WORK)
                Case 3
                    ct = New CompanyNew
                    ' A modal dialog that is disposed as soon as it closes. The cursor is reset
                    ' here because Exit Sub skips the shared tail.
                    ct.ShowDialog()
                    ct.Dispose()
                    Cursor = Cursors.Arrow
                    Exit Sub
                Case 4
                    ' When SOS2.isF회계계정확대 returns False, the cursor is restored on the same line
                    ' before exiting.
                    If SOS2.isF회계계정확대() = False Then Cursor = Cursors.Arrow : Exit Sub
                    ' FirstRun is already False once the form has loaded, so in normal use the
                    ' drop-down opens at offset (15, 15) from the button.
                    If FirstRun Then
                        ct계정과목.Show(config.n메인폼, config.n메인폼.Location)
                    Else
                        ct계정과목.Show(bt4계정과목관리, New Point(15, 15))
                    End If
                    Cursor = Cursors.Arrow
                    Exit Sub
                Case 10
                    R = menuGO.F폼존재("A34")
                    If R Is Nothing Then R = New PassLevel
                Case 11
                    Call MainUt.F네트워크승인(False, "")
                    Cursor = Cursors.Arrow
                    Exit Sub
                Case 12
                    Jr = New JI_RESIST
                    ' Only an OK result clears config.x연도이월검사 and broadcasts the Make_ExtCtrl
                    ' command. Cancelling leaves both unchanged.
                    If Jr.ShowDialog = DialogResult.OK Then
                        '사업년도 전환시 1회 실행한다.
                        config.x연도이월검사 = False
                        Call DBUtil.Make전체명령하달("Make_ExtCtrl", "지점관리이월 체크 1회수행")
                    End If
                    Jr.Dispose()
                    Cursor = Cursors.Arrow
                    Exit Sub

                Case 13
                    R = menuGO.F폼존재("A51")
                    If R Is Nothing Then R = New frmSPACE
                Case 14
                    R = menuGO.F폼존재("A521", 1)
                    If R Is Nothing Then R = New frm양식변경(1)
                Case 15
                    If FirstRun Then
                        ct기타환경.Show(config.n메인폼, config.n메인폼.Location)
                    Else
                        ct기타환경.Show(bt15기타, New Point(15, 15))
                    End If
                    Cursor = Cursors.Arrow
                    Exit Sub
                ' A number that passes the permission check but has no case, such as 17, shows the
                ' error message and restores the cursor.
                Case Else
                    MsgBox("메뉴 오류 관리자에게 문의하세요", MsgBoxStyle.OkOnly, Nothing)
                    Cursor = Cursors.Arrow
                    Exit Sub
            End Select
            ' Shared tail for every case that set R. The logo window is hidden first; then R
            ' becomes an MDI child of config.n메인폼, receives the background entry as its Tag, and
            ' is shown in normal state with focus.
            Call menuGO.F로고창가리기()
            R.MdiParent = config.n메인폼
            R.Tag = BackImgFile
            R.WindowState = FormWindowState.Normal
            R.Show()
            R.Focus()
        Else
            ' Independent-window path: the same menu numbers, but forms are passed to F독립폼관리
            ' instead of becoming MDI children.
            Select Case WORK
                Case 1
                    Call F독립폼관리(New XXEaPrice)
                Case 2, 5, 6, 7, 8, 9, 16
                    ' Must stay identical to the page mapping in the MDI branch.
                    Select Case WORK
                        Case 2
                            WORK = 0
                        Case 5
                            WORK = 4
                        Case 6
                            WORK = 5
                        Case 8
                            WORK = 6
                        Case 9
                            WORK = 7
                        Case 7
                            WORK = 8
                        Case 16
                            WORK = 10
                    End Select
                    Call F독립폼관리(New GitaSuper(WORK))
                Case 3
                    ct2 = New CompanyNew
                    ct2.ShowDialog()
                    ct2.Dispose()
                Case 4
                    ' This exit skips the final cursor reset, so the cursor is restored inline.
                    If SOS2.isF회계계정확대() = False Then Cursor = Cursors.Arrow : Exit Sub
                    If FirstRun Then
                        ct계정과목.Show(config.n메인폼, config.n메인폼.Location)
                    Else
                        ct계정과목.Show(bt4계정과목관리, New Point(15, 15))
                    End If
                Case 10
                    Call F독립폼관리(New PassLevel)
                Case 11
                    Call MainUt.F네트워크승인(False, "")
                    Cursor = Cursors.Arrow
                Case 12
                    Jr2 = New JI_RESIST
                    If Jr2.ShowDialog = DialogResult.OK Then
                        '사업년도 전환시 1회 실행한다.
                        config.x연도이월검사 = False
                        Call DBUtil.Make전체명령하달("Make_ExtCtrl", "지점관리이월 체크 1회수행")
                    End If
                    Jr2.Dispose()
                Case 13
                    Call F독립폼관리(New frmSPACE)
                Case 14
                    Call F독립폼관리(New frm양식변경(1))
                Case 15
                    If FirstRun Then
                        ct기타환경.Show(config.n메인폼, config.n메인폼.Location)
                    Else
                        ct기타환경.Show(bt15기타, New Point(15, 15))
                    End If
                Case Else
                    MsgBox("메뉴 오류 관리자에게 문의하세요", MsgBoxStyle.OkOnly, Nothing)
            End Select
        End If
        ' Restores the cursor for the MDI tail and for every Else-branch case that did not exit
        ' early.
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Wired to ctm계정과목변경, not ctm매장선택 (that item goes to 아직작업중입니다). It opens GEJONG_EDIT modally
    ''' and disposes it.
    ''' </summary>
    Private Sub 매장선택(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm계정과목변경.Click
        Dim MJ As GEJONG_EDIT
        MJ = New GEJONG_EDIT
        MJ.ShowDialog()
        MJ.Dispose()
    End Sub

    ''' <summary>
    ''' The account check runs before the dialog is created. The dialog's result is not acted on;
    ''' the dialog is only disposed.
    ''' </summary>
    Private Sub 계정전기이월수정(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm계정전기이월수정.Click
        Dim cn As GEIWOL_EDIT
        If SOS2.isF회계계정확대() = False Then Exit Sub
        cn = New GEIWOL_EDIT
        If cn.ShowDialog = DialogResult.OK Then
        End If
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Four context items share this placeholder message. Three of them are also disabled in mode
    ''' "S" by is_Load.
    ''' </summary>
    Private Sub 아직작업중입니다(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm매장선택.Click, ctm품목정의.Click, ctm기타공통처리.Click, ctm현황용거래처.Click
        MsgBox("아직 작업 중입니다.")
    End Sub

    Private Sub 대분류할인율(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm대분류별할인.Click
        Dim P As Vertical
        P = New Vertical
        If P.ShowDialog = DialogResult.OK Then
        End If
        P.Dispose()
    End Sub

    Private Sub 급여수당문서양식여부(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm급여수당항목.Click
        Dim D As Sudang
        D = New Sudang
        ' Only OK broadcasts the Make_EMpay command through DBUtil.Make전체명령하달.
        If D.ShowDialog = DialogResult.OK Then
            DBUtil.Make전체명령하달("Make_EMpay", "급여 수당 양식 피일놈도 만들어야됨")
        End If
        D.Dispose()
    End Sub

    Private Sub 어음할인한도율(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm받을어음할인한도.Click
        Dim D As EmHalin
        D = New EmHalin
        D.ShowDialog()
        D.Dispose()
    End Sub

    Private Sub 개별처리사항PDA(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmPDA관리.Click
        ' PDA is allowed only when config.cfgFWORK is 6, 44, 56, 57 or 58. Otherwise a notice is
        ' shown and the handler stops before any download.
        If util.ASCAN({6, 44, 56, 57, 58}, config.cfgFWORK) = -1 Then Call util.SIGN("기능제한", 2, "PDA기능을 사용하실 수 없습니다.", True) : Exit Sub
        ' The utility download finishes before the PDA form is created.
        Call MainUt.F유틸다운로드("PDA인식프로그램실행함수", 57 * 1024, 0)
        Call util.F독립폼관리(New PDA())

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub 프로그램종료(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each bt handler passes its own menu number to F사용환경실행. The online-order button passes 16,
    ''' which becomes GitaSuper page 10.
    ''' </summary>
    Private Sub bt1_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt1수량단가양식.Click
        Me.F사용환경실행(1)
    End Sub
    Private Sub bt2_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt2인쇄환경.Click
        Me.F사용환경실행(2)
    End Sub
    Private Sub bt3_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt3사용회사등록.Click
        Me.F사용환경실행(3)
    End Sub
    Private Sub bt4_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt4계정과목관리.Click
        Me.F사용환경실행(4)
    End Sub
    Private Sub bt5_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt5거래처사원처리법.Click
        Me.F사용환경실행(5)
    End Sub
    Private Sub bt6_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt6품목처리법.Click
        Me.F사용환경실행(6)
    End Sub
    Private Sub bt7_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt7공통처리사항.Click
        Me.F사용환경실행(7)
    End Sub
    Private Sub bt8_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt8개별처리사항.Click
        Me.F사용환경실행(8)
    End Sub
    Private Sub bt9_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt9전표입력환경.Click
        Me.F사용환경실행(9)
    End Sub
    Private Sub bt10_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt10사용자관리및권한설정.Click
        Me.F사용환경실행(10)
    End Sub
    Private Sub bt11_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt11네트워크승인.Click
        Me.F사용환경실행(11)
    End Sub
    Private Sub bt12_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt12지점자금관리거래처등록.Click
        Me.F사용환경실행(12)
    End Sub
    Private Sub bt13_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt13양식지여백주기.Click
        Me.F사용환경실행(13)
    End Sub
    Private Sub bt14_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt14출력양식변경.Click
        Me.F사용환경실행(14)
    End Sub
    Private Sub bt15_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt15기타.Click
        Me.F사용환경실행(15)
    End Sub
    Private Sub bt16_클릭(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt온라인주문환경.Click
        Me.F사용환경실행(16)
    End Sub

    ''' <summary>
    ''' The A999 form is reused if open. It becomes an MDI child only when util.cfg숫자("A999") is 0;
    ''' otherwise it opens as a top-level window.
    ''' </summary>
    Private Sub ctmANN_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmANN.Click
        Dim AA As System.Windows.Forms.Form
        AA = menuGO.F폼존재("A999")
        If AA Is Nothing Then AA = New KTPhone_Sample
        If util.cfg숫자("A999") = 0 Then
            AA.MdiParent = config.n메인폼
        Else
        End If
        AA.Show()
    End Sub

    Private Sub ctmAnn업데이트_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmAnn업데이트.Click

        ' The download call returns before the browser is started at the portal address.
        Call MainUt.F유틸다운로드("Sensble_Setup", 3182296, 0)

        System.Diagnostics.Process.Start("http://portal.example/", "")
    End Sub

    ''' <summary>
    ''' The user confirms the demo details, then they are validated. Next, one row is added to
    ''' Z_ASPLIST. Only after the insert succeeds is the CPU value saved and the stored demo name
    ''' and business number cleared. Any exception in that sequence shows one generic message.
    ''' </summary>
    Public Sub ctmASP인증신청_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmASP인증신청.Click
        Dim as_Adp As OleDb.OleDbDataAdapter
        Dim as_Cmd As OleDb.OleDbCommandBuilder
        Dim as_Table As DataTable
        Dim sConn As OleDb.OleDbConnection
        Dim as_DRow As DataRow

        If MsgBox("데모입력사항 확인" + vbCrLf + _
                  config.sv데모실상호 + vbCrLf + _
                  config.sv데모실사업번호 + vbCrLf + _
                  config.sv데모실전화 + vbCrLf + _
                  "------이 정보로 신청합니다----", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub
        ' Checks use trimmed lengths. A 10-character business number such as "123-45-678" passes;
        ' "12345678" fails. A phone value shorter than 8 characters also fails.
        If config.sv데모실상호.Trim = "" OrElse config.sv데모실사업번호.Trim.Length < 10 OrElse config.sv데모실전화.Trim.Length < 8 Then
            MsgBox("이름과 사업번호, 전화번호를 정확하게 입력해야 합니다.", MsgBoxStyle.Critical, "입력오류!")
            Exit Sub
        End If

        Try

            sConn = New OleDb.OleDbConnection(config.HostConnStr)

            ' Fill loads the existing rows and gives the table its schema. The OleDbCommandBuilder
            ' generates, from this SELECT, the INSERT that Update will use. Fill and Update open
            ' and close the connection themselves.
            as_Adp = New OleDb.OleDbDataAdapter("SELECT * FROM Z_ASPLIST", sConn)
            as_Cmd = New OleDb.OleDbCommandBuilder(as_Adp)
            as_Table = New DataTable
            as_Adp.Fill(as_Table)

            as_DRow = as_Table.NewRow
            as_DRow("UsedYN") = "Y"
            as_DRow("AspID") = "ALLnew변환"
            as_DRow("ASP종류") = "가나다소프트(인터넷프린팅)"
            as_DRow("사업번호") = ""
            as_DRow("CompanyNo") = ""
            as_DRow("LastConnTime") = util.DTOC4(config.x가상시계, False)
            as_DRow("Panel식별자") = ""
            as_DRow("LastConnDate") = util.CTOD("")
            as_DRow("C_CPU") = config.xCPU
            as_DRow("C_SW종류") = config.MAINWORK
            as_DRow("Z_SW숫자") = 1
            as_DRow("Z_SW상호") = config.sv데모실상호
            as_DRow("Z_SW사업번호") = config.sv데모실사업번호
            as_DRow("Z_SW전화") = config.sv데모실전화
            as_Table.Rows.Add(as_DRow)
            ' Only the newly added row is in the Added state, so Update sends a single INSERT.
            as_Adp.Update(as_Table)

            ' These writes run only after Update succeeds. An exception above skips them and
            ' leaves the saved demo values in place.
            Initial.svWrite("SolleBexCPU", config.xCPU, False)
            Initial.svWrite("ALLnew데모실상호", "", False)
            Initial.svWrite("ALLnew데모실사업번호", "", False)

            MsgBox("데모제품 사용신청을 완료하였습니다.프로그램을 다시실행하여 주시기바랍니다.", MsgBoxStyle.Information, "신청완료!")
        Catch ex As System.Exception
            MsgBox("데모제품 사용신청 중 오류가 발생하였습니다." + vbCrLf + _
                   "2. 관리자에게 문의하세요.!", MsgBoxStyle.Information, "오류내역!")
        End Try

    End Sub

    Private Sub ctmASP인증서인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmASP인증서인쇄.Click
        MsgBox("ASP인증서 인쇄 메뉴는 전문가용 입니다")
    End Sub

    Private Sub ctmInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmInfo.Click
        Call util.F독립폼관리(New MacTest)
        Exit Sub
    End Sub


    Private Sub ctm공인인증서업로드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm공인인증서업로드.Click
        Cursor = Cursors.WaitCursor
        Dim ks As New DemoRSA_UpLoad()

        ks.ShowDialog()
        ks.Dispose()
        Cursor = Cursors.Arrow

    End Sub

    Private Sub ctmKicc업데이트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmKicc업데이트.Click
        KiccDLL.카드단말기Dll다운로드()
    End Sub


    ''' <summary>
    ''' Handles bt스마트폰환경 despite the handler's name, and runs PDA_Config through menuGO.
    ''' </summary>
    Private Sub ctmPDA설정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt스마트폰환경.Click
        menuGO.MainMenuExcuterGO("PDA_Config", "")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Follows the same reuse/MDI rule as ctmANN_click, keyed on "A998", and also restores normal
    ''' size and focus.
    ''' </summary>
    Private Sub ctmPDA프린팅서비스_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmPDA프린팅서비스.Click
        Dim AA As System.Windows.Forms.Form
        AA = menuGO.F폼존재("A998")
        If AA Is Nothing Then AA = New PDAprint
        If util.cfg숫자("A998") = 0 Then
            AA.MdiParent = config.n메인폼
        Else
        End If
        AA.WindowState = FormWindowState.Normal
        AA.Show()
        AA.Focus()
    End Sub

    Private Sub ctmDRPOS환경코드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmDRPOS환경.Click
        Dim GC As POSconfig
        ' SetInfo is replaced with a fresh clsSetInfo every time, before POSconfig is built.
        SetInfo = New clsSetInfo
        GC = New POSconfig
        GC.ShowDialog()
        GC.Dispose()

    End Sub

    Private Sub ctmPDA온라인주문거래처등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm온라인주문거래처등록.Click
        Call util.F독립폼관리(New XORDER_RESIST)

    End Sub

    Private Sub tmFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        ' Disabling the timer first makes each enabling produce a single Tick.
        tmFocus.Enabled = False
        Me.Focus()
    End Sub

    Private Sub bt자료관리_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt자료관리.Click
        config.n메인폼.MainMenuSender(Initial.UTILMENU(5))
    End Sub

    ''' <summary>
    ''' Manual update flow: password check, download to Update_New.Zip, extract LormeLia*.dll into
    ''' config.XDIR, log the update, download the updater, then set the shutdown values. Every exit
    ''' path resets the main form's cursor.
    ''' </summary>
    Private Sub ctmTest업데이트_click(Sender As Object, e As EventArgs) Handles ctmtest업데이트.Click
        Dim PI As PassInputBox
        PI = New PassInputBox

        PI.lb안내글.Text = "암호를 입력하세요."
        PI.lb히스토리.Visible = False
        If PI.ShowDialog() = DialogResult.OK Then
            ' ToUpper is applied only to the typed text, so it matches only when the stored 관리자암호
            ' is in upper case.
            If PI.c패스워드.ToUpper = My.MySettings.Default.관리자암호 Then
                Try
                    Dim ZFilePath As String
                    Dim ds As OleDb.OleDbConnection
                    ZFilePath = config.XDIR + "Update.Zip"
                    Dim ss As WebClient

                    config.n메인폼.Cursor = Windows.Forms.Cursors.WaitCursor
                    ss = New WebClient
                    ss.DownloadFile("http://update.example/Update.Zip",
                        config.XDIR + "Update_New.Zip")
                    ' The archive's existence on disk is the success test for the download. An
                    ' exception from DownloadFile goes to the Catch instead.
                    If System.IO.File.Exists(config.XDIR + "Update_New.Zip") = False Then
                        config.n메인폼.Cursor = Windows.Forms.Cursors.Arrow
                        MsgBox("압축 파일의 다운로드를 실패하였습니다." + vbCrLf + "인터넷이 제대로 연결되어있나 확인하신 후" + vbCrLf + _
                           "관리자에게 문의하세요", MsgBoxStyle.Critical, "오류내용")

                        Exit Sub
                    End If
                    ' The old Update.Zip is deleted; the new archive stays named Update_New.Zip.
                    If System.IO.File.Exists(ZFilePath) Then
                        System.IO.File.Delete(ZFilePath)
                    End If

                    CdUnZipNET1.OverwriteFlag = True
                    CdUnZipNET1.MinorStatusFlag = True
                    CdUnZipNET1.MessageCallbackFlag = True

                    ' Entries are extracted without their folder paths, overwriting existing
                    ' files, and only names matching LormeLia*.dll are included.
                    CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.DUZ_USO_EXCLUDEPATH
                    CdUnZipNET1.ZIPFile = config.XDIR + "Update_New.Zip"
                    CdUnZipNET1.Filespec = "LormeLia*.dll"
                    CdUnZipNET1.Destination = config.XDIR + ""
                    CdUnZipNET1.RecurseFlag = False
                    CdUnZipNET1.NoDirectoryItemsFlag = True
                    CdUnZipNET1.NoDirectoryNamesFlag = True


                    ' All the options above must be set before ActionDZ is assigned. ErrorCode is
                    ' checked immediately afterwards.
                    CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_UNZIP

                    If CdUnZipNET1.ErrorCode <> CDUnZipNET.UNZIPRESPONSE.UNZR_NONE Then
                        config.n메인폼.Cursor = Windows.Forms.Cursors.Arrow
                        MsgBox("압축파일의 해제 중 오류가 발생하였습니다" + vbCrLf + CdUnZipNET1.ErrorCode.ToString, MsgBoxStyle.Critical, "오류내용")
                        Exit Sub
                    End If
                    ' Even with no error code, finding no LormeLia*.dll in XDIR is treated as an
                    ' extraction failure.
                    If System.IO.Directory.GetFiles(config.XDIR, "LormeLia*.dll").Length = 0 Then
                        config.n메인폼.Cursor = Windows.Forms.Cursors.Arrow
                        MsgBox("압축 파일의 해제 중 오류가 발생하였습니다." + vbCrLf + "그대로 관리자에게 문의하세요.", MsgBoxStyle.Critical, "압축파일해제오류!")
                        Exit Sub
                    End If

                    ds = New OleDb.OleDbConnection(config.ConnStr)
                    ' Finally closes the connection even when the log write throws. The outer
                    ' Catch then shows the exception message.
                    Try
                        ds.Open()
                        Call MainUt.F작업로그기록(ds, "프로그램수동업데이트-수동 업데이트실행 : " + config.VER_NO + "." + config.VER_NO_SUB, "")
                    Finally
                        ds.Close()
                    End Try

                    ' If the updater download fails, the handler stops before any shutdown value
                    ' is set.
                    If MainUt.F업데이터다운로드() = False Then
                        config.n메인폼.Cursor = Windows.Forms.Cursors.Arrow
                        Exit Sub
                    End If

                    ' Reached only after every download, extraction and logging step has
                    ' succeeded. These three assignments are the last action of the update.
                    MainUt.F정상종료플래그(False)
                    config.x메인종료및외부실행요청문 = "Forced Upgrade"
                    config.x종료 = True
                    config.n메인폼.Cursor = Windows.Forms.Cursors.Arrow
                Catch ex As Exception
                    config.n메인폼.Cursor = Windows.Forms.Cursors.Arrow
                    MsgBox(ex.Message + vbCrLf + "관리자에게 문의하세요.")
                End Try

            End If
        End If
    End Sub

    Private Sub ctm자동이체신청_Click(sender As Object, e As EventArgs) Handles ctm자동이체신청.Click
        util.F독립폼관리(New CMS)
    End Sub

    Private Sub ctm쇼핑몰웹서비스테스트_Click(sender As Object, e As EventArgs) Handles ctm쇼핑몰웹서비스테스트.Click
        util.F독립폼관리(New TestWebService)
    End Sub

    Private Sub ctm쇼핑몰연동_Click(sender As Object, e As EventArgs) Handles ctm쇼핑몰연동.Click
        ShopLinker쇼핑몰연동()

    End Sub

    Private Sub ctmtest회계_Click(sender As Object, e As EventArgs) Handles ctmtest회계.Click

        ' Without the test flag, the user sees only a notice with config.xCPU, and no password is
        ' requested.
        If config.xTEST직원임시테스트 = False Then
            MsgBox("준비중입니다" + Chr(13) + Chr(10) + config.xCPU)
            Exit Sub
        End If
        Dim PI As PassInputBox
        PI = New PassInputBox

        PI.lb안내글.Text = "암호를 입력하세요."
        PI.lb히스토리.Visible = False
        If PI.ShowDialog() = DialogResult.OK Then
            ' The same upper-case comparison as the update item; DrTAX부가세신고 runs only on a match.
            If PI.c패스워드.ToUpper = My.MySettings.Default.관리자암호 Then
                Call DrTAX부가세신고()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Fifteen module downloads run in order, then three files are copied with overwrite, then the
    ''' registration process starts. There is no Try, so an exception from any step stops all the
    ''' steps after it.
    ''' </summary>
    Private Sub ctmKTnewPC폰reg등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmKTnewPC폰reg등록.Click
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_01", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_02", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_03", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_04", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_05", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_06", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_07", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_08", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_09", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_10", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_11", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_12", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_13", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_14", 0, False)
        Call MainUt.F유틸다운로드("KTPCPHONE_MODULE_15", 0, False)
        System.IO.File.Copy("C:\KTPCPHONE\SOURCE_1", "C:\KTPCPHONE\TARGET_1", True)
        System.IO.File.Copy("C:\KTPCPHONE\SOURCE_2", "C:\KTPCPHONE\TARGET_2", True)
        System.IO.File.Copy("C:\KTPCPHONE\SOURCE_3", "C:\KTPCPHONE\TARGET_3", True)
        System.Diagnostics.Process.Start("KTPCPHONE_REGISTER", "KTPCPHONE_REGISTER_ARGS")
    End Sub

    Private Sub ctmtest스크래핑All_Click(sender As Object, e As EventArgs) Handles ctmtest스크래핑.Click
        If config.xTEST직원임시테스트 = False Then
            MsgBox("준비중입니다" + Chr(13) + Chr(10) + config.xCPU)
            Exit Sub
        End If
        Dim PI As PassInputBox
        PI = New PassInputBox

        PI.lb안내글.Text = "암호를 입력하세요."
        PI.lb히스토리.Visible = False
        If PI.ShowDialog() = DialogResult.OK Then
            If PI.c패스워드.ToUpper = My.MySettings.Default.관리자암호 Then
                Dim fResult As String
                Dim Worked As Process = Nothing
                Dim ProcList As Process()

                ProcList = Process.GetProcessesByName("LormeLia_BG")
                ' When a LormeLia_BG process is already running, any answer other than Yes ends
                ' the handler before downloading.
                If ProcList.Length > 0 Then
                    If MsgBox("현재 실행중인 'LormeLia_BG'프로세스를 종료하고 다운로드를 받습니까?", MsgBoxStyle.YesNo, "확인") <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                End If

                If MainUt.다운로드_스크래핑모듈() = False Then
                    Exit Sub
                End If
                ' The result of F암호걸기("회계메뉴") becomes the command-line argument of
                ' Lormelia_BG.EXE, which is started from config.XDIR.
                fResult = F암호걸기("회계메뉴")

                Process.Start(config.XDIR + "Lormelia_BG.EXE", fResult)
            End If
        End If
    End Sub

    Private Sub ctmtest알디스계좌조회_Click(sender As Object, e As EventArgs) Handles ctmtest알디스계좌조회.Click
        ' Same gate as the other test items: test flag, then password, then the test module
        ' download, and only then the form.
        If config.xTEST직원임시테스트 = False Then
            MsgBox("준비중입니다" + Chr(13) + Chr(10) + config.xCPU)
            Exit Sub
        End If
        Dim PI As PassInputBox
        PI = New PassInputBox

        PI.lb안내글.Text = "암호를 입력하세요."
        PI.lb히스토리.Visible = False
        If PI.ShowDialog() = DialogResult.OK Then
            If PI.c패스워드.ToUpper = My.MySettings.Default.관리자암호 Then
                If MainUt.다운로드_스크래핑모듈Test() = False Then
                    Exit Sub
                End If
                util.F독립폼관리(New J_CustTeltaDex1906)

            End If
        End If
    End Sub

    Private Sub ctmtest알디스카드조회_Click(sender As Object, e As EventArgs) Handles ctmtest알디스카드조회.Click
        ' Identical gate sequence to the account lookup item, ending in J_LandefenCard1906
        ' instead.
        If config.xTEST직원임시테스트 = False Then
            MsgBox("준비중입니다" + Chr(13) + Chr(10) + config.xCPU)
            Exit Sub
        End If
        Dim PI As PassInputBox
        PI = New PassInputBox

        PI.lb안내글.Text = "암호를 입력하세요."
        PI.lb히스토리.Visible = False

        If PI.ShowDialog() = DialogResult.OK Then
            If PI.c패스워드.ToUpper = My.MySettings.Default.관리자암호 Then

                If MainUt.다운로드_스크래핑모듈Test() = False Then
                    Exit Sub
                End If

                util.F독립폼관리(New J_LandefenCard1906)

            End If
        End If
    End Sub

    Private Sub ctm복수공급자등록및선택_Click(sender As Object, e As EventArgs) Handles ctm복수공급자등록및선택.Click
        Call util.F독립폼관리(New frm복수공급자등록선택)
    End Sub

    Private Sub ctm클라우드이미지관리_Click(sender As Object, e As EventArgs) Handles ctm클라우드이미지관리.Click
        menuGO.클라우드이미지관리()
    End Sub
End Class
