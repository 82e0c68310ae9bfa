Imports System.Data.OleDb

''' <summary>
''' Runs a three-step order wizard on one window: step 1 takes ten quantities and shows live totals,
''' step 2 takes contact details, and step 3 takes tax-invoice details. StepFormsInit swaps which
''' background PictureBox is shown and which control groups are visible. bt다음 validates each step
''' before moving on, and on the last step hands off to 인쇄처리, which shows a confirmation summary and
''' then sends or stores the order according to obFlag. Load restores quantities and options from a
''' fixed-position settings string read through cfgRead, and FormClosing writes that string back
''' only when it has changed.
''' </summary>
Public Class PaperOrder1510

    ''' <summary>
    ''' Sum of the ten quantities. It is recomputed on every up1..up10 change and shown in lb총수량;
    ''' bt다음 tests that label against "0".
    ''' </summary>
    Dim 총수량 As Integer = 0
    ''' <summary>
    ''' Total price. It is recomputed with the quantities and reused by bt문자전송 for the text message,
    ''' so it always reflects the last spinner change.
    ''' </summary>
    Dim 입금액 As Integer = 0


    '전단계에 -1, 다음단계에 +1; 페이지 순서는 1 > 2 > 3 임
    Private CurrentStep As Integer
    ''' <summary>
    ''' Its first ten entries are up1..up10 in order, because StepFormsInit appends them before
    ''' anything else. Load and FormClosing index 0 to 9 on that assumption.
    ''' </summary>
    Private FormsPerStep As New ArrayList
    Private 입력ctrl As New ArrayList
    Private 인쇄Forms As New ArrayList
    Private 단가Forms As New ArrayList
    Private 버튼Forms As New ArrayList

    ''' <summary>
    ''' Settings string as loaded. FormClosing compares the freshly built string against it and
    ''' skips the write when nothing changed.
    ''' </summary>
    Dim 최종결과 As String
    Dim 초기값 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("PaperOrder1510.초기값")
    Dim CFG코드 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("PaperOrder1510.CFG코드")
    ''' <summary>
    ''' Stays False until Load has restored every control, so rd발행희망_CheckedChanged ignores the
    ''' radio changes that Load itself causes.
    ''' </summary>
    Private 환경변경 As Boolean
    Private OrderNo As Collection = Nothing
    ''' <summary>
    ''' Chooses the destination in 인쇄처리: "N" sends to communication, "Y" writes into a 거래처 row, and
    ''' anything else, including the empty default, sends an order message.
    ''' </summary>
    Private obFlag As String = ""
    ''' <summary>
    ''' Code of the 거래처 row that the "Y" path of 인쇄처리 reads and updates.
    ''' </summary>
    Private svKupId As Integer

    Private Sub PaperOrder1510_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' OK is set only by a confirmed finish in bt다음. Any other close, including bt취소 and the
        ' window's close box, asks for confirmation first.
        If DialogResult <> DialogResult.OK Then
            If MsgBox("종료하시겠습니까?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If

        Dim 유저설정키 As String = "Paper_주문서유저관리"
        ' Contact fields are joined with "_" in a fixed order of nine. The settings are saved even
        ' when the close was cancelled above.
        cfg(유저설정키, tb상호.Text & "_" & tb담당.Text & "_" & tb이메일.Text & "_" & tb입금자명.Text & "_" & tb전화.Text & "_" & tb주소.Text & "_" & tb휴대폰.Text & "_" & tb휴대폰세금용.Text & "_" & tb팩스.Text)

        Dim tmp As String = ""
        ' Builds the layout that Load parses: positions 1-20 hold ten two-character quantities,
        ' 21-40 are padding, 41 is the invoice flag, 42 and 43 are the combo indexes, and 44-47
        ' are the four checkboxes. For example, up3 lands at positions 5-6.
        For i As Integer = 0 To 9
            tmp += drSTR(CDec(Me.FormsPerStep(i).Value), 2)
        Next
        ' The padding keeps the flag fields at the fixed positions 41 onward that Load reads.
        tmp += SPACE(20)
        tmp += StrIF(rd발행희망.Checked, "X", "S")
        tmp += STRZERO(cb겹.SelectedIndex, 1)
        tmp += STRZERO(cb라인.SelectedIndex, 1)
        tmp += StrIF(ck기타정보.Checked, "X", " ")

        tmp += StrIF(ck도장.Checked, "X", " ")

        tmp += StrIF(ck사업자정보.Checked, "X", " ")
        tmp += StrIF(ck원산지관련.Checked, "X", " ")

        ' Writing only on a difference avoids saving the same string on every close.
        If 최종결과 = tmp Then
        Else
            cfg(CFG코드, tmp)

        End If
    End Sub

    ''' <summary>
    ''' The order here matters: defaults are loaded first, then the step-1 lists are built, then the
    ''' saved values are applied, and only then are the event-driven states enabled.
    ''' </summary>
    Private Sub PaperOrder1510_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        최종결과 = cfgRead(CFG코드, 초기값, "")

        ' With no stored value, 초기값 supplies the whole string, so the position-based reads below
        ' still find their fields.
        If 최종결과 = "" Then
            최종결과 = 초기값
        End If

        lb총금액.ForeColor = Color.White
        lb총금액.BackColor = ColorTranslator.FromHtml("#414141")

        Dim tmp As String = cfgRead("Paper_주문서유저관리", "", "")
        ' The saved string is split into nine contact fields in the same order that FormClosing
        ' joins them. Empty parts are refilled from the sv globals further down.
        Dim tmpA As String() = drSPLIT(tmp, "_", 9, 1000)
        tb상호.Text = tmpA(0)
        tb담당.Text = tmpA(1)
        tb이메일.Text = tmpA(2)
        tb입금자명.Text = tmpA(3)
        tb전화.Text = tmpA(4)
        tb주소.Text = tmpA(5)
        tb휴대폰.Text = tmpA(6)
        tb휴대폰세금용.Text = tmpA(7)
        tb팩스.Text = tmpA(8)
        tb상호.BackColor = ColorTranslator.FromHtml("#F6D8CE")
        tb상호.ImeMode = ImeMode.Hangul
        tb담당.ImeMode = ImeMode.Hangul
        tb이메일.ImeMode = ImeMode.Alpha
        tb입금자명.BackColor = tb상호.BackColor
        tb입금자명.ImeMode = ImeMode.Hangul
        tb전화.BackColor = tb상호.BackColor
        tb주소.BackColor = tb상호.BackColor
        tb주소.ImeMode = ImeMode.Hangul
        tb휴대폰.BackColor = tb상호.BackColor


        lb입금액.BackColor = ColorTranslator.FromHtml("#CBCBC3")

        cb겹.Text = "겹"
        cb라인.Text = "라인"

        tb사업번호.Text = svCOMPNO
        tb사업상호명.Text = svCOMPANY
        tb사업대표자명.Text = svCOMPMAN
        tb사업업태.Text = svCOMPUP
        tb사업종목.Text = svCOMPJONG
        tb사업주소.Text = svCOMPJUSO

        tb사업번호.BackColor = tb상호.BackColor
        tb사업상호명.BackColor = tb상호.BackColor
        tb사업대표자명.BackColor = tb상호.BackColor
        tb사업업태.BackColor = tb상호.BackColor
        tb사업종목.BackColor = tb상호.BackColor
        tb사업주소.BackColor = tb상호.BackColor
        tb이메일.BackColor = tb상호.BackColor
        tb휴대폰세금용.BackColor = tb상호.BackColor

        ' Each contact field that is still blank after the saved defaults falls back to the
        ' matching company-wide sv value.
        If tb상호.Text.Trim() = "" Then
            tb상호.Text = svCOMPANY
        End If

        If tb담당.Text.Trim() = "" Then
            tb담당.Text = SV담당
        End If

        If tb이메일.Text.Trim() = "" Then
            tb이메일.Text = svCOMPJUSO2
        End If

        If tb전화.Text.Trim() = "" Then
            tb전화.Text = svCOMPTEL
        End If

        If tb주소.Text.Trim() = "" Then
            tb주소.Text = svCOMPJUSO
        End If

        If tb휴대폰.Text.Trim() = "" Then
            tb휴대폰.Text = svCOMPCELL
        End If

        If tb팩스.Text.Trim() = "" Then
            tb팩스.Text = svCOMPFAX
        End If

        If tb휴대폰세금용.Text.Trim() = "" Then
            tb휴대폰세금용.Text = svCOMPCELL
        End If

        ' When OrderNo is set, its entries override both the saved defaults and the sv fallbacks
        ' for the business and contact fields.
        If OrderNo IsNot Nothing Then
            Me.tb사업번호.Text = CStr(OrderNo.Item("compno"))
            Me.tb사업상호명.Text = CStr(OrderNo.Item("compname"))
            Me.tb사업대표자명.Text = CStr(OrderNo.Item("compman"))
            Me.tb사업업태.Text = CStr(OrderNo.Item("compup"))
            Me.tb사업종목.Text = CStr(OrderNo.Item("compjong"))
            Me.tb사업주소.Text = CStr(OrderNo.Item("compjuso"))

            Me.tb상호.Text = CStr(OrderNo.Item("comp"))
            Me.tb이메일.Text = CStr(OrderNo.Item("kupemail"))
            Me.tb전화.Text = CStr(OrderNo.Item("kupphone"))
            Me.tb주소.Text = CStr(OrderNo.Item("kupjuso"))
            Me.tb휴대폰.Text = CStr(OrderNo.Item("kupcell"))
            Me.tb휴대폰세금용.Text = CStr(OrderNo.Item("kupbigo"))
        End If

        ' This must run before the quantity loop, because it fills FormsPerStep. Before that call,
        ' index 0 to 9 would not exist.
        Me.StepFormsInit(1)

        '단가 INIT
        For i As Integer = 0 To 9
            ' Position i*2+1 reads two characters per quantity: i=0 reads positions 1-2 into up1,
            ' and i=9 reads 19-20 into up10.
            Me.FormsPerStep(i).Value = drVAL(SUBS(최종결과, i * 2 + 1, 2), True)
        Next

        rd발행희망.Checked = BooIF(SUBS(최종결과, 41, 1) = "S", False, True)

        ' 커뮤니케이션문서에서 세금계산서 미발행 설정시 테스트 인위적 적용
        If obFlag = "X" Then
            rd발행희망.Checked = False
        End If

        ' Both radio buttons are set explicitly, so the pair agrees even though the change handler
        ' is still disabled.
        rd발행안함.Checked = Not rd발행희망.Checked
        cb겹.SelectedIndex = CInt(drVAL(SUBS(최종결과, 42, 1), True))
        cb라인.SelectedIndex = CInt(drVAL(SUBS(최종결과, 43, 1), True))
        ck기타정보.Checked = BooIF(SUBS(최종결과, 44, 1) = "X", True, False)
        ck도장.Checked = BooIF(SUBS(최종결과, 45, 1) = "X", True, False)
        ck사업자정보.Checked = BooIF(SUBS(최종결과, 46, 1) = "X", True, False)
        ck원산지관련.Checked = BooIF(SUBS(최종결과, 47, 1) = "X", True, False)
        환경변경 = True
        ' Called directly so the total labels are filled even when no restored value differs from
        ' the designer default.
        up1_ValueChanged(sender, e)
        ' Called once after 환경변경 is set, so the invoice text boxes get Enabled states that match
        ' the restored radio choice.
        rd발행희망_CheckedChanged(sender, e)


    End Sub

    'step 번호에 따라, 버튼, 텍스트박스, label 등에 영역분할로 깔끔하게 보이기... 
    Private Sub StepFormsInit(ByVal stepNum As Integer)
        ' Each quantity spinner is paired by position with its sample button, so 단가Forms(i)
        ' belongs to FormsPerStep(i).
        Me.FormsPerStep.Add(up1)
        Me.단가Forms.Add(bt샘플1)
        Me.FormsPerStep.Add(up2)
        Me.단가Forms.Add(bt샘플2)
        Me.FormsPerStep.Add(up3)
        Me.단가Forms.Add(bt샘플3)
        Me.FormsPerStep.Add(up4)
        Me.단가Forms.Add(bt샘플4)
        Me.FormsPerStep.Add(up5)
        Me.단가Forms.Add(bt샘플5)
        Me.FormsPerStep.Add(up6)
        Me.단가Forms.Add(bt샘플6)
        Me.FormsPerStep.Add(up7)
        Me.단가Forms.Add(bt샘플7)
        Me.FormsPerStep.Add(up8)
        Me.단가Forms.Add(bt샘플8)
        Me.FormsPerStep.Add(up9)
        Me.단가Forms.Add(bt샘플9)
        Me.FormsPerStep.Add(up10)
        Me.단가Forms.Add(bt샘플10)
        Me.FormsPerStep.Add(lb총금액)
        Me.FormsPerStep.Add(lb총수량)

        Me.FormsPerStep.Add(ck기타정보)
        Me.FormsPerStep.Add(ck도장)
        Me.FormsPerStep.Add(ck사업자정보)
        Me.FormsPerStep.Add(ck원산지관련)
        Me.FormsPerStep.Add(cb겹)
        Me.FormsPerStep.Add(cb라인)

        ' Step-2 controls. bt문자전송 is kept apart because Switch일반Visible reparents it onto
        ' PictureBox2.
        Me.입력ctrl.Add(tb담당)
        Me.버튼Forms.Add(bt문자전송)

        Me.입력ctrl.Add(tb상호)
        Me.입력ctrl.Add(tb입금자명)
        Me.입력ctrl.Add(tb전화)
        Me.입력ctrl.Add(tb팩스)
        Me.입력ctrl.Add(tb주소)
        Me.입력ctrl.Add(tb휴대폰)
        Me.입력ctrl.Add(dt1)
        Me.입력ctrl.Add(lb입금액)

        Me.인쇄Forms.Add(rd발행희망)
        Me.인쇄Forms.Add(rd발행안함)
        Me.인쇄Forms.Add(tb이메일)
        Me.인쇄Forms.Add(tb휴대폰세금용)
        Me.인쇄Forms.Add(tb사업대표자명)
        Me.인쇄Forms.Add(tb사업번호)
        Me.인쇄Forms.Add(tb사업상호명)
        Me.인쇄Forms.Add(tb사업업태)
        Me.인쇄Forms.Add(tb사업종목)
        Me.인쇄Forms.Add(tb사업주소)

        Me.인쇄Forms.Add(bt인쇄)


        '모든페이지 공통성분.
        PictureBox1.Visible = False
        PictureBox2.Visible = False
        PictureBox3.Visible = False
        Button1.Visible = False
        Button2.Visible = False
        Button3.Visible = False
        bt클립보드복사.Visible = False
        bt이전단계.Visible = True


        Select Case stepNum
            Case 1
                Me.CurrentStep = 1
                PictureBox1.Visible = True
                ' The navigation buttons have transparent backgrounds. Reparenting them onto the
                ' visible picture makes them draw over its image instead of being covered by the
                ' docked PictureBox.
                bt다음.Parent() = PictureBox1
                bt이전단계.Parent() = PictureBox1
                ' Step 1 has no earlier step, so the back button is hidden here. Steps 2 and 3
                ' leave it visible from the common reset above.
                bt이전단계.Visible = False
                bt취소.Parent() = PictureBox1
                bt도움말.Parent() = PictureBox1
                Switch입력Visible(True)
                Switch일반Visible(False)
                Switch인쇄Visible(False)
            Case 2
                Me.CurrentStep = 2
                PictureBox2.Visible = True
                bt다음.Parent() = PictureBox2
                bt이전단계.Parent() = PictureBox2
                bt취소.Parent() = PictureBox2
                bt도움말.Parent() = PictureBox2
                bt클립보드복사.Visible = True
                bt클립보드복사.Parent() = PictureBox2
                Switch입력Visible(False)
                Switch일반Visible(True)
                Switch인쇄Visible(False)
            Case 3
                Me.CurrentStep = 3
                PictureBox3.Visible = True
                bt다음.Parent() = PictureBox3
                bt이전단계.Parent() = PictureBox3
                bt취소.Parent() = PictureBox3
                bt도움말.Parent() = PictureBox3
                Switch입력Visible(False)
                Switch일반Visible(False)
                Switch인쇄Visible(True)
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.StepFormsInit(1)
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.StepFormsInit(2)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.StepFormsInit(3)
    End Sub

    ''' <summary>
    ''' Each case validates only its own step. A failed check shows a message, focuses the first
    ''' empty field and stays on the current step.
    ''' </summary>
    Private Sub bt다음_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다음.Click
        Select Case Me.CurrentStep
            Case 1
                ' The label text is compared rather than 총수량, so the check depends on
                ' up1_ValueChanged having run, which Load guarantees.
                If lb총수량.Text = "0" Then
                    MsgBox("수량이 없습니다")
                    Me.StepFormsInit(1)
                    Exit Sub
                End If

                Me.CurrentStep = Me.CurrentStep + 1
                Me.StepFormsInit(Me.CurrentStep)

            Case 2
                If Me.tb상호.Text.Trim() = "" Then
                    MsgBox("상호를 적어주세요")
                    Me.tb상호.Focus()
                    Exit Sub
                End If

                If Me.tb전화.Text.Trim() = "" Then
                    MsgBox("전화번호를 적어주세요")
                    Me.tb전화.Focus()
                    Exit Sub
                End If

                If Me.tb휴대폰.Text.Trim() = "" Then
                    MsgBox("휴대폰번호를 적어주세요(문자안내 및 인쇄)")
                    Me.tb휴대폰.Focus()
                    Exit Sub
                End If

                If Me.tb주소.Text.Trim() = "" Then
                    MsgBox("주소를 적어주세요")
                    Me.tb주소.Focus()
                    Exit Sub
                End If

                If Me.tb입금자명.Text.Trim() = "" Then
                    MsgBox("입금자명을 적어주세요")
                    Me.tb입금자명.Focus()
                    Exit Sub
                End If

                Me.CurrentStep = Me.CurrentStep + 1
                Me.StepFormsInit(Me.CurrentStep)

            Case 3
                ' Invoice fields are required only when an invoice is wanted. They are checked in
                ' the same order as in bt인쇄_Click.
                If rd발행희망.Checked Then
                    If Me.tb사업대표자명.Text.Trim() = "" Then
                        MsgBox("사업자의 대표자 이름을 적어주세요")
                        Me.tb사업대표자명.Focus()
                        Exit Sub
                    End If

                    If Me.tb사업번호.Text.Trim() = "" Then
                        MsgBox("사업자번호를 적어주세요")
                        Me.tb사업번호.Focus()
                        Exit Sub
                    End If

                    If Me.tb사업상호명.Text.Trim() = "" Then
                        MsgBox("사업자명을 적어주세요")
                        Me.tb사업상호명.Focus()
                        Exit Sub
                    End If

                    If Me.tb사업업태.Text.Trim() = "" Then
                        MsgBox("업태를 적어주세요")
                        Me.tb사업업태.Focus()
                        Exit Sub
                    End If

                    If Me.tb사업종목.Text.Trim() = "" Then
                        MsgBox("종목을 적어주세요")
                        Me.tb사업종목.Focus()
                        Exit Sub
                    End If

                    If Me.tb사업주소.Text.Trim() = "" Then
                        MsgBox("사업자등록증상 사업자주소를 적어주세요")
                        Me.tb사업주소.Focus()
                        Exit Sub
                    End If

                    If Me.tb이메일.Text.Trim() = "" Then
                        MsgBox("세금계산서 발행을 위해 거래처담당자 이메일주소를 적어주세요")
                        Me.tb이메일.Focus()
                        Exit Sub
                    End If

                    If Me.tb휴대폰세금용.Text.Trim() = "" Then
                        MsgBox("사업자등록증상 대표전화번호를 입력해주세요")
                        Me.tb휴대폰세금용.Focus()
                        Exit Sub
                    End If
                End If

                ' 인쇄처리 returns False when the user declines the summary or when sending fails,
                ' leaving the form open on step 3.
                If Not 인쇄처리(True) Then
                    Exit Sub
                End If

                '확인처리

                Me.DialogResult = DialogResult.OK
                Me.Close()

        End Select
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Because the result is not OK, FormClosing still asks for confirmation, and answering No
        ' keeps the form open.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bt이전단계_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이전단계.Click
        ' CurrentStep never goes below 1.
        If Me.CurrentStep < 2 Then
        Else
            Me.CurrentStep = Me.CurrentStep - 1
            Me.StepFormsInit(Me.CurrentStep)
        End If
    End Sub

    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim G As New QNAhelp
        G.url = url_Help(2600)
        G.Show()
    End Sub

    Private Sub bt클립보드복사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt클립보드복사.Click
        ' A temporary TextBox is used so that SelectAll and Copy put the fixed sample text on the
        ' clipboard.
        Dim Tmp As New TextBox
        Tmp.Text = "00830 흰색1절, 중철 1종
*제본A-01 겉-2도/99P예상 *재단
예시인쇄소 20일오전12시, 음료수"

        Tmp.SelectAll()
        Tmp.Copy()

        SIGN("정보가 클립보드로 복사되었습니다", 2, "정보", True, False, True)

    End Sub

    Private Sub Switch입력Visible(ByVal flag As Boolean)
        Dim i As Integer
        For i = 0 To Me.FormsPerStep.Count - 1
            ' These controls stay on the form itself, so BringToFront is what lifts them above the
            ' docked background picture.
            Me.FormsPerStep.Item(i).Visible() = flag
            Me.FormsPerStep.Item(i).BringToFront()
        Next

        For i = 0 To Me.단가Forms.Count - 1
            Me.단가Forms.Item(i).Visible() = flag
            ' The sample buttons are reparented onto PictureBox1 every time, so their transparent
            ' backgrounds show the step-1 image.
            Me.단가Forms.Item(i).Parent() = PictureBox1
            Me.단가Forms.Item(i).BringToFront()
        Next
    End Sub

    Private Sub Switch일반Visible(ByVal flag As Boolean)
        Dim i As Integer
        For i = 0 To Me.입력ctrl.Count - 1
            Me.입력ctrl.Item(i).Visible() = flag
            Me.입력ctrl.Item(i).BringToFront()
        Next

        For i = 0 To Me.버튼Forms.Count - 1
            Me.버튼Forms.Item(i).Visible() = flag
            ' bt문자전송 is reparented onto PictureBox2, the step-2 background.
            Me.버튼Forms.Item(i).Parent() = PictureBox2
            Me.버튼Forms.Item(i).BringToFront()
        Next

    End Sub

    Private Sub Switch인쇄Visible(ByVal flag As Boolean)
        Dim i As Integer
        For i = 0 To Me.인쇄Forms.Count - 1
            Me.인쇄Forms.Item(i).Visible() = flag
            Me.인쇄Forms.Item(i).BringToFront()
        Next
    End Sub

    ''' <summary>
    ''' Handles all ten spinners. Each change recomputes both totals from every spinner rather than
    ''' adjusting by the one that moved.
    ''' </summary>
    Private Sub up1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles up1.ValueChanged, up2.ValueChanged, up3.ValueChanged, up4.ValueChanged, up5.ValueChanged, up6.ValueChanged, up7.ValueChanged, up8.ValueChanged, up9.ValueChanged, up10.ValueChanged
        '단가계산: 꽤나 실험적인것임
        Dim 단가(9) As Integer
        단가(0) = 49500
        단가(1) = 49500
        단가(2) = 49500
        단가(3) = 49500
        단가(4) = 49500
        단가(5) = 29700
        단가(6) = 49500
        단가(7) = 29700
        단가(8) = 49500
        단가(9) = 49500


        총수량 = CInt(up1.Value + up2.Value + up3.Value + up4.Value + up5.Value + up6.Value + up7.Value + up8.Value + up9.Value + up10.Value)
        입금액 = CInt(up1.Value * 단가(0) + up2.Value * 단가(1) + up3.Value * 단가(2) + up4.Value * 단가(3) + up5.Value * 단가(4) + up6.Value * 단가(5) + up7.Value * 단가(6) + up8.Value * 단가(7) + up9.Value * 단가(8) + up10.Value * 단가(9))

        Me.lb총수량.Text = CStr(총수량)
        ' Both labels show the same amount, formatted through TRA with the pattern "#,##0." and
        ' the suffix "원".
        Me.lb총금액.Text = "총금액 : " + TRA(입금액, "#,##0.", "원", -1, -1).Trim
        Me.lb입금액.Text = "입금액 : " + TRA(입금액, "#,##0.", "원", -1, -1).Trim
    End Sub

    ''' <summary>
    ''' The summary text built here serves both as the confirmation dialog and as the stored or sent
    ''' order body. The 새로고침 flag only controls the completion notice in the default path.
    ''' </summary>
    Private Function 인쇄처리(ByVal 새로고침 As Boolean) As Boolean
        Dim Tmp As String


        Tmp = "아래의 내용으로 주문이 저장됩니다" & vbLf & vbLf
        Tmp += "상호: " & Me.tb상호.Text & vbLf
        Tmp += "전화: " & Me.tb전화.Text & vbLf
        Tmp += "휴대폰: " & Me.tb휴대폰.Text & vbLf
        Tmp += "팩스: " & Me.tb팩스.Text & vbLf
        Tmp += "주소: " & Me.tb주소.Text & vbLf
        Tmp += "입금자명: " & Me.tb입금자명.Text & vbLf
        Tmp += "납품일: " & DTOC4(dt1.Value, False) & vbLf
        Tmp += "입금액: " & Me.lb입금액.Text & vbLf
        Tmp += "총수량: " & Me.lb총수량.Text & vbLf & vbLf

        ' Only quantities above zero are listed. 1-D alone also carries the two combo selections.
        If up1.Value > 0 Then
            Tmp += "[1-A] " & up1.Value & "매" & vbLf
        End If

        If up2.Value > 0 Then
            Tmp += "[1-B] " & up2.Value & "매" & vbLf
        End If

        If up3.Value > 0 Then
            Tmp += "[1-C] " & up3.Value & "매" & vbLf
        End If

        If up4.Value > 0 Then
            Tmp += "[1-D] " & Me.cb겹.Text & " " & Me.cb라인.Text & " " & up4.Value & "매" & vbLf
        End If

        If up5.Value > 0 Then
            Tmp += "[1-E] " & up5.Value & "매" & vbLf
        End If

        If up6.Value > 0 Then
            Tmp += "[1-F] " & up6.Value & "매" & vbLf
        End If

        If up7.Value > 0 Then
            Tmp += "[1-G] " & up7.Value & "매" & vbLf
        End If

        If up8.Value > 0 Then
            Tmp += "[1-H] " & up8.Value & "매" & vbLf
        End If

        If up9.Value > 0 Then
            Tmp += "[1-I] " & up9.Value & "매" & vbLf
        End If

        If up10.Value > 0 Then
            Tmp += "[1-J] " & up10.Value & "매" & vbLf
        End If

        Tmp += "" & vbLf
        If Me.ck사업자정보.Checked Then
            Tmp += "###사업자정보 요청사항 있음" & vbLf
        End If
        If Me.ck도장.Checked Then
            Tmp += "###도장 요청사항 있음" & vbLf
        End If
        If Me.ck원산지관련.Checked Then
            Tmp += "###비품목확인서,원산지 요청사항 있음" & vbLf
        End If
        If Me.ck기타정보.Checked Then
            Tmp += "###기타 사항 요청있음" & vbLf
        End If

        Dim 사업자정보 As String = ""

        ' The business fields are passed through STRT and written back into the text boxes before
        ' use, so the stored summary and the visible form hold the same values.
        Me.tb사업번호.Text = STRT(Me.tb사업번호.Text, "", "")
        Me.tb사업상호명.Text = STRT(Me.tb사업상호명.Text, "", "")
        Me.tb사업대표자명.Text = STRT(Me.tb사업대표자명.Text, "", "")
        Me.tb사업업태.Text = STRT(Me.tb사업업태.Text, "", "")
        Me.tb사업종목.Text = STRT(Me.tb사업종목.Text, "", "")

        ' When no invoice is wanted, a single marker line replaces all eight business fields.
        If Me.rd발행희망.Checked = False Then
            사업자정보 = "###전자세금계산서 발행원하지않음"
        Else
            사업자정보 = "사업자번호:" & Me.tb사업번호.Text & vbLf & _
            "상호명1:" & Me.tb사업상호명.Text & vbLf & _
            "대표자명2:" & Me.tb사업대표자명.Text & vbLf & _
            "주소3:" & Me.tb사업주소.Text & vbLf & _
            "업태4:" & Me.tb사업업태.Text & vbLf & _
            "업종5:" & Me.tb사업종목.Text & vbLf & _
            "담당이메일6: " & Me.tb이메일.Text & vbLf & _
            "휴대폰번호7: " & Me.tb휴대폰세금용.Text


        End If

        Tmp += vbLf & "[사업자정보]" & vbLf & 사업자정보 & vbLf

        ' Answering No returns False without sending anything.
        If MsgBox(Tmp, MsgBoxStyle.YesNo, "주문확인") = MsgBoxResult.No Then
            Return False
        End If

        Dim ret As Boolean

        Select Case obFlag

            Case "N"

                ' On success this path asks the communication list to refresh.
                ret = F메신저처리(Tmp, "커뮤니케이션_", "사용", "", CStr(OrderNo.Item("")), CStr(OrderNo.Item("")), False, False, False, -1, False, CStr(OrderNo.Item("")), CStr(OrderNo.Item("")), "")

                If Not ret Then
                    ' Exit Function leaves the result False, so bt다음 keeps the form open.
                    Me.Cursor = Cursors.Arrow
                    Exit Function
                Else
                    '커뮤니케이션 새로고침요청
                    OCommMsgBank.set새로고침요청("request")
                End If

            Case "Y"

                ' The command builder generates the UPDATE used by d.Update from the select, which
                ' takes svKupId as its one parameter.
                Dim con As New OleDbConnection(HostConnStr)
                Dim sql As String = "select * from 거래처 where code=?"
                Dim d As New OleDbDataAdapter(sql, con)
                d.SelectCommand.Parameters.AddWithValue("@code", svKupId)
                Dim cmb As New OleDbCommandBuilder(d)
                Dim dt As New DataTable
                d.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Dim R As DataRow = dt.Rows(0)
                    ' The existing 대표자주소 value is split at the first "주주" marker. The part after
                    ' it is kept and re-attached via STRT while the summary replaces the part
                    ' before it.
                    Dim 주소분할 As String() = drSPLIT(CStr(R("대표자주소")), "주주", 2, 1000)
                    R("대표자주소") = STRT(Tmp, "", "주주" & 주소분할(1))
                    R("사이즈") = "주주"
                    R = Nothing
                    d.Update(dt)

                    ' When no row matches svKupId, nothing is written and the method still reaches
                    ' Return True.
                    OCommMsgBank.is레코드읽기요청("request")
                End If

            Case Else
                ret = F메신저처리(Tmp, "주문접수", "사용", "", "", "", False, False, False, -1, False, "", "", "")

                If Not ret Then
                    Me.Cursor = Cursors.Arrow
                    Exit Function
                End If

                ' bt다음 passes True, so a finished order always shows this notice and opens a
                ' QNAnew form through F독립폼관리.
                If 새로고침 Then
                    MsgBox("주문접수한 메세지는경영지원실 앞으로 전송되니," & vbLf & _
                            "시일내에 처리하여 드리겠습니다.", MsgBoxStyle.Information, "주문메세지 전송완료")
                    F독립폼관리(New QNAnew, "", False, False)

                End If

        End Select

        Return True
    End Function

    Private Sub bt샘플_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt샘플1.Click, bt샘플2.Click, bt샘플3.Click, bt샘플4.Click, bt샘플5.Click, bt샘플6.Click, bt샘플7.Click, bt샘플8.Click, bt샘플9.Click, bt샘플10.Click
        ' The number after the four-character prefix "bt샘플" becomes a zero-based index. For
        ' example, "bt샘플10" gives 10 - 1 = 9, which selects the last url entry.
        Dim i As Integer = CInt(drVAL(SUBS(CStr(sender.Name), 5, 10000000), True) - 1)
        Dim url As Integer() = {2420, 2421, 2589, 2424, 2422, 2422, 2423, 2423, 2419, 1693}

        Dim G As New QNAhelp
        G.url = url_Help(url(i))
        G.Show()
    End Sub

    ''' <summary>
    ''' Both radios fire this handler, but only rd발행희망 is read. The eight invoice fields are enabled
    ''' exactly when an invoice is wanted.
    ''' </summary>
    Private Sub rd발행희망_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd발행희망.CheckedChanged, rd발행안함.CheckedChanged
        If Not 환경변경 Then Exit Sub

        tb사업번호.Enabled = rd발행희망.Checked
        tb사업상호명.Enabled = rd발행희망.Checked
        tb사업대표자명.Enabled = rd발행희망.Checked
        tb사업업태.Enabled = rd발행희망.Checked
        tb사업종목.Enabled = rd발행희망.Checked
        tb사업주소.Enabled = rd발행희망.Checked
        tb이메일.Enabled = rd발행희망.Checked
        tb휴대폰세금용.Enabled = rd발행희망.Checked
    End Sub

    Private Sub bt문자전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt문자전송.Click

        ' With no mobile number the click does nothing. Otherwise the user must confirm the number
        ' before anything is sent.
        If Me.tb휴대폰.Text.Trim() = "" Then
            Exit Sub
        Else
            If MsgBox(Me.tb휴대폰.Text & "로 문자메세지를 전송하시겠습니까?", MsgBoxStyle.YesNo, "문자전송") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim ret(0) As String
        ret(0) = Me.tb휴대폰.Text

        ' Sends to a single recipient, quoting the amount last computed by up1_ValueChanged.
        F공지문자발송(ret, "[주문안내]주문서가접수되었습니다." & vbLf & "발주합계금액은" & TRA(입금액, "#,##0.", "원", -1, -1).Trim, "", "", "", True)

    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' Repeats the step-3 invoice checks, so printing needs the same fields as finishing the
        ' order.
        If rd발행희망.Checked Then
            If Me.tb사업대표자명.Text.Trim() = "" Then
                MsgBox("사업자의 대표자 이름을 적어주세요")
                Me.tb사업대표자명.Focus()
                Exit Sub
            End If

            If Me.tb사업번호.Text.Trim() = "" Then
                MsgBox("사업자번호를 적어주세요")
                Me.tb사업번호.Focus()
                Exit Sub
            End If

            If Me.tb사업상호명.Text.Trim() = "" Then
                MsgBox("사업자명을 적어주세요")
                Me.tb사업상호명.Focus()
                Exit Sub
            End If

            If Me.tb사업업태.Text.Trim() = "" Then
                MsgBox("업태를 적어주세요")
                Me.tb사업업태.Focus()
                Exit Sub
            End If

            If Me.tb사업종목.Text.Trim() = "" Then
                MsgBox("종목을 적어주세요")
                Me.tb사업종목.Focus()
                Exit Sub
            End If

            If Me.tb사업주소.Text.Trim() = "" Then
                MsgBox("사업자등록증상 사업자주소를 적어주세요")
                Me.tb사업주소.Focus()
                Exit Sub
            End If

            If Me.tb이메일.Text.Trim() = "" Then
                MsgBox("세금계산서 발행을 위해 거래처담당자 이메일주소를 적어주세요")
                Me.tb이메일.Focus()
                Exit Sub
            End If

            If Me.tb휴대폰세금용.Text.Trim() = "" Then
                MsgBox("사업자등록증상 대표전화번호를 입력해주세요")
                Me.tb휴대폰세금용.Focus()
                Exit Sub
            End If
        End If

        Dim 사업자정보 As String
        Dim o As New PaperOrder
        o.FpS.DefaultStyle.CellType = TxtCell
        o.FpS.Cells(2, 2).Text = Me.tb상호.Text
        o.FpS.Cells(2, 5).Text = Me.tb전화.Text
        o.FpS.Cells(3, 5).Text = Me.tb팩스.Text
        o.FpS.Cells(4, 5).Text = Me.tb휴대폰.Text
        o.FpS.Cells(5, 5).Text = Me.tb이메일.Text
        o.FpS.Cells(6, 2).Text = Me.tb주소.Text
        o.FpS.Cells(18, 2).Text = Me.tb입금자명.Text
        o.FpS.Cells(18, 5).Text = DTOC4(Me.dt1.Value, False)
        ' The formulas in these two total cells are cleared before text is written, so the sheet
        ' shows the form's own totals instead of recalculating them.
        o.FpS.Cells(16, 7).Formula = ""
        o.FpS.Cells(17, 7).Formula = ""
        o.FpS.Cells(17, 7).Text = Me.lb입금액.Text
        o.FpS.Cells(16, 7).Text = Me.lb총수량.Text

        ' Most quantities go to column 7, rows 8 to 15. up3, up4, the 기타 flag and the business
        ' block are appended as text to cell (27,1) instead.
        If up1.Value > 0 Then
            o.FpS.Cells(8, 7).Text = CStr(Me.up1.Value)
        End If

        If up2.Value > 0 Then
            o.FpS.Cells(9, 7).Text = CStr(Me.up2.Value)
        End If

        If up3.Value > 0 Then
            o.FpS.Cells(27, 1).Text &= "<1-C> " & Me.up3.Value & "매" & vbLf
        End If

        If up4.Value > 0 Then
            o.FpS.Cells(27, 1).Text = o.FpS.Cells(27, 1).Text & "<1-D> " & Me.cb겹.Text & " " & Me.cb라인.Text & " " & Me.up4.Value & "매" & vbLf
        End If

        If up5.Value > 0 Then
            o.FpS.Cells(10, 7).Text = CStr(Me.up5.Value)
        End If

        If up6.Value > 0 Then
            o.FpS.Cells(11, 7).Text = CStr(Me.up6.Value)
        End If

        If up7.Value > 0 Then
            o.FpS.Cells(12, 7).Text = CStr(Me.up7.Value)
        End If

        If up8.Value > 0 Then
            o.FpS.Cells(13, 7).Text = CStr(Me.up8.Value)
        End If

        If up9.Value > 0 Then
            o.FpS.Cells(14, 7).Text = CStr(Me.up9.Value)
        End If

        If up10.Value > 0 Then
            o.FpS.Cells(15, 7).Text = CStr(Me.up10.Value)
        End If

        ' These three checkbox cells are only ever set to True. Unchecked options leave the
        ' sheet's default value.
        If Me.ck사업자정보.Checked Then
            o.FpS.Cells(20, 7).Value = True
        End If

        If Me.ck도장.Checked Then
            o.FpS.Cells(21, 7).Value = True
        End If

        If Me.ck원산지관련.Checked Then
            o.FpS.Cells(22, 7).Value = True
        End If

        If Me.ck기타정보.Checked Then
            o.FpS.Cells(27, 1).Text &= "###기타정보 요청사항 있음"
        End If

        사업자정보 = ""
        If rd발행희망.Checked = False Then
            사업자정보 = "###전자세금계산서 발행원하지않음"
        Else
            사업자정보 = "사업자번호:" & Me.tb사업번호.Text & vbLf & _
            "상호명1:" & Me.tb사업상호명.Text & vbLf & _
            "대표자명2:" & Me.tb사업대표자명.Text & vbLf & _
            "주소3:" & Me.tb사업주소.Text & vbLf & _
            "업태4:" & Me.tb사업업태.Text & vbLf & _
            "업종5:" & Me.tb사업종목.Text & vbLf & _
            "담당이메일6: " & Me.tb이메일.Text & vbLf & _
            "휴대폰번호7: " & Me.tb휴대폰세금용.Text


        End If

        o.FpS.Cells(27, 1).Text &= 사업자정보

        ' The flag is set before Load and F주문서인쇄, which run on the filled sheet in that order.
        o.isPaperOrder1510호출 = True
        o.Load()
        o.F주문서인쇄()
    End Sub


End Class
