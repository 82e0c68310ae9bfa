Imports System
Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports DevExpress.XtraWizard

Partial Public Class SetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the licence settings through Config.sv, but only when is클라이언트 is False. A LAN
    ''' client install therefore writes nothing here. STARTYEAR is written only on a fresh
    ''' install, so a reinstall keeps the stored start year.
    ''' </summary>
    Private Sub F정보저장(ByVal is새로설치 As Boolean)
        If Not is클라이언트 Then
            If is새로설치 Then
                Config.sv("STARTYEAR", 2000)
            End If

            ' Registration and product settings are saved only when the ERP product is chosen.
            ' which제품2_1 chooses how the registration number is built. rb개인_CheckedChanged
            ' sets it to "개인", and the Back handler on page 1 resets it to "사업자번호".
            If rd경영박사ERP.Checked Then
                If which제품2_1 = "개인" Then
                    ' In personal mode the prefix comes from the cb개인 combo instead of
                    ' tb사업번호1. For example, "010", "1234" and "5678" give "010-1234-5678"
                    ' before util.STRT is applied with a space and an empty string.
                    c사업번호 = cb개인.Text & "-" & tb사업번호2.Text.Trim & "-" & tb사업번호3.Text.Trim
                    c사업번호 = util.STRT(c사업번호, " ", "")
                Else
                    ' In business mode the three boxes are trimmed and joined with hyphens.
                    ' For example, "123", "45" and "67890" give "123-45-67890". Each part is
                    ' trimmed, but the hyphens are always added, so empty boxes still produce
                    ' something like "--".
                    c사업번호 = tb사업번호1.Text.Trim & "-" & tb사업번호2.Text.Trim & "-" & tb사업번호3.Text.Trim
                End If

                Config.sv("COMPNO", c사업번호)
                Config.sv("COMPANY", tb상호.Text.Trim)
                Config.sv("COMPSN", c제품번호)
                Config.sv("COMPVTSN", c가상제품번호)
                ' COMPPROD holds the concatenation of util.ASPACE(c제품명코드, 1), util.drSTR(n유저수,
                ' 3) and c제품번호. It is passed through FEncry.F암호걸기, so the stored value is the
                ' encrypted form, not the raw product code, user count and product number.
                Config.sv("COMPPROD", FEncry.F암호걸기(util.ASPACE(c제품명코드, 1) & util.drSTR(n유저수, 3) & c제품번호))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Back button uses stack1 instead of the wizard's default previous-page logic. Forward
    ''' moves push the page they leave (the product buttons push 0), and every case here pops
    ''' that index and sets e.Handled so DevExpress does not also step back. Each forward move
    ''' must push exactly once so pushes and pops stay paired.
    ''' </summary>
    Private Sub WizardControl1_PrevClick(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) Handles WizardControl1.PrevClick
        Select Case WizardControl1.SelectedPageIndex
            Case 0
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 1
                ' Leaving page 1 returns to the start page, so every choice, flag, textbox and
                ' radio made later in the wizard goes back to its default. A new install type
                ' then starts from a clean state, with registration mode, the MDB database
                ' option and empty connection fields.
                which제품2_1 = "사업자번호"
                llb키락전환.Visible = True
                pn제품선택1.Visible = False
                pn제품선택2.Visible = False
                rd경영박사설치.Checked = False
                rdCloudServer.Checked = False
                rdDemo.Checked = False
                rd동의함.Checked = False
                rd동의안함.Checked = True
                rb사업번호.Checked = True
                rd경영박사ERP.Checked = False
                rd경영박사ERP클라이언트.Checked = False
                is전환clicked = False
                is사업자번호wrong = False
                is클라이언트 = False
                is인터넷팩스wrong = False
                is설치wrong = False
                is설치done = False
                is서버오류 = False
                tb제품번호1.Text = ""
                tb제품번호2.Text = ""
                tb제품번호3.Text = ""
                tb사업번호1.Text = ""
                tb사업번호2.Text = ""
                tb사업번호3.Text = ""
                tb상호.Text = ""
                cb개인.Text = "010"
                n키락 = 0
                rd2007.Checked = False
                rd서버.Checked = False
                rd라이트.Checked = False
                rdLite.Checked = False
                rdErp.Checked = False
                rdServer.Checked = False
                rdMDB.Checked = True
                rdMSSQL.Checked = False
                Label6.Text = "예) C:\DrNet\"
                ck인터넷팩스.Visible = True
                tb데이타소스.Text = ""
                tb데이타베이스.Text = ""
                tb아이디.Text = ""
                tb패스워드.Text = ""
                cb클라우드.SelectedIndex = 0
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 2
                ' Leaving page 2 clears the agreement to "do not agree" and unchecks both ERP
                ' options. It also hides the two product panels, which those options'
                ' CheckedChanged handlers had shown.
                rd동의함.Checked = False
                rd동의안함.Checked = True
                rd경영박사ERP.Checked = False
                rd경영박사ERP클라이언트.Checked = False
                pn제품선택1.Visible = False
                pn제품선택2.Visible = False
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 3
                ' Leaving page 3 restores the example path text shown in Label6.
                Label6.Text = "예) C:\DrNet\"
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 4
                ' Pages 4 and 5 reset the agreement radios to "do not agree", so going back
                ' past them means the user must agree again.
                rd동의함.Checked = False
                rd동의안함.Checked = True
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 5
                rd동의함.Checked = False
                rd동의안함.Checked = True
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 6
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 7
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 8
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 9
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 10
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
            Case 11
                WizardControl1.SelectedPageIndex = CType(stack1.Pop(), Integer)
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Positions and styles the wizard's command buttons each time the DevExpress control asks
    ''' for customisation, and changes them by page. It reads the current DPI on every call, so
    ''' a scaled display is detected without restarting.
    ''' </summary>
    Private Sub wizardControl1_CustomizeCommandButtons(ByVal sender As Object, ByVal e As CustomizeCommandButtonsEventArgs) Handles WizardControl1.CustomizeCommandButtons
        Using g As Graphics = CreateGraphics()
            userDPI = g.DpiX
        End Using

        Dim btn As WizardButton
        Dim i As Integer

        ' A DPI above 100 (for example 120 at 125% scaling, against the standard 96) moves the
        ' buttons down from y=492 to y=608 and spreads them further apart. This matches the
        ' larger form layout at that scale.
        If userDPI > 100 Then
            e.HelpButton.Location = New Point(15, 608)
            e.CancelButton.Location = New Point(520, 608)
            e.NextButton.Location = New Point(405, 608)
            e.PrevButton.Location = New Point(310, 608)
        Else
            e.HelpButton.Location = New Point(15, 492)
            e.CancelButton.Location = New Point(475, 492)
            e.NextButton.Location = New Point(385, 492)
            e.PrevButton.Location = New Point(309, 492)
        End If

        ' Assumes the first five child controls of WizardControl1 are its WizardButtons and
        ' gives each the same font and HotFlat border.
        For i = 0 To 4
            btn = TryCast(CType(WizardControl1, System.Windows.Forms.Control).Controls(i), WizardButton)
            btn.Font = New Font("맑은 고딕", 9, FontStyle.Regular)
            btn.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Next i

        ' Page 9 is the last step before installing, so Next is relabelled "설치시작". Pages 10
        ' and 11 hide Back so the install cannot be stepped back out of.
        If WizardControl1.SelectedPageIndex = 9 Then
            e.NextButton.Text = "설치시작"
        ElseIf WizardControl1.SelectedPageIndex = 10 Then
            e.PrevButton.Visible = False
        ElseIf WizardControl1.SelectedPageIndex = 11 Then
            e.PrevButton.Visible = False
            e.CancelButton.Visible = True
            e.CancelButton.Text = "마침"
            e.FinishButton.Visible = False
        End If
    End Sub

    Private Sub WizardControl1_FinishClick(ByVal sender As Object, ByVal e As CancelEventArgs) Handles WizardControl1.FinishClick
        ' Closing here raises SetupWizard_FormClosing, which does the confirmation, the
        ' update-date marker and the thread shutdown.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs however the form is closed: Finish, Cancel, the "마침" button or the title-bar X.
    ''' Except on the final page 11, the user must confirm. Choosing Cancel in the box keeps the
    ''' form open and skips all the cleanup below.
    ''' </summary>
    Private Sub SetupWizard_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If WizardControl1.SelectedPageIndex <> 11 Then
            If MsgBox("프로그램 설치를 끝내시겠습니까?", MsgBoxStyle.OkCancel, "경영박사 설치 프로그램 종료") = MsgBoxResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        Dim sFile, pd As String
        ' The install folder from lb설치폴더 always gets a trailing backslash, so "C:\X" becomes
        ' "C:\X\" before "up_date.txt" is appended.
        pd = lb설치폴더.Text.Trim
        If util.drRIGHT(pd, 1) <> "\" Then
            pd &= "\"
        End If

        Dim sfs As FileStream
        Dim sr As StreamReader = Nothing
        Dim sw As StreamWriter

        ' Keeps an update-date marker file in the install folder. An existing file whose first
        ' line is non-empty is left unchanged. A missing file fails to open, which leaves
        ' sFile as "" and causes it to be created. Every file error is swallowed so closing
        ' never fails here.
        Try
            sFile = ""
            Try
                sfs = New FileStream(pd + "up_date.txt", FileMode.Open)
                sr = New StreamReader(sfs)
                sFile = sr.ReadLine

                sr.Close()
            Catch ex As Exception
            End Try

            If sFile = "" Then
                Try

                    sfs = New FileStream(pd + "up_date.txt", FileMode.Create)
                    sw = New StreamWriter(sfs)

                    ' The marker gets x서버시계 minus one year, in the form "yyyy.MM.dd HH:mm:ss".
                    ' A freshly written marker therefore always holds a time one year before
                    ' that clock value.
                    sw.WriteLine(Format(x서버시계.AddYears(-1), "yyyy.MM.dd HH:mm:ss"))
                    sw.Close()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try

        ' Stops the background thread in oThread, if one was started, so the process can exit
        ' while it is still running.
        If oThread IsNot Nothing Then
            oThread.Abort()
        End If
    End Sub

    Private Sub WizardControl1_CancelClick(ByVal sender As Object, ByVal e As CancelEventArgs) Handles WizardControl1.CancelClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets up the form: it blocks a second instance, sizes layout to the DPI, loads the
    ''' licence text, fills default folders and wires the unzip progress events.
    ''' </summary>
    Private Sub SetupWizard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = 설치버전

        ' GetProcessesByName includes this process itself, so two or more matches mean another
        ' setup is already running. The message is shown and End ends the program at once.
        Dim packages = Diagnostics.Process.GetProcessesByName("ElsaRen")
        Dim cnt As Integer

        For Each p In packages
            cnt += 1
        Next

        If cnt >= 2 Then
            MsgBox("중복 실행 감지!" & vbCrLf & _
                   "이미 설치 진행중입니다." & vbCrLf & _
                   "설치가 진행되지 않는다면 재부팅 후 다시 실행해 주세요.")
            End
        End If

        util.is64bit()
        xMacAddr = Mac소트주소()

        Using g As Graphics = CreateGraphics()
            userDPI = g.DpiX
        End Using

        ' Places pn제품선택2 with the same DPI rule as rd경영박사ERP_CheckedChanged: y=190 above 100
        ' DPI, otherwise y=156.
        If userDPI > 100 Then
            pn제품선택2.Location = New Point(29, 190)
        Else
            pn제품선택2.Location = New Point(29, 156)
        End If

        ' Turns off WinForms cross-thread checks, so code on other threads can set control
        ' properties without an InvalidOperationException.
        Control.CheckForIllegalCrossThreadCalls = False

        Dim Arguments As String() = Environment.GetCommandLineArgs()

        tb약관.Text = "경영박사.NET 소프트웨어 사용 계약서" & vbCrLf & _
            vbCrLf & _
            "본 계약은 경영박사와 사용자 사이의 법적인 사용허가 계약이며 매매계약이 아닙니다." & _
            " 제품을 개봉하거나 CD의 포장을 뜯거나 키락(KeyLock)을 박스로부터 분리하는 것은 사용자가 본 계약에 동의함을 뜻합니다." & vbCrLf & _
            "만일 본 계약서의 내용에 동의하지 않으신다면 제품을 신속하게 구입하신 곳에 반환하십시오." & vbCrLf & _
            "제품을 반환할 경우 설치 CD가 개봉되지 않은 상태여야 함은 물론, 키락(KeyLock)이 패키지 뚜껑부분에서 분리되지 않은 상태만 가능합니다." & vbCrLf & _
            "단, 소프트인증방식으로 구입하신 경우는 당사로부터 소프트인증을 받으신 즉시 계약이 체결된 것이며 소프트인증의 특성 상 반품이나 환불은 불가능합니다." & vbCrLf & _
            "본 계약서에 대한 문의사항은 당사에 서면으로 문의하시기 바랍니다." & vbCrLf & _
            vbCrLf & _
            "※ 경영박사 프로그램은 인터넷이 연결된 컴퓨터에서만 사용이 가능합니다. 단, 경영박사에 입력하는 모든 자료들은 프로그램 설치시 기본 경로로 설치한다는 전제 하에," & _
            " 설치하신 컴퓨터(1인용 혹은, 메인컴퓨터) 안에 저장되므로 안전을 위하여 별도의 외부저장장치로 매일 백업을 받으셔야 일상적으로 발생할 수 있는 위험요소(컴퓨터 손상/도난," & _
            " 바이러스감염, 천재지변 등)로부터 귀사의 소중한 자료를 안전하게 보관하실 수 있습니다." & vbCrLf & _
            "참고로, 경영박사 본사를 통하여 별도의 ADB임대부가서비스(경영박사 웹서버에 자료를 업로드한 상태로 사용하는 방식)에 가입하시는 경우는" & _
            " 좀 더 안전하게 자료의 안전을 확보하실 수 있습니다.(상세문의: www.erpvendor.example)" & vbCrLf & _
            vbCrLf & _
            "제1조(사용권) 당사는 정당한 대가를 지불하고 구매하신 귀하에게 본 소프트웨어를 사용할 권리를 드립니다. 주의하실 점은 제품구입 시 포함된 인증번호인" & _
            " 제품번호(12자리)를 분실하시면 프로그램을 다시 구입하셔야 하므로 보관에 주의하시기 바랍니다. (단, 키락방식으로 구입하신 경우는 키락을 보유하고 계신" & _
            " 기간 동안에 한하며 키락 분실 시 재 구입해야 함)" & vbCrLf & _
            "제품번호 로 설치하는 소프트인증방식은 1인용 제품은 최초 설치하신 컴퓨터에서만 사용 가능하며 추후 컴퓨터 교체 등의 이유로 이동 시 보유하신 제품번호로" & _
            " 새 컴퓨터에 설치하시면 먼저 설치했던 컴퓨터의 인증은 자동으로 해지되므로 동시에 여러 대를 사용하실려면 추가 구입 혹은," & _
            " 서버제품으로 유상 업그레이드 하셔야 합니다. " & vbCrLf & _
            "본 소프트웨어는 1인용 제품을 구입하신 경우 1대의 컴퓨터에서만 사용하실 수 있으며, 다중 사용자용인 Server(서버)제품군을 구입하신 경우는" & _
            " 2인용 이상 제품이므로 2대 이상의 컴퓨터에서, 동일한 인터넷 공유기에 연결된 내부 네트워크 환경에 한하여 동시에" & _
            " 입력/출력/조회 가능합니다. " & vbCrLf & _
            vbCrLf & _
            "제2조(저작권) 본 소프트웨어와 그에 관련된 부속물에 대한 모든 저작권과 지적소유권은 당사가 소유하며, 본 소프트웨어를 운용하기 위하여 컴퓨터에" & _
            " 설치하는 것 이 외에는 소프트웨어를 복사할 수 없습니다." & vbCrLf & _
            "또한, 본 제품에 포함된 부속물(제품번호(또는 키락), 설치CD, 설치CD 내 포함된 설치 프로그램, 사용설명서, 거래명세표양식, 세금계산서양식)을 복사," & _
            " 개작, 변경 및 대여할 수 없습니다." & vbCrLf & _
            "특히, 거래명세표 등의 양식지는 특허청에 등록된 특허양식으로써 당사의 허락없이 임의 제작 또는 판매하거나 당사 동의없이" & _
            " 제작된 양식지를 구입하실 경우 당사로부터 정품용지승인코드 발급을 받으실 수 없으며 정품용지승인코드를 발급받지 못할 경우" & _
            " 거래명세표 등을 인쇄시마다 별도의 안내창이 뜨는 것을 감수하며 사용하셔야 합니다. 또한, 정품용지승인코드 없이 인쇄시" & _
            " 인쇄물에는 당사에서 안내하는 문구 한 줄이 인쇄될 수 있음을 안내하여 드리므로 참고 하시기 바랍니다.(단, 구입형제품 사용시에 한하며" & _
            " 유료VIP가입하시거나 당사로부터 정품양식지 구입사용시 해당없음)" & vbCrLf & _
            "" & vbCrLf & _
            "제3조(사용자등록) 본 소프트웨어에 대한 고객지원을 받거나 개정판으로 UPDATE 혜택을 받으시려면 반드시 제품에 동봉된 고객등록카드를 작성하여" & _
            " 당사로 보내주셔야 합니다.(소프트인증방식은 예외)" & vbCrLf & _
            "당사는 고객등록을 마친 사용자에 한해 고객지원을 하며 필히 제품 내에 포함된 키락을 보유하고 있어야만 고객지원이 가능합니다." & vbCrLf & _
            "단, 소프트인증의 경우 프로그램 내에서 인증서 인쇄 가능하므로 당사에서 종이인증서를 별도로 발송해 드리지 않으며 사용자가" & _
            " 프로그램 내에서 인증서를 인쇄 후 내용을 기재하셔서 당사로 팩스 접수하셔야 합니다." & vbCrLf & _
            "만약, 소프트인증으로 사용하시는 업체에서 인증서를 인쇄하여 팩스로 접수하지 않으셔도 기본적인 고객지원은 가능하지만" & _
            " 차후 고객지원에 제한이 발생할 수 있사오니 필히 인증서를 인쇄하여 팩스 접수하시기 바랍니다." & vbCrLf & _
            "" & vbCrLf & _
            "제4조(계약기간) 사용자는 본 소프트웨어와 부속물을 파기함으로써 본 계약을 종료할 수 있으며 본 계약은 종료할 때 까지 유효합니다. 또한, 본" & _
            " 계약은 사용자가 계약의 내용을 성실히 이행하지 않을 경우에도 종료될 수 있습니다. 특히, 사용자가 1조에 대한 내용에 위배되는 행위가" & _
            " 발생 시 당사는 민, 형사상의 법적인 규정을 따를 수 있음을 유념하시기 바랍니다." & vbCrLf & _
            vbCrLf & _
            "제5조(보증의 한계와 기간) 당사는 사용자가 제품을 구입한 날로부터 90일 동안 소프트웨어가 수록된 CD와 부속물에 대하여" & _
            " 물리적인 결함이 없음을 보증합니다. 단, 키락은 180일 동안 보증 되며, 이 기간 동안 일상적인 사용환경 하에서 자체 결함이" & _
            " 발생할 경우에는 무상으로 교환을 해 드립니다. (그 외 경우는 유상 보증 됨)" & vbCrLf & _
            "또한, 보증기간 이후 부속물의 파손에 의한 교체 및 구입시 당사 내부 규정에 따라 사용자가 비용을 부담 하셔야 합니다." & _
            "(소프트인증방식은 해당 없음)" & vbCrLf & _
            "이 소프트웨어에 포함된 기능이 사용자의 특정목적에 적합할 것이라는 보증은 하지 않으므로 본 제품의 사용으로 초래된" & _
            " 모든 결과에 대해 책임지지 않습니다." & vbCrLf & _
            "사용 가능한 운영체제는 Microsoft Server 2003/2008, Windows XP/Vista/7/8/10 이며, 이외의 운영체제에 대한" & _
            " 호환성은 보증 되어있지 않습니다. (신제품으로 교체 시에도 비용이 소요될 수 있음)" & vbCrLf & _
            "본 조항에 기재 되어 있지 않은 보증의 한계와 기간은 당사의 내부 규정에 한하므로, 당사로 문의하시기 바랍니다." & vbCrLf & _
            "" & vbCrLf & _
            "제6조(고객지원) 당사는 고객등록을 한 사용자에 한하여 본 소프트웨어에 관련된 기술적인 의문에 대하여 전화 또는 온라인 서비스로" & _
            " 문의하시면 답변해 드립니다. 하지만, 사용자의 모든 요구를 해결함에 있어 한계가 있으며" & _
            " 본 소프트웨어 사용에 적합한 시스템 환경에서 발생되는 문제에만 고객지원을 해드릴 수 있습니다." & vbCrLf & _
            "그리고, 본 소프트웨어 내에 포함되지 않은 기능이나 출력물에 대해서는 최대한 사용자의 의견을 반영할 수 있도록" & _
            " 최선을 다할 것입니다. 하지만, 무상으로 업데이트 할 책임은 없습니다.(프로그램 수정 희망 시 당사로 문의)" & vbCrLf & _
            "" & vbCrLf & _
            "제7조(인정) 귀하는 본 사용계약서의 보증의 한계 및 기간에 대한 내용을 모두 읽고 이해하며, 계약에 동의함을 인정합니다." & _
            " 동시에 본 사용계약이 완전하고 독립적이며 모든 구두 또는 서면 합의사항에 우선하는 것임을 인정합니다." & vbCrLf & _
            "" & vbCrLf & _
            "※ Microsoft Server 2003/2008, Windows XP/Vista/7/8/10 은 Microsoft corp.의 등록상표입니다."

        ' Defaults: the connection fields are empty, and both the program and data folders
        ' start at the same path. dlgMDB폴더 is also seeded from lb설치폴더, which holds that same
        ' path at this point.
        tb데이타소스.Text = ""
        tb데이타베이스.Text = ""
        tb아이디.Text = ""
        tb패스워드.Text = ""
        lb설치폴더.Text = "C:\DrNet\"
        dlg설치폴더.SelectedPath = lb설치폴더.Text
        lbMDB폴더.Text = "C:\DrNet\"
        dlgMDB폴더.SelectedPath = lb설치폴더.Text
        xCPU = util.MacAddress2008()

        Dim proStartUp As String = Application.StartupPath

        ' The three CdUnZipNET1 events send unzip progress and messages to ZipMajorStatus,
        ' ZipMinorStatus and UnZipMessageCallback while files are unpacked.
        AddHandler CdUnZipNET1.UnZipMajorStatus, AddressOf ZipMajorStatus
        AddHandler CdUnZipNET1.UnZipMinorStatus, AddressOf ZipMinorStatus
        AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf UnZipMessageCallback

        ' F실행폴더 always ends with a backslash, so a file name can be appended directly, whether
        ' or not StartupPath already had one.
        If util.drRIGHT(Application.StartupPath, 1) = "\" Then
            F실행폴더 = Application.StartupPath
        Else
            F실행폴더 = Application.StartupPath & "\"
        End If

        cb클라우드.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Switches the registration entry between business and personal formats. In personal mode,
    ''' the cb개인 combo takes the place of tb사업번호1 at (8, 30) and starts at "010". The other two
    ''' boxes are cleared and limited to 4 characters. F정보저장 then builds the number from the
    ''' combo instead of the first box.
    ''' </summary>
    Private Sub rb개인_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb개인.CheckedChanged
        If rb개인.Checked = True Then
            which제품2_1 = "개인"
            cb개인.Text = "010"
            tb사업번호2.Text = ""
            tb사업번호3.Text = ""
            tb사업번호1.Visible = False
            cb개인.Location = New Point(8, 30)
            cb개인.Visible = True
            tb사업번호2.MaxLength = 4
            tb사업번호3.MaxLength = 4
        Else
            ' Unchecking only swaps the controls back. which제품2_1 and the 4-character limits
            ' are left as they are here, and the Back handler on page 1 resets which제품2_1.
            cb개인.Visible = False
            tb사업번호1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the install help window modally, or focuses it if Config.is설치도움말창 reports it
    ''' already open. ShowDialog blocks until it closes, so the arrow cursor is restored only
    ''' after that.
    ''' </summary>
    Private Sub WizardControl1_HelpClick(ByVal sender As Object, ByVal e As WizardButtonClickEventArgs) Handles WizardControl1.HelpClick
        Me.Cursor = Cursors.WaitCursor
        If Config.is설치도움말창 Then
            dlg설치도움말.Focus()
        Else
            dlg설치도움말 = New HelpInstall()
            dlg설치도움말.StartPosition = FormStartPosition.CenterParent
            dlg설치도움말.ShowDialog()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Chooses the full install: it highlights this button, whitens the other two and checks
    ''' the hidden rd경영박사설치 radio. It then jumps to page 1 and pushes 0 so Back returns to the
    ''' start page. The exact which제품 text is compared in rd경영박사ERP클라이언트_CheckedChanged, so
    ''' changing it breaks that check.
    ''' </summary>
    Private Sub btn경영박사설치_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btn경영박사설치.Click
        Panel55.Visible = True
        Panel11.Visible = True
        Panel22.Visible = True
        Panel33.Visible = True
        Panel44.Visible = True
        btn경영박사설치.BackColor = Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        btn경영박사설치.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(219, Byte), Integer))
        btnCloudServer.BackColor = Color.White
        btnDemo.BackColor = Color.White
        rd경영박사설치.Checked = True
        WizardControl1.SelectedPageIndex = 1
        stack1.Push(0)
        which제품 = "통합 설치(Setup) 프로그램"
    End Sub

    ''' <summary>
    ''' Chooses the rented cloud server in the same way as the full-install button. It checks
    ''' rdCloudServer and sets the which제품 text that the client handler compares against.
    ''' </summary>
    Private Sub btnCloudServer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCloudServer.Click
        Panel55.Visible = True
        Panel11.Visible = True
        Panel22.Visible = True
        Panel33.Visible = True
        Panel44.Visible = True
        btnCloudServer.BackColor = Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        btnCloudServer.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(219, Byte), Integer))
        btn경영박사설치.BackColor = Color.White
        btnDemo.BackColor = Color.White
        rdCloudServer.Checked = True
        WizardControl1.SelectedPageIndex = 1
        stack1.Push(0)
        which제품 = "ADB/클라우드 (임대형서버)"
    End Sub

    ''' <summary>
    ''' Chooses the demo in the same way as the other product buttons. It also resets both
    ''' folders to the default and copies them into the summary labels lb설치위치 and lb자료위치, so the
    ''' demo always installs to the default location.
    ''' </summary>
    Private Sub btnDemo_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btnDemo.Click
        Panel55.Visible = True
        Panel11.Visible = True
        Panel22.Visible = True
        Panel33.Visible = True
        Panel44.Visible = True
        btnDemo.BackColor = Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(252, Byte), Integer))
        btnDemo.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(219, Byte), Integer))
        btn경영박사설치.BackColor = Color.White
        btnCloudServer.BackColor = Color.White
        rdDemo.Checked = True
        WizardControl1.SelectedPageIndex = 1
        stack1.Push(0)
        which제품 = "체험판(데모)프로그램"
        lb설치폴더.Text = "C:\DrNet\"
        lbMDB폴더.Text = "C:\DrNet\"
        lb설치위치.Text = lb설치폴더.Text
        lb자료위치.Text = lbMDB폴더.Text
    End Sub

    ''' <summary>
    ''' Shows the product-detail panels for the ERP option, depending on the install type. A
    ''' full install shows both panels, with pn제품선택2 placed by DPI. A cloud install hides
    ''' pn제품선택1 and moves pn제품선택2 into its place. A demo install changes nothing. Both branches
    ''' clear is클라이언트 so F정보저장 saves the licence settings.
    ''' </summary>
    Private Sub rd경영박사ERP_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rd경영박사ERP.CheckedChanged
        Using g As Graphics = CreateGraphics()
            userDPI = g.DpiX
        End Using

        ' CheckedChanged also fires on uncheck. Requiring rd경영박사ERP.Checked means only the
        ' selection, not the deselection, changes the panels.
        If rd경영박사설치.Checked AndAlso rd경영박사ERP.Checked Then
            If userDPI > 100 Then
                pn제품선택2.Location = New Point(29, 190)
            Else
                pn제품선택2.Location = New Point(29, 156)
            End If

            which제품2 = "1인용 혹은 서버용"
            pn제품선택1.Visible = True
            pn제품선택2.Visible = True
            is클라이언트 = False

        ElseIf rdCloudServer.Checked AndAlso rd경영박사ERP.Checked Then
            which제품2 = "1인용 혹은 서버용"
            pn제품선택2.Location = pn제품선택1.Location
            pn제품선택1.Visible = False
            pn제품선택2.Visible = True
            is클라이언트 = False
        End If

    End Sub

    ''' <summary>
    ''' Picking the LAN client option hides both product panels and sets is클라이언트. F정보저장 then
    ''' skips writing any licence settings. This happens only when which제품 exactly matches the
    ''' full-install or cloud text. In demo mode nothing changes.
    ''' </summary>
    Private Sub rd경영박사ERP클라이언트_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rd경영박사ERP클라이언트.CheckedChanged
        If which제품 = "통합 설치(Setup) 프로그램" Then
            If rd경영박사ERP클라이언트.Checked Then
                which제품2 = "랜 클라이언트용"
                pn제품선택1.Visible = False
                pn제품선택2.Visible = False
                is클라이언트 = True
            End If
        ElseIf which제품 = "ADB/클라우드 (임대형서버)" Then
            If rd경영박사ERP클라이언트.Checked Then
                which제품2 = "랜 클라이언트용"
                pn제품선택1.Visible = False
                pn제품선택2.Visible = False
                is클라이언트 = True
            End If
        End If

    End Sub

End Class
