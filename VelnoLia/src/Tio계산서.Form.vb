Imports System.Data.OleDb
Imports FarPoint.Win.Spread

''' <summary>
''' Dialog that turns the caller's voucher grid into one invoice row on Sht인쇄, then prints it,
''' previews it or sends it as an electronic invoice. Load reads the public fields at once, so the
''' caller must set f전표, FpS전표, mDate, mJunNo, mCust, InWorkKind, STATUS and autokeyVAT first, and
''' dt재발행 for a reissue. Load restores the saved choices and decides which buttons are live. Each
''' button then goes through F계산서처리, which fills the print row and hands it to the record, print or
''' send helpers. FM저장 writes the choices back when printing and when the form closes.
''' </summary>
Public Class Tio계산서
    ''' <summary>
    ''' Every date cell on the invoice comes from YEAR4 of this value. The electronic button also
    ''' checks it as the issue date, unless a revised date is held in m수정작성일자.
    ''' </summary>
    Public mDate As String      '전표날짜
    Public mJunNo As Integer    '전표번호
    ''' <summary>
    ''' Only these codes are tested: 2, 4 and 23 skip the region and clock checks in Load and change
    ''' two captions. 1, 3 and 22 make F계산서처리 pass B = False, which lets the paper invoice print
    ''' without ck매입계산서인쇄.
    ''' </summary>
    Public InWorkKind As Integer
    Public InWork As String '입력화면 종류 수입(1) 수출(2) 차량수입(3) 차량수출(4) 건기구입(7) 건기구출고(8) 상입창고출고(21)
    ''' <summary>
    ''' This is the key for every DBUtil.GuraeRead lookup and is appended to the contact query in
    ''' ck사원메일_CheckedChanged. At 0 or below, nowCOMP stays 0, so the default supplier is used.
    ''' </summary>
    Public mCust As Integer    '고객코드
    Public mCustName As String  '고객명
    ''' <summary>
    ''' When above zero and ck사원메일 is checked, this key is appended to the employee query whose
    ''' first row replaces the first contact entry.
    ''' </summary>
    Public mSa As Integer
    Public eTAX_SEQ As Integer
    Public eTAX_WAY As Integer
    ''' <summary>
    ''' Zero hides the reissue label. F계산서처리 may reset it to 0 before recording, writes it into the
    ''' print row and passes it on as j to the sender.
    ''' </summary>
    Public autokeyVAT As Integer
    ''' <summary>
    ''' Load disables printing and sending for eleven listed values. F계산서처리 treats an empty value as
    ''' a fresh issue and a set of seven values as resendable.
    ''' </summary>
    Public STATUS As String
    ''' <summary>
    ''' Only row 0 is read: Load takes the book, number, serial, memo and label text from it, and
    ''' F계산서처리 takes the key string and the numeric key eKEY.
    ''' </summary>
    Public dt재발행 As DataTable
    Public is과세 As Boolean

    ''' <summary>
    ''' When F특수업종(24) is true and ck현장명인쇄 is checked, Load puts this text, plus a separator, in
    ''' front of the memo.
    ''' </summary>
    Public tb사원 As String

    ''' <summary>
    ''' f전표.pos turns a column name into a column index of FpS전표. Every row loop in this class keeps
    ''' only rows whose code column is above zero, and passes that code on to ItemRead or
    ''' ItemReadFast.
    ''' </summary>
    Public f전표 As fp유틸
    Public FpS전표 As SheetView

    ''' <summary>
    ''' Sht인쇄 is always reset and filled so that row 0 carries the whole invoice. Its cells are
    ''' reached by field name through fpVAT인쇄.pos, which F화면배열작성이후 sets up.
    ''' </summary>
    Dim fp인쇄 As FpSpread
    Dim Sht인쇄 As SheetView

    ''' <summary>
    ''' When m수정비고 is not empty, these three replace the memo, the issue date and the reason in the
    ''' print row, and the date and name given to the electronic date check.
    ''' </summary>
    Dim m수정비고 As String
    Dim m수정작성일자 As String
    Dim m수정사유 As String

    ''' <summary>
    ''' These totals are recomputed at several points: in Load from the voucher, in the single-line
    ''' path, from the four detail slots of the print row, and from the tax column in the electronic
    ''' button. A negative value at load time blocks electronic issue.
    ''' </summary>
    Dim mVatSum As Decimal
    Dim mTaxSum As Decimal

    Dim fpVAT인쇄 As fp유틸

    ''' <summary>
    ''' FM저장 compares with this string so that the preferences are rewritten only when they change.
    ''' It starts empty, so the first save in a session always writes.
    ''' </summary>
    Dim m저장설정 As String
    ''' <summary>
    ''' The print buttons set this before calling F계산서처리, and it reaches P계산서인쇄 as the preview
    ''' switch, because both buttons pass False as the method's own 미리보기 argument.
    ''' </summary>
    Dim b미리보기 As Boolean
    ''' <summary>
    ''' This stays False until Load ends. Setting controls during loading fires the supplier and
    ''' contact handlers, and while this is False they return before saving or querying.
    ''' </summary>
    Dim b로드완료 As Boolean

    Private Sub Tio계산서_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The print and preview buttons also save. A second call here writes the main string only
        ' if something changed since, but always rewrites the account-number key.
        Me.FM저장()
    End Sub

    Private Sub Tio계산서_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18284) Then Exit Sub

        ' This is needed so that Control_KeyDown sees Escape even when a child control has focus.
        Me.KeyPreview = True

        ' Tio계산서_Closed decrements this counter again, so the two stay paired for every dialog
        ' that loads.
        config.x모달창카운트 += 1

        Dim arr As String
        Dim i As Integer

        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            ' With a custom background, the main buttons get matching colours; the flat label
            ' buttons are left alone.
            Call F버튼색상처리(Me.BackColor, bt도움말, bt미리보기, bt여백환경, bt인쇄, bt전자계산서, bt수정계산서, bt취소)
        End If

        If autokeyVAT = 0 Then Me.lb재발행.Visible = False

        ' arr holds one character per option, read by position with SUBS(arr, n, 1): 1 layout, 2
        ' receipt or claim, 4 temporary print, 5 supplier box, 6 stamp, 7 representative memo 2, 8
        ' tax method (read further down), 9 employee mail, 10 memo link. Position 3 is saved but
        ' read from its own key instead. A short or empty string falls to the Else choices.
        arr = cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395376), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395394), "")
        '<외발행/내역별>
        If SUBS(arr, 1, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395410) Then
            ' On a match the invoice is issued as one summary line; otherwise it is itemized.
            ' rd나눔_CheckedChanged fires here and enables or disables the tax method and the
            ' product-name box.
            Me.rd외발행.Checked = True
        Else
            Me.rd세부내역.Checked = True
        End If

        '<영수/청구/공란>
        Select Case SUBS(arr, 2, 1)
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395416) : Me.rd청구.Checked = True '청구
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395422) : Me.rd영수.Checked = True '영수
            Case Else : Me.rd공란.Checked = True '공란
        End Select

        '<계좌번호 하단인쇄>
        Me.ck계좌번호하단인쇄.Checked = (cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395428), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395450), "") = 1)

        '<계좌번호 비고인쇄>
        Me.ck계좌번호인쇄비고.Checked = (cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395456), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395476), "") = 1)


        '<매입계산서인쇄>
        Me.ck매입계산서인쇄.Checked = BooIF(SUBS(arr, 4, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395482), True, False)

        '<공급자란 인쇄>
        Me.ck공급자란인쇄.Checked = BooIF(SUBS(arr, 5, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395488), False, True)
        '<도장 인쇄>
        Me.ck도장인쇄.Checked = BooIF(SUBS(arr, 6, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395494), False, True)

        '<대표자비고2 인쇄>
        Me.ck현장명인쇄.Checked = BooIF(SUBS(arr, 7, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395500), True, False)

        '<사원메일 체크>
        Me.ck사원메일.Checked = BooIF(SUBS(arr, 9, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395506), True, False)
        '<대표비고2 연동>
        Me.ck대표비고2연동.Checked = BooIF(SUBS(arr, 10, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395512), False, True)

        ' When linking is off, anything already in the memo box is cleared before the employee
        ' prefix and the contact handler add to it.
        If Me.ck대표비고2연동.Checked = False Then Me.tb비고.Text = ""

        ' The saved product name is used only by the single-line path, where F계산서처리 writes it back
        ' when it has been changed.
        Me.tb품명지정.Text = cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395518), "", "")

        ' Outside this trade the option is disabled but keeps its saved value, which FM저장 writes
        ' back unchanged.
        If F특수업종(24) Then
            If Me.ck현장명인쇄.Checked = True Then
                If Me.tb사원.Length > 0 Then
                    Me.tb비고.Text = Me.tb사원 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395542) + Me.tb비고.Text
                End If
            End If
        Else
            Me.ck현장명인쇄.Enabled = False
        End If


        ' SelectedIndex 0 requires the shared list to have at least one entry. Setting it fires
        ' cb수정사유_SelectedIndexChanged, which disables the date picker and the register button
        ' because the index is below 2.
        Me.cb수정사유.DataSource = config.x전자계산서_수정사유

        Me.cb수정사유.SelectedIndex = 0

        Me.dt1.Value = config.x서버시계

        ' The supplier index is saved by cb복수공급자선택_SelectedIndexChanged, with 0 as the default. It
        ' is only used if it falls inside config.xl복수공급자.
        Dim nowselect As Integer = Convert.ToInt32(cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395548), 0, ""))

        F복수공급자컨트롤제어(Me.cb복수공급자선택)
        F복수공급자배열작성()
        If is과세 = True Then Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395562) Else Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395582)

        ' For a valid index, the title gets the supplier's second and first fields, and the combo
        ' is rebuilt from the shared list in the same order, so combo index equals list index. An
        ' index out of range, for example 3 with two suppliers, leaves the combo disabled.
        If nowselect >= 0 AndAlso nowselect < config.xl복수공급자.Count Then
            Me.Text = Me.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395598) & config.xl복수공급자(nowselect)(1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395608) & config.xl복수공급자(nowselect)(0)
            Me.cb복수공급자선택.Items.Clear()
            For i = 0 To config.xl복수공급자.Count - 1
                Me.cb복수공급자선택.Items.Add(config.xl복수공급자(i)(1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395616) & config.xl복수공급자(i)(0))
            Next
            Me.cb복수공급자선택.SelectedIndex = nowselect
        Else
            Me.cb복수공급자선택.Enabled = False
        End If

        ' A nonzero setting locks the supplier combo even when the saved index is valid.
        If config.x복수공급자고정 <> 0 Then
            Me.cb복수공급자선택.Enabled = False '고정
        End If

        ' This must run before any F계산서처리 call, because every cell write there looks up columns
        ' through fpVAT인쇄.
        F화면배열작성이후()


        Me.bt인쇄.Focus()

        ' Kinds 2, 4 and 23 get different captions unless the temporary-invoice box is checked.
        ' Checking the box later does not change the captions back.
        If Me.ck매입계산서인쇄.Checked = False And (InWorkKind = 2 Or InWorkKind = 4 Or InWorkKind = 23) Then
            Me.gb출력방법.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395622)
            Me.bt인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395634)
        End If

        ' This overrides the saved receipt or claim choice, and runs after arr has been applied,
        ' so kinds 1 and 2 always open on 영수.
        If InWorkKind = 1 Or InWorkKind = 2 Then
            Me.rd영수.Checked = True    '수입/수출의 경우
        End If

        mVatSum = 0                 '세액합
        mTaxSum = 0                 '세액합

        ' Only rows whose code is positive count. For example, two rows with supply 10000 and
        ' 20000 and tax 1000 and 2000 give mVatSum 30000 and mTaxSum 3000.
        For i = 0 To Me.FpS전표.RowCount - 1 '세금합산
            If Me.FpS전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395650), True, True)).Value > 0 Then
                mVatSum += drVAL(Me.FpS전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395662), True, True)).Text, True) '세액합
                mTaxSum += drVAL(Me.FpS전표.Cells(i, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395670), True, True)).Text, True)
            End If
        Next

        ' With any tax on the voucher, the method choice is hidden and forced to 자동, so 나눔 and 영세율
        ' are reachable only for vouchers whose tax column sums to zero.
        If Me.mTaxSum <> 0 Then
            Me.gb처리방법.Visible = False
            Me.rd자동.Checked = True
        Else
            arr = SUBS(arr, 8, 1)
            If arr = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395680) Then
                Me.rd나눔.Checked = True
            ElseIf arr = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395686) Then
                Me.rd영세율.Checked = True
            Else
                Me.rd자동.Checked = True
            End If
        End If

        ' The other kinds need a Korean region and a successful clock sync. A failed region check
        ' jumps to the label that disables both electronic buttons; a failed sync falls through to
        ' it. Kinds 2, 4 and 23 skip the block and fall through as well.
        If InWorkKind <> 2 And InWorkKind <> 4 And InWorkKind <> 23 Then
            If F한국지역체크(True) = False Then GoTo 빳빠빳_전자계산서불가
            If F시계동기화(False, False) = True Then GoTo 빳빠빳
        End If

빳빠빳_전자계산서불가:
        Me.bt전자계산서.Enabled = False : Me.bt수정계산서.Enabled = False

빳빠빳:

        ' A negative total disables sending even after the checks above passed.
        If Me.mVatSum < 0 Or Me.mTaxSum < 0 Then Me.bt전자계산서.Enabled = False

        ' Any of the eleven listed statuses disables print, preview, electronic and revised issue.
        ' Every other status takes the second branch, and both branches end at the common tail
        ' below.
        Select Case STATUS
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395692) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395702) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395712) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395722) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395732) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395742) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395752) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395762) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395772) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395782) : GoTo 빳빠빳_예약전송취소
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395792) : GoTo 빳빠빳_예약전송취소
            Case Else
                GoTo 빳빠빳_예약전송취소_변경이가능하다
        End Select
빳빠빳_예약전송취소:
        Me.bt인쇄.Enabled = False : Me.bt미리보기.Enabled = False : Me.bt전자계산서.Enabled = False : Me.bt수정계산서.Enabled = False
        GoTo 빳빠빳_예약전송취소_예약종료
빳빠빳_예약전송취소_변경이가능하다:
        Select Case STATUS
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395802)
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395812)
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395822)
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395832)
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395842)
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395852)
            Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395862)
        End Select
빳빠빳_예약전송취소_예약종료:
        ' The picker stays disabled until a reason index of 2 or more is chosen, and the label
        ' stays empty unless reissue data is present.
        Me.dt1.Enabled = False : Me.lb작성일자및비고.Text = ""

        ' The reissue row overwrites the book, number and serial fields and replaces any memo
        ' built above, including the employee prefix.
        If Me.dt재발행 IsNot Nothing AndAlso Me.dt재발행.Rows.Count > 0 Then
            With Me.dt재발행.Rows(0)

                Me.tb책번호.Text = NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395872))) : Me.tb호.Text = NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395884))) : Me.tb일련번호.Text = NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395896)))

                Me.tb비고.Text = NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395906)))

                Me.lb작성일자및비고.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395922) + NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395940)))

            End With
        End If

        ' Loading is marked complete before the call below, because the handler returns early
        ' while b로드완료 is False. The call fills the contact combo for the first time.
        Me.b로드완료 = True
        Call Me.ck사원메일_CheckedChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Attaches the print sheet to its spread and defines its columns from config.aVATfps plus six
    ''' extra name pairs. After this, fpVAT인쇄.pos can resolve the field names used in F계산서처리.
    ''' </summary>
    Private Sub F화면배열작성이후()

        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18288) Then Exit Sub
        Me.fp인쇄.Sheets.Add(Me.Sht인쇄)
        Me.fpVAT인쇄 = New fp유틸(Me.fp인쇄)
        Me.fpVAT인쇄.spFIELD = config.aVATfps
        fpVAT인쇄.spEXTEND = New String(,) {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395954), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395972)}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395978), ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3395990), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396002)}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396008), ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396026), ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396050), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396070)}}
        Call fpVAT인쇄.fp정의(False, True)
    End Sub

    ''' <summary>
    ''' Fills row 0 of Sht인쇄 from the voucher, validates it and, depending on 전자계산서전송여부, sends it or
    ''' prints it, then closes the dialog. From the electronic button, 미리보기 carries whether the
    ''' transaction statement is included. Both print buttons pass False.
    ''' </summary>
    Private Sub F계산서처리(ByVal 전자계산서전송여부 As Boolean, ByVal 미리보기 As Boolean)

        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18292) Then Exit Sub

        Dim k As Integer, R As Integer, fR As Integer
        Dim B As Boolean
        Dim is발송성공 As Boolean
        Dim j As Integer
        Dim i As Integer = -1
        Dim str As String = ""
        Dim s As Integer

        Dim mCustID As String
        Dim mSawonReg As String
        Dim mSawonTell As String
        Dim mSawonEMAIL As String

        ' aryRepeat collects one entry per itemized row and is passed to both the record and the
        ' send helpers. The single-line path leaves it empty.
        Me.Sht인쇄.RowCount = 0
        Dim aryRepeat As System.Collections.ArrayList '임시계산서 누적 어레이
        aryRepeat = New System.Collections.ArrayList
        Dim Cdao As OleDbConnection
        ' The connection serves the ItemReadFast lookups in the itemized loop, is closed after
        ' filling, and is handed later to the data adapter, which opens and closes a closed
        ' connection by itself during Fill.
        Cdao = New OleDbConnection(config.ConnStr)
        Cdao.Open()

        Dim SA As String, SS As String, SB As String, SD As String, Sa_Sd As String
        Dim m나머지VAT As Decimal, m나머지TAX As Decimal


        ' The path is chosen here: itemized when the statement is included and 나눔 is off, or when
        ' 세부내역 is checked. Otherwise one summary line is built. So from the electronic button with
        ' the statement, 외발행 still itemizes unless 나눔 is selected.
        If 미리보기 = True AndAlso Me.rd나눔.Checked = False Then
        ElseIf Me.rd세부내역.Checked = True Then
        Else
            GoTo Line_단일라인상품입력_전자계산서발행
        End If

        SS = "" : SB = "" : SD = "" : Sa_Sd = "" : SA = ""

        For k = 0 To Me.FpS전표.RowCount - 1
            s = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396076), True, True)).Value
            If s > 0 Then
                R += 1
                ' When this option is 1 and the item lookup returns something in its first two
                ' characters, SB and SD are built from item data (characters 1-2 and 11-12) plus
                ' the 적요 text. Otherwise they come straight from grid columns.
                If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396088), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396108), "") = 1 Then
                    Sa_Sd = ItemReadFast(Cdao, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396114), s, False, False)
                    SA = drLEFT(Sa_Sd, 2)
                    SD = SUBS(Sa_Sd, 11, 2)

                    If SA.Trim.Length > 0 Then
                        SB = ItemReadFast(Cdao, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396128), s, False, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396142) & SA & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396148) & SD & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396154) & Me.FpS전표.Cells(k, f전표.pos("적요", True, True)).Text
                        SD = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396168)
                    Else
                        SB = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396176), True, True)).Text
                        SD = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396184), True, True)).Text
                    End If
                Else
                    SB = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396192), True, True)).Text
                    SD = Me.FpS전표.Cells(k, f전표.pos("적요", True, True)).Text
                End If

                ' Each qualifying row is recorded in full here, whatever the slot limit: a leading
                ' 0, the date, SB, 품명, four amounts, SD and one more item lookup.
                aryRepeat.Add(New Object() {0, YEAR4(Me.mDate), SB, Me.FpS전표.Cells(k, f전표.pos("품명", True, True)).Text, drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396216), True, True)).Text, True), drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396224), True, True)).Text, True), drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396232), True, True)).Text, True), drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396240), True, True)).Text, True), SD, ItemReadFast(Cdao, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396250), s, False, False)})
                ' The invoice has four line slots. Row 4 and every later row add their amounts to
                ' the remainder sums, and the text of row 4 is kept in SS for the summary line.
                If R >= 4 Then
                    m나머지VAT += drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396262), True, True)).Text, True)
                    m나머지TAX += drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396270), True, True)).Text, True)
                    If R = 4 Then SS = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396280), True, True)).Text
                ElseIf Me.Sht인쇄.RowCount = 0 Then
                    R = 1
                    Me.Sht인쇄.RowCount += 1
                    fR = Me.Sht인쇄.RowCount - 1
                    If i = -1 Then i = ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396288), s, False, False)
                End If

                ' Rows 1 to 4 fill slot columns named with the suffix PSTR(R). Zero amounts in two
                ' of the columns are written as blank instead of a zero.
                If R <= 4 Then
                    Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396298) + PSTR(R), True, True)).Text = YEAR4(Me.mDate)
                    Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396306) + PSTR(R), True, True)).Text = Me.FpS전표.Cells(k, f전표.pos("품명", True, True)).Text
                    Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396322) + PSTR(R), True, True)).Text = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396330), True, True)).Text
                    If drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396338), True, True)).Text, True) = 0 Then
                        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396346) + PSTR(R), True, True)).Text = ""
                    Else
                        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396354) + PSTR(R), True, True)).Text = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396362), True, True)).Text
                    End If
                    If drVAL(Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396370), True, True)).Text, True) = 0 Then
                        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396378) + PSTR(R), True, True)).Text = ""
                    Else
                        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396386) + PSTR(R), True, True)).Text = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396394), True, True)).Text
                    End If
                    Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396402) + PSTR(R), True, True)).Text = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396410), True, True)).Text
                    Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396418) + PSTR(R), True, True)).Text = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396428), True, True)).Text
                    If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396438), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396458), "") = 1 Then
                        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396464) + PSTR(R), True, True)).Text = SB
                        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396472) + PSTR(R), True, True)).Text = SD
                    End If
                End If

            End If
        Next

        ' With more than four rows, the summary cells get SS plus the count of extra rows, and the
        ' remainder totals. For example, with six rows, R - 4 = 2, and the amounts are the sums of
        ' rows 4, 5 and 6.
        If R > 4 Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396480), True, True)).Text = SS + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396490) + CStr(R - 4) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396498)
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396504), True, True)).Text = ""
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396514), True, True)).Text = ""
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396524), True, True)).Text = ""
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396534), True, True)).Text = TRG(m나머지VAT, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396544))
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396550), True, True)).Text = TRG(m나머지TAX, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396562))
        End If

        GoTo F계산서처리_라인처리종료
Line_단일라인상품입력_전자계산서발행:
        ' The single-line path always makes exactly one print row, so the empty-sheet check below
        ' cannot trigger on this path.
        Me.Sht인쇄.RowCount = 1 : fR = 0

        Me.mVatSum = 0              'vat_합
        Me.mTaxSum = 0              'tax_합

        For k = 0 To Me.FpS전표.RowCount - 1
            s = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396568), True, True)).Value
            If s > 0 Then
                ' The first qualifying row's text becomes the default product name. The loop still
                ' sums every row and takes i from the first row only.
                If str = "" Then
                    str = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396580), True, True)).Text
                End If
                Dim v_vat As Decimal = drVAL((Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396588), True, True)).Text), True)
                Dim v_taxval As Decimal = drVAL((Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396596), True, True)).Text), True)

                Me.mVatSum += v_vat                             '세액합
                Me.mTaxSum += v_taxval

                If i = -1 Then
                    i = ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396606), s, False, False)
                End If
            End If
        Next

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396616), True, True)).Text = YEAR4(Me.mDate)


        ' A changed product name is saved so that Load shows it next time, and it is saved even
        ' when blank.
        If Me.tb품명지정.Text <> cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396626), "", "") Then
            cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396650), Me.tb품명지정.Text)
        End If
        If Me.tb품명지정.Text.Trim = "" Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396674), True, True)).Text = str + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396684)
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396692), True, True)).Text = Me.tb품명지정.Text
        End If

        ' 나눔 treats the summed supply column as a tax-inclusive amount and splits it at the rate
        ' in 1.1. For example, 11000 gives supply 10000 and tax 1000, and 10001 gives 9092 and
        ' 909. For negatives the split uses the absolute value and then restores the sign: -11000
        ' gives -10000 and -1000.
        If Me.rd나눔.Checked = True Then
            Dim m공급가 As Decimal, m세액 As Decimal
            If Me.mVatSum > 0 Then
                m공급가 = ROUND(Me.mVatSum / 1.1, 0)
                m세액 = Me.mVatSum - m공급가
            Else
                m공급가 = ROUND(ABS(Me.mVatSum) / 1.1, 0) * -1
                m세액 = Me.mVatSum - m공급가
            End If
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396702), True, True)).Text = TRG(m공급가, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396712)) : Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396718), True, True)).Text = TRG(m세액, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396730))
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396736), True, True)).Text = TRG(Me.mVatSum, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396746)) : Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396752), True, True)).Text = TRG(Me.mTaxSum, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396764))
        End If


F계산서처리_라인처리종료:
        Cdao.Close()

        mCustID = "" : mSawonReg = "" : mSawonEMAIL = ""

        fR = 0

        ' Only the itemized path can leave the sheet empty, when no voucher row has a positive
        ' code. The method then stops without recording or closing.
        If Me.Sht인쇄.RowCount = 0 Then MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396770), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396800)) : Exit Sub

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396812), True, True)).Value = True

        ' A customer-specific supplier company is used only for a positive customer with svRCOMP
        ' set and a paid VIP licence. Otherwise 0 selects the default supplier in sv공급자대체.
        Dim nowCOMP As Integer = 0
        If Me.mCust > 0 And (config.svRCOMP > 0 And VIP유료(False) = True) Then
            nowCOMP = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396820), Me.mCust, False, False)
        End If
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396838), True, True)).Text = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396852), "", "", False, nowCOMP)
        mCustID = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396864), "", "", False, nowCOMP)

        ' When the substitute supplier gives no ID, the saved configuration value is used instead.
        If mCustID = "" Then mCustID = cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396880), "", "").Trim

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396900), True, True)).Text = mCustID

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396920), True, True)).Text = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396936), "", "", False, 0)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396946), True, True)).Text = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396962), "", "", False, 0)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396972), True, True)).Text = config.SV부서 : Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3396986), True, True)).Text = config.SV담당

        Dim b_str As String = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397000), Me.mCust, False, False)
        ' The customer field is split into at most two parts: the first is text for the buyer
        ' cell, and the second is a number that chooses which customer field fills the memo cell
        ' below.
        Dim bArr() As String = drSPLIT(b_str, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397020), 2, 1000)
        b_str = bArr(0)
        Dim VATMemoVsBillMemo As Integer = CInt(drVAL(bArr(1), True))

        ' A blank first part falls back to another customer field.
        If b_str.Trim.Length = 0 Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397026), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397040), Me.mCust, False, False)
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397052), True, True)).Text = b_str
        End If

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397066), True, True)).Text = YEAR4(Me.mDate)

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397078), True, True)).Text = CStr(Me.mJunNo)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397090), True, True)).Text = CStr(Me.mCust)
        If DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397102), Me.mCust, False, False) = "" Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397114), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397128), Me.mCust, False, False)
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397142), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397156), Me.mCust, False, False)
        End If
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397168), True, True)).Text = Me.tb책번호.Text
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397178), True, True)).Text = Me.tb호.Text
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397184), True, True)).Text = Me.tb일련번호.Text

        ' When m수정비고 is set, the revised memo and date are written in place of the memo box and
        ' the voucher date.
        If Me.m수정비고 = "" Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397196), True, True)).Text = Me.tb비고.Text '비고
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397204), True, True)).Text = YEAR4(Me.mDate) '작성일자(y)
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397216), True, True)).Text = Me.m수정비고  '수정비고
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397224), True, True)).Text = Me.m수정작성일자 '수정작성일자(y)
        End If

        If VATMemoVsBillMemo = 0 Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397236), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397244), Me.mCust, False, False)
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397256), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397264), Me.mCust, False, False)
        End If

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397278), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397286), Me.mCust, False, False)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397294), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397302), Me.mCust, False, False)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397314), True, True)).Text = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397324), Me.mCust, False, False)

        mSawonReg = Me.cb부서담당호출.Text
        ' The contact text is split on a separator, and ReDim Preserve pads the array to six
        ' slots, so ary(3) to ary(5) exist even for short text. Missing parts become Nothing. Part
        ' 2 is not used.
        Dim ary As String() = Split(mSawonReg, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397334))
        ReDim Preserve ary(5)

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397340), True, True)).Text = ary(0)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos("담당자명", True, True)).Text = ary(1)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397368), True, True)).Text = ary(3)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397388), True, True)).Text = ary(4)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397408), True, True)).Text = ary(5)
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397428), True, True)).Text = Me.m수정사유
        ' Exactly one of the three radio buttons is always checked, so the mark is 영수, 청구 or
        ' blank.
        If Me.rd영수.Checked = True Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397450), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397458)
        ElseIf Me.rd청구.Checked = True Then
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397466), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397474)
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397482), True, True)).Text = ""
        End If

        Me.mVatSum = 0 '세액합
        Me.mTaxSum = 0 '세액합

        ' The totals are recomputed from slots 1 to 4 of the print row, so they match what is
        ' printed. In the itemized case the summary cells written above are also counted. For
        ' example, slots of 10000 and 20000 with taxes of 1000 and 2000 give 30000, 3000 and a
        ' total of 33000.
        For k = 1 To 4 '세금합산
            mVatSum += CDec(drVAL(Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397490) + PSTR(k), True, True)).Text, True))
            mTaxSum += CDec(drVAL(Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397498) + PSTR(k), True, True)).Text, True))
        Next

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397508), True, True)).Text = TRG(Me.mVatSum, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397520))
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397526), True, True)).Text = TRG(Me.mTaxSum, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397534))

        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397540), True, True)).Text = TRG(Me.mVatSum + Me.mTaxSum, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397552))

        ' The tax type depends on the printed tax total: zero with 영세율, or with the first item's
        ' type equal to 3, gives one mark and, if the memo box is blank, a default memo. Any other
        ' zero gives a second mark, and nonzero tax gives a third.
        If Me.mTaxSum = 0 Then
            If rd영세율.Checked = True OrElse i = 3 Then
                Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397558), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397566)
                If Me.tb비고.Text.Trim = "" Then Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397574), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397582)
            Else
                Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397592), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397600)
            End If
        Else
            Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397608), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397616)
        End If

        Dim B정식전자계산서발행시스템 As Boolean = True

        Dim strkey As String = ""
        Dim eKEY As Integer = 0
        ' Reissue data supplies the stored key string and the numeric key. Without it, both stay
        ' empty or 0.
        If dt재발행 IsNot Nothing AndAlso dt재발행.Rows.Count > 0 Then
            strkey = NullToStr(dt재발행.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397624)))
            eKEY = Convert.ToInt32(NullToNum(dt재발행.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397646))))
        End If

        ' A fresh issue that already has a record key needs confirmation. Answering No ends the
        ' method without recording, printing or closing.
        If Me.STATUS = "" AndAlso strkey = "" AndAlso Me.autokeyVAT > 0 Then
            B정식전자계산서발행시스템 = MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397666), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397750)) = MsgBoxResult.Yes
            If B정식전자계산서발행시스템 = False Then Exit Sub
        End If

        ' One specific key string with eKEY of -1 clears autokeyVAT, so the record step treats the
        ' invoice as new.
        If strkey = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397776) And eKEY = -1 Then
            Me.autokeyVAT = 0
        Else
            ' An empty status keeps the recording on. The seven listed statuses also clear
            ' autokeyVAT and keep it on. Any other status turns recording off but still continues
            ' to printing or sending.
            Select Case Me.STATUS

                Case "" : GoTo 빳빠빳
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397786)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397796)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397806)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397816)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397826)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397836)
                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397846)
                Case Else
                    GoTo 빳빠빳_예약전송취소_가능하다
            End Select
            Me.autokeyVAT = 0
            GoTo 빳빠빳
빳빠빳_예약전송취소_가능하다:
            B정식전자계산서발행시스템 = False
        End If

빳빠빳:

        If 전자계산서전송여부 Then

            mCustID = Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397856), True, True)).Text.Trim
            mSawonReg = Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397870), True, True)).Text.Trim
            mSawonTell = Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397884), True, True)).Text.Trim
            mSawonEMAIL = Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397904), True, True)).Text.Trim

            ' Both the supplier ID and the buyer's registration field must be at least 12
            ' characters. If not, a sign message is shown and nothing is sent.
            If mCustID.Trim.Length < 12 Or mSawonReg.Trim.Length < 12 Then
                SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397924), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397968), True, False, True) : Exit Sub
            End If

            If mCustID = mSawonReg Then
                If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3397980), MsgBoxStyle.YesNo, mCustID) = MsgBoxResult.No Then Exit Sub
            End If

            If mSawonTell.Length > 0 Then
                ' These two contact fields, when filled, must be exactly four characters and all
                ' digits, or the send stops with a message showing the value.
                If mSawonTell.Length <> 4 Or Not is진짜숫자로만(mSawonTell) Then SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398062) + mSawonTell, 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398114), True, False, True) : Exit Sub
            End If
            If mSawonEMAIL.Length > 0 Then
                If mSawonEMAIL.Length <> 4 Or Not is진짜숫자로만(mSawonEMAIL) Then SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398126) + mSawonEMAIL, 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398178), True, False, True) : Exit Sub
            End If


            ' A blank check cell, or a zero in it, ends at the amount error. A nonzero value
            ' passes when the second cell is not the given marker or the third cell is nonzero.
            ' Otherwise it also falls into the error.
            If Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398190), True, True)).Text.Trim.Length <> 0 Then
                If drVAL(Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398200), True, True)).Text, True) = 0 Then GoTo 빳빠빳_금액오류
                If Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398212), True, True)).Text <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398220) OrElse drVAL(Me.Sht인쇄.Cells(0, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398228), True, True)).Text, True) <> 0 Then GoTo 빳빠빳_금액정상
            End If
빳빠빳_금액오류:
            SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398236), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398300), True, False, True)
            Exit Sub
빳빠빳_금액정상:

            ' A failed certificate check stops the send before anything is recorded.
            If P전자계산서인증(1, nowCOMP, False, "", True) = False Then Exit Sub
            Dim dao As OleDbDataAdapter

            ' autokeyVAT is appended to the query. When it finds no row, the key is cleared, so
            ' F계산서발행기록 does not point at a missing record.
            dao = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398312) + CStr(Me.autokeyVAT), Cdao)
            Dim dt As DataTable
            dt = New DataTable
            dao.Fill(dt)
            If dt.Rows.Count = 0 Then Me.autokeyVAT = 0
        End If

        ' A failed record closes the dialog with Cancel. When recording is off, this step is
        ' skipped and the current key is used as it stands.
        If B정식전자계산서발행시스템 AndAlso F계산서발행기록(Me.InWorkKind, Me.Sht인쇄, Me.fpVAT인쇄, fR, Me.autokeyVAT, aryRepeat) = False Then Me.DialogResult = DialogResult.Cancel : Me.Close() : Exit Sub
        j = Me.autokeyVAT


        ' The record key and the reissue key are stored in the print row, so the send and status
        ' helpers can find the stored invoice.
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398380), True, True)).Value = Me.autokeyVAT
        Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398398), True, True)).Value = eKEY

        ' B is False only for input kinds 1, 3 and 22. It is passed to the send, status and print
        ' helpers, and decides below whether the paper invoice prints.
        If Me.InWorkKind = 1 Or Me.InWorkKind = 3 Or Me.InWorkKind = 22 Then
            B = False
        Else
            B = True
        End If

        If 전자계산서전송여부 Then
            ' The single-pass loop gives the failure path a Next to jump to. Empty or one of the
            ' seven listed statuses sends; any other status offers a status change.
            For fR = 0 To 0
                Select Case STATUS
                    Case "" : GoTo 빳빠빳_성공
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398418)
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398428)
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398438)
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398448)
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398458)
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398468)
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398478)
                        GoTo 빳빠빳_성공
                    Case Else
                        GoTo 빳빠빳_실패
                End Select

빳빠빳_성공:
                If Me.rd외발행.Checked = True And 미리보기 = False Then
                    is발송성공 = VatUtil.P전자계산서발송(Me.Sht인쇄, Me.fpVAT인쇄, B, fR, eKEY, 미리보기, j, aryRepeat)
                Else
                    is발송성공 = VatUtil.P전자계산서발송(Me.Sht인쇄, Me.fpVAT인쇄, B, fR, eKEY, 미리보기, j, aryRepeat)
                End If

                ' After a successful send the dialog closes with OK. When the send fails, control
                ' reaches the end of the method, which also closes with OK.
                If is발송성공 Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398488), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398516))
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                    Exit Sub
                End If
                GoTo 빳빠빳_실패무시

빳빠빳_실패:
                ' When the user answers Yes, the status menu gets the stored key from the print
                ' row. One returned value counts as success and closes with OK; any other value
                ' closes with Cancel. Answering No falls to the final OK close.
                If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398544), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398636) & P전자계산서상태(Me.STATUS, False)) = MsgBoxResult.Yes Then
                    Dim nInt As Integer = Me.Sht인쇄.Cells(fR, Me.fpVAT인쇄.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398674), True, True)).Value

                    Select Case P전자계산서상태변경메뉴(Me.Sht인쇄, Me.fpVAT인쇄, B, fR, nInt)
                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398692)
                            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398700), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398734)) : Me.DialogResult = DialogResult.OK : Me.Close() : Exit Sub
                        Case Else
                            Me.DialogResult = DialogResult.Cancel : Me.Close() : Exit Sub
                    End Select

                End If

빳빠빳_실패무시:
            Next
        Else

            ' For kinds other than 1, 3 and 22, the paper invoice prints only when the
            ' temporary-invoice box is checked. Otherwise the dialog just closes with OK after
            ' recording.
            If B = False OrElse Me.ck매입계산서인쇄.Checked = True Then
                P계산서인쇄(Me.Sht인쇄, Me.fpVAT인쇄, B, True, b미리보기, Me.ck공급자란인쇄.Checked, Me.ck도장인쇄.Checked)
            End If
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The preferences are saved before processing, because F계산서처리 may close the form. Both print
    ''' buttons pass False for sending and for the method's preview argument.
    ''' </summary>
    Private Sub bt인쇄_Click(sender As System.Object, e As System.EventArgs) Handles bt인쇄.Click
        b미리보기 = False
        Call Me.FM저장()
        F계산서처리(False, False)
    End Sub

    Private Sub bt미리보기_Click(sender As System.Object, e As System.EventArgs) Handles bt미리보기.Click
        ' Preview is chosen through b미리보기, which reaches P계산서인쇄. The method's own preview argument
        ' stays False, so the path choice and totals are the same as for printing.
        b미리보기 = True
        Call Me.FM저장()
        F계산서처리(False, False)
    End Sub

    Private Sub bt취소_Click(sender As System.Object, e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel

        Me.Close()
    End Sub

    ''' <summary>
    ''' The tax method group is enabled only for the single-line layout while it is visible.
    ''' Switching to itemized forces 자동, and the product name can be typed only in the single-line
    ''' layout.
    ''' </summary>
    Private Sub rd나눔_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rd세부내역.CheckedChanged, rd외발행.CheckedChanged
        If Me.gb처리방법.Visible = True Then
            Me.gb처리방법.Enabled = Me.rd외발행.Checked
            If Me.rd세부내역.Checked = True Then Me.rd자동.Checked = True
        End If
        Me.tb품명지정.Enabled = Me.rd외발행.Checked
    End Sub

    Private Sub Control_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' This works because Load sets KeyPreview, and Escape closes the dialog the same way
            ' as the cancel button.
            Case Keys.Escape : e.Handled = True : bt취소_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the preference string in the same positions that Load reads with SUBS(arr, n, 1):
    ''' layout, mark, account bottom, temporary print, supplier box, stamp, memo 2, tax method,
    ''' employee mail, memo link. Adding or reordering a part here needs the same change to the
    ''' positions in Load.
    ''' </summary>
    Private Sub FM저장()
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18296) Then Exit Sub

        Dim r스트링 As String = ""

        If Me.rd외발행.Checked = True Then
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398762)
        Else
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398768)
        End If

        If Me.rd청구.Checked Then
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398774)
        ElseIf Me.rd영수.Checked Then
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398780)
        Else
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398786)
        End If

        r스트링 += StrIF(Me.ck계좌번호하단인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398792), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398798))

        r스트링 += StrIF(Me.ck매입계산서인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398804), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398810))

        r스트링 += StrIF(Me.ck공급자란인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398816), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398822))

        r스트링 += StrIF(Me.ck도장인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398828), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398834))

        r스트링 += StrIF(Me.ck현장명인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398840), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398846))

        If Me.rd자동.Checked Then
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398852)
        ElseIf Me.rd나눔.Checked Then
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398858)
        Else
            r스트링 += ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398864)
        End If

        '사원메일 추가
        r스트링 += StrIF(Me.ck사원메일.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398870), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398876))
        '대표비고2 연동
        r스트링 += StrIF(Me.ck대표비고2연동.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398882), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398888))

        ' The shared setting is written only when the string differs from the last one saved in
        ' this session.
        If r스트링 <> m저장설정 Then
            cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398894), r스트링)
            m저장설정 = r스트링
        End If

        ' The account-at-bottom flag is stored under its own key on every save, because Load reads
        ' it from there rather than from position 3.
        cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398912), StrIF(Me.ck계좌번호하단인쇄.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398934), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398940)))
    End Sub

    Private Sub bt도움말_Click(sender As System.Object, e As System.EventArgs) Handles bt도움말.Click

        Dim oD As New QNAhelp : oD.url = UtilWebService.url_Help(465) : oD.ShowDialog()

    End Sub

    ''' <summary>
    ''' Checks the electronic issue in order (server, negative totals, date, the customer's business
    ''' status, IDs, names, email), asks for the tax type and statement option, then calls F계산서처리
    ''' with sending on. Every failed check exits and leaves the dialog open.
    ''' </summary>
    Private Sub bt전자계산서_Click(sender As System.Object, e As System.EventArgs) Handles bt전자계산서.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18300) Then Exit Sub

        '전자계산서 전송사용여부 체크
        If Not config전자계산서_서버정상() Then Exit Sub


        Dim mdt As String
        Dim mName As String
        mdt = YEAR4(Me.mDate)

        mName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398946)

        ' For a revised invoice, the date check uses the revised date and the reason instead of
        ' the voucher date.
        If Me.m수정비고 <> "" Then
            mdt = Me.m수정작성일자 '수정작성일자
            mName = Me.m수정사유 '수정사유
        End If

        ' The negative check uses the totals from Load, since they are recomputed only further
        ' down. Revised invoices are allowed through with negative totals.
        If Me.m수정비고 = "" AndAlso (Me.mVatSum < 0 Or Me.mTaxSum < 0) Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3398952), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399020))
            Exit Sub
        End If


        If VatUtil.F전자계산서작성일자체크(mdt, mName, "", False) = False Then Exit Sub

        Dim mCustID As String
        Dim mSawonReg As String
        Dim mSawonEMAIL As String

        mCustID = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399034), Me.mCust, False, False)
        mSawonReg = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399046), Me.mCust, False, False)


        '//사업자번호 유동없음 체크
        Dim s_a사업자번호 As String = mCustID
        Dim s_휴폐업사업자체크 As String
        ' Two separators are removed first. Only a number that is then exactly 10 characters long
        ' is checked for closure, and any other length skips the check.
        s_a사업자번호 = STRT(s_a사업자번호, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399056), "") : s_a사업자번호 = STRT(s_a사업자번호, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399062), "")
        If s_a사업자번호.Length = 10 Then
            s_휴폐업사업자체크 = ""
            휴폐업사업자번호조회(s_a사업자번호, s_휴폐업사업자체크, False)
            ' Any result other than the normal value, or a prefix other than the given five
            ' characters, asks for confirmation. Any answer other than Yes stops the issue.
            If s_휴폐업사업자체크 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399068) _
                    AndAlso drLEFT(s_휴폐업사업자체크, 5) <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399086) Then
                If MsgBox(s_휴폐업사업자체크 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399100), MsgBoxStyle.YesNo, s_a사업자번호) <> MsgBoxResult.Yes _
                    Then Exit Sub
            End If
        End If

        Dim nowCOMP As Integer = 0
        If Me.mCust > 0 And (config.svRCOMP > 0 And VIP유료(False) = True) Then
            nowCOMP = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399132), Me.mCust, False, False)
        End If


        Dim aryAdded As String = Me.cb부서담당호출.Text
        Dim arys() As String = Split(aryAdded, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399150))
        ' Padding to five slots means arys(3) exists even when the contact text has fewer parts.
        ReDim Preserve arys(4)
        mSawonEMAIL = arys(3)

        If VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399156), "", "", False, nowCOMP).Trim.Length < 12 Or mCustID.Trim.Length < 12 Then
            SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399168), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399226), True, False, True)
            Exit Sub
        End If

        If VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399238), "", "", False, nowCOMP).Trim.Length = 0 Or mSawonReg.Trim.Length = 0 Then
            SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399246), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399298), True, False, True)
            Exit Sub
        End If

        If Not EmailAddressCheck(VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399310), "", "", False, nowCOMP), False) _
            Or Not EmailAddressCheck(mSawonEMAIL, False) Then
            ' Here Yes cancels the issue: the question offers to stop when either email fails
            ' EmailAddressCheck.
            If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399320), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399400)) = MsgBoxResult.Yes Then Exit Sub
        End If

        Dim frm As New eTaxPrAsk
        frm.n총인쇄건수 = 1

        Dim i As Integer = -1

        Dim k As Integer
        Dim l As Integer

        ' Only the tax column is summed, so mVatSum stays 0 until F계산서처리 recomputes both totals. i
        ' comes from the first qualifying row's item.
        Me.mVatSum = 0 : Me.mTaxSum = 0
        For k = 0 To Me.FpS전표.RowCount - 1
            l = Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399416), True, True)).Value
            If l > 0 Then
                Dim cur As Decimal = drVAL((Me.FpS전표.Cells(k, f전표.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399428), True, True)).Text), True)

                Me.mTaxSum += cur

                If i = -1 Then
                    i = ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399438), l, False, False)
                End If
            End If
        Next

        ' The tax type offered to eTaxPrAsk follows the same zero-tax rules as the print row, with
        ' one more case: type 0 with 나눔 gets its own code.
        If Me.mTaxSum = 0 Then
            If Me.rd영세율.Checked = True OrElse i = 3 Then
                frm.c과세 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399448)
            ElseIf i = 0 AndAlso rd나눔.Checked Then
                frm.c과세 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399456)
            Else
                frm.c과세 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399464)
            End If
        Else
            frm.c과세 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399472)
        End If

        frm.ShowDialog()

        ' The checkbox is read before checking the result, and a cancelled dialog stops the issue.
        Dim 출력거래명세표포함 As Boolean = frm.rd전자거래명세표포함.Checked
        If frm.DialogResult = DialogResult.Cancel Then Exit Sub '폼종료

        ' The 99-row limit applies to the itemized layout, and to a single-line invoice when the
        ' statement is included. A single line without the statement is not checked.
        If Me.rd세부내역.Checked Or (Not Me.rd세부내역.Checked And 출력거래명세표포함 = True) Then
            If F계산서통합발행가능(Me.FpS전표, Me.f전표) = False Then Exit Sub
        End If

        ' The statement flag is passed as 미리보기, so including the statement itemizes the invoice
        ' unless 나눔 is selected.
        Call Me.F계산서처리(True, 출력거래명세표포함)

    End Sub

    Private Sub Tio계산서_Closed(sender As Object, e As System.EventArgs) Handles MyBase.Closed
        config.x모달창카운트 -= 1
    End Sub

    ''' <summary>
    ''' Counts voucher rows with a positive code and fails with a message when a 100th one appears.
    ''' For example, 99 rows pass and 100 rows fail at the last one.
    ''' </summary>
    Private Function F계산서통합발행가능(ByVal fp As SheetView, ByVal f전표객체 As fp유틸) As Boolean
        Dim i As Integer, j As Integer
        Dim INNO As Integer

        For i = 0 To fp.RowCount - 1
            j = fp.Cells(i, f전표객체.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399480), True, True)).Value
            If j > 0 Then
                INNO += 1
                If INNO > 99 Then
                    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399492), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399590)) : Return False
                End If
            End If
        Next

        Return True
    End Function

    Private Sub bt여백환경_Click(sender As Object, e As System.EventArgs) Handles bt여백환경.Click
        ' An open instance is reused when F폼존재 finds one. Otherwise a new frmSPACE(1) is shown
        ' modally over this dialog.
        Dim fm As Form = F폼존재(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399618), "")
        If fm Is Nothing Then fm = New frmSPACE(1)

        fm.WindowState = FormWindowState.Normal
        fm.MinimizeBox = False

        fm.ShowDialog()
    End Sub

    Private Sub dt1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dt1.KeyDown

    End Sub

    Private Sub dt1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dt1.MouseUp

    End Sub

    Private Sub dt1_ValueChanged(sender As Object, e As System.EventArgs) Handles dt1.ValueChanged

    End Sub

    Private Sub cb수정사유_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cb수정사유.SelectedIndexChanged
        ' Index 2 and above enable picking and registering a date. Indexes 0 and 1 keep both
        ' disabled, as Load leaves them.
        Me.dt1.Enabled = BooIF(Me.cb수정사유.SelectedIndex >= 2, True, False)
        Me.bt수정사유등록.Enabled = BooIF(Me.cb수정사유.SelectedIndex >= 2, True, False)
    End Sub

    Private Sub bt수정사유등록_Click(sender As Object, e As System.EventArgs) Handles bt수정사유등록.Click
        ' Registering replaces the whole memo with the chosen date formatted by DTOC4.
        Me.tb비고.Text = DTOC4(Me.dt1.Value, False)
    End Sub

    Private Sub cb복수공급자선택_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cb복수공급자선택.SelectedIndexChanged

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18304) Then Exit Sub
        ' During Load the index is set before b로드완료, so restoring the saved value does not write
        ' it back.
        If Not b로드완료 Then Exit Sub

        ' The index is saved and read back at once, so the title always reflects the stored value,
        ' with 0 if reading fails.
        cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399638), Me.cb복수공급자선택.SelectedIndex)

        Dim nowselect As Integer = Convert.ToInt32(cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399652), 0, ""))

        If is과세 = True Then Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399666) Else Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399686)
        Me.Text = Me.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399702) & config.xl복수공급자(nowselect)(1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399712) & config.xl복수공급자(nowselect)(0)


    End Sub

    Private Sub bt수정계산서_Click(sender As Object, e As System.EventArgs) Handles bt수정계산서.Click


        Dim frm As Form = F폼존재(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399720), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399732))
        ' The revised-invoice window is reused if one is open, and becomes an MDI child of the
        ' main form when the setting is 0. It is shown modeless, and this dialog then closes with
        ' Cancel.
        If frm Is Nothing Then frm = New XVAT(1, Me.mCustName)

        If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399740), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399756), "") = 0 Then frm.MdiParent = config.n메인폼

        frm.WindowState = FormWindowState.Normal
        frm.Show()
        frm.Focus()

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub ck사원메일_CheckedChanged(sender As Object, e As System.EventArgs) Handles ck사원메일.CheckedChanged
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18308) Then Exit Sub
        If Not b로드완료 Then Exit Sub

        ' The adapter opens and closes the connection during each Fill, so it is never opened
        ' here.
        Dim Cdao As OleDbConnection = New OleDbConnection(config.ConnStr)
        Dim dao As OleDbDataAdapter
        Dim dt As DataTable

        dt = New DataTable
        dao = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399762) + CStr(Me.mCust), Cdao)
        dao.Fill(dt)
        ' The contact combo is rebuilt from the customer's contacts on every call, including the
        ' call at the end of Load.
        VatUtil.make부서담당combo(dt, Me.cb부서담당호출)

        Dim arr() As String
        Dim mDM As String
        ' With an employee and the box checked, the first combo entry is replaced by the
        ' employee's three fields (each passed through STRT) joined by separators. dt.Rows(0)
        ' needs the employee query to return a row.
        If Me.mSa > 0 And Me.ck사원메일.Checked Then
            '거래처의 매출담당자만 자동입력 - 기본부서로 회사로 설정
            dao = New OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399828) + CStr(Me.mSa), Cdao)
            dt = New DataTable
            dao.Fill(dt)
            With dt.Rows(0)
                Me.cb부서담당호출.Items(0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399888) & STRT(NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399894))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399906), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399912)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399918) & STRT(NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399926))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399938), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399944)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399950) & STRT(NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399956))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399968), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399974)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399980)
                Me.cb부서담당호출.Text = Me.cb부서담당호출.Items(0)
            End With
        Else
            ' Otherwise the customer row, which must exist, adds its note to the memo when not
            ' blank, unless the memo already holds that note. The first part of a split field
            ' becomes the VAT print name.
            mDM = NullToStr(dt.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3399986))).Trim
            If mDM.Length > 0 AndAlso Not Me.tb비고.Text.Contains(NullToStr(dt.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400012)))) Then Me.tb비고.Text = Me.tb비고.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400006) & dt.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400012)) : Me.tb비고.Text = Me.tb비고.Text.Trim
            arr = drSPLIT(NullToStr(dt.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400026))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400046), 2, 1000)
            Me.tbVAT인쇄상호.Text = arr(0)
        End If
    End Sub

    Private Sub ck계좌번호인쇄비고_CheckedChanged(sender As Object, e As System.EventArgs) Handles ck계좌번호인쇄비고.CheckedChanged
        ' The choice is saved as soon as it changes, including when Load sets it, so it is not
        ' part of FM저장.
        cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400052), StrIF(Me.ck계좌번호인쇄비고.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400072), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3400078)))
    End Sub


End Class
