Imports Lormelia
Imports VelnoLia.MainUt
Imports VelnoLia.VatUtil
Imports VelnoLia.util

''' <summary>
''' Shows one trading-partner record (`dt레코드.Rows(0)`) in editable controls and writes the edits
''' back into that same row when the form closes. The caller must set `dt레코드`, `pWORK`, `c코드` and
''' `c이름` before showing the form. Load builds the contact grid and the branch and staff combos,
''' then `F데이타셋팅` copies the fields into the controls. Closing first runs the e-mail check, which
''' can cancel the close, and then, unless in view mode, encodes every control back into the row.
''' The online-category combo and `mc_spEXTEND` are filled together so that a combo index maps to a
''' stored link value.
''' </summary>
Public Class GuraeGet2
    ''' <summary>
    ''' When this is "보기", the form locks its text fields and skips the write-back; the value is
    ''' also shown in the caption.
    ''' </summary>
    Public pWORK As String
    Public WORK As String
    Public c코드 As Int32
    Public c이름 As String
    Public dt레코드 As DataTable
    ''' <summary>
    ''' Set to True only in view mode; while True, Closing leaves `dt레코드` untouched.
    ''' </summary>
    Dim bFIRST As Boolean
    ''' <summary>
    ''' Branch, staff and online-category codes read from the record, used only to pick the initial
    ''' combo selections.
    ''' </summary>
    Dim m_c지점 As Int32
    Dim m_c사원 As Int32
    Dim m_nOnline As Int32

    Dim grSPLIT() As String
    Dim mDataChanged As Boolean
    ''' <summary>
    ''' Parallel to the items of `cb온라인주문대대분류`: index 0 holds 0 for "미분류" and each later index holds
    ''' that category's `spLINK`, so Closing can turn a combo index back into a stored value.
    ''' </summary>
    Dim mc_spEXTEND As New ArrayList
    ''' <summary>
    ''' Resolves grid column indexes from header names through `pos`.
    ''' </summary>
    Dim fp유 As fp유틸

    Private Sub GuraeGet2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        '///스프레드셋팅///'
        fp유 = New fp유틸(fp)
        ' These header strings must match the names later passed to `pos` exactly, including the
        ' spaces in "비    고".
        fp유.spFIELD = New String(,) {{"직위", "", ""}, {"성명", "", ""}, {"전화번호", "", ""}, {"휴대폰", "", ""}, {"이메일주소", "", ""}, {"비    고", "", ""}}
        fp유.spEXTEND = New String(-1, -1) {}
        fp유.fp정의(False, True)
        With fpS
            .OperationMode = FarPoint.Win.Spread.OperationMode.Normal
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            .Rows.Default.Resizable = False
            .DefaultStyle.Locked = False
        End With
        ' A colour setting of 0 picks the dark skin with the system background; any other value
        ' uses the yellow skin and the configured background colour.
        If cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(BackColor, bt메인으로)
        End If
        Me.Text = "[" & Me.pWORK & "]" & "( " & Me.c코드 & " ) " & Me.c이름

        If cfgFWORK = 46 Then bt판매률.Text = "가 매 률："

        If Me.pWORK = "보기" Then
            bFIRST = True
            F필드사용불가처리(True)
        End If
        ' The branch and staff combos are filled before `F데이타셋팅`, because that method selects
        ' indexes in them.
        Dim 지점관리 As New C지점고정
        지점관리.F지점콤보만들기(Me.cb지점, True)
        지점관리.F사원콤보만들기(Me.cb사원고정)
        F데이타셋팅()
    End Sub
    ''' <summary>
    ''' Reads only the first row of `dt레코드`, so the table must hold at least one row.
    ''' </summary>
    Private Sub F데이타셋팅()
        With Me.dt레코드.Rows(0)
            '///특수///
            Dim arr As String
            ' `spEXTEND` stores the slip range as start, `CATE.XECC`, end; the boxes stay empty
            ' when the field is blank.
            arr = NullToStr(.Item("spEXTEND"))
            If arr.TrimEnd.Length > 0 Then
                Me.tb전표번호범위시작.Text = drSPLIT(arr, CATE.XECC, 2, 1000)(0)
                Me.tb전표번호범위끝.Text = drSPLIT(arr, CATE.XECC, 2, 1000)(1)
            End If

            Me.tb저울바코드.Text = NullToStr(.Item("spEXT2"))
            Me.tb카드수수료.Text = NullToNum(.Item("suGUE3"))

            Me.tb생일음력.Text = NullToStr(.Item("dtSTOK1"))
            Me.tb영문성명.Text = NullToStr(.Item("seNAME"))
            Me.tb비고1.Text = NullToStr(.Item("beSTOK1"))
            Me.tb비고2.Text = NullToStr(.Item("beSTOK2"))

            Me.tb판매율.Text = NullToNum(.Item("suFYUL1"))
            Me.tb공급률.Text = NullToNum(.Item("suFYUL2"))
            Me.tb연목표액.Text = NullToNum(.Item("suGUE1"))
            Me.tb월목표액.Text = NullToNum(.Item("suGUE2"))
            m_c지점 = NullToNum(.Item("coJIJUM"))
            m_c사원 = NullToNum(.Item("coSAWON"))
            m_nOnline = NullToNum(.Item("nOnline"))
            ' Setting the picker fires `dt생일_ValueChanged` whenever the date differs, so the lunar
            ' text loaded just above is replaced by one computed from this date.
            Me.dt생일.Value = CTOD(NullToStr(.Item("dtGREE1")))
            Me.dt결혼.Value = CTOD(NullToStr(.Item("dtGREE2")))
            ' The flag is inverted: a stored 0 means the checkbox is ticked, and Closing writes 0
            ' back when it is ticked.
            If NullToNum(.Item("nOPT1")) = 0 Then
                Me.ck거래표입력시전잔액호출.Checked = True
            Else
                Me.ck거래표입력시전잔액호출.Checked = False
            End If

            ' This is the inverse of the encoding in Closing. A negative code selects index 0
            ' unticked, and a code from 1 to count-1 selects that index. Any other code, 0 or too
            ' large, selects index 0 and ticks "전체". For example, with 5 branch items, 3 selects
            ' index 3, while 0 or 7 both tick "전체".
            If Me.m_c지점 < 0 Then '전체거래처인경우
                Me.cb지점.SelectedIndex = 0
                Me.ck지점전체.Checked = False
            ElseIf Me.m_c지점 > 0 AndAlso Me.m_c지점 < Me.cb지점.Items.Count Then
                Me.cb지점.SelectedIndex = Me.m_c지점
                Me.ck지점전체.Checked = False
            Else
                Me.cb지점.SelectedIndex = 0
                Me.ck지점전체.Checked = True
            End If
            '//사원셋팅(m_c사원)
            Me.cb사원고정.SelectedIndex = 0
            ' The staff code is parsed from each item's text starting at character 51; if several
            ' items match, the last one wins. Code 0 or below keeps index 0.
            If Me.m_c사원 > 0 Then
                For i As Int32 = 0 To Me.cb사원고정.Items.Count - 1
                    If Me.m_c사원 = drVAL(SUBS(Me.cb사원고정.Items(i).ToString, 51, 10000000), True) Then
                        Me.cb사원고정.SelectedIndex = i
                    End If
                Next
            End If

            '//공급자선택
            Dim nCode As Integer = NullToNum(.Item("suGUE4"))
            ' `xl복수공급자` is built here. A stored index inside its range renames the caption and
            ' rebuilds the combo with one entry per supplier; otherwise the combo is disabled.
            F복수공급자컨트롤제어(New Object() {Me.cb복수공급자선택})
            F복수공급자배열작성()
            If nCode >= 0 AndAlso nCode < xl복수공급자.Count Then
                '//보기가 여러개일경우에만 처리가된다!!!
                Me.Text = "거래표: " & xl복수공급자(nCode)(1) & " 님의 거래표입니다." & xl복수공급자(nCode)(0)

                Me.cb복수공급자선택.Items.Clear()

                For i As Int32 = 0 To xl복수공급자.Count - 1
                    Me.cb복수공급자선택.Items.Add(xl복수공급자(i)(1) & "님 보기(" & xl복수공급자(i)(0))
                Next
                Me.cb복수공급자선택.SelectedIndex = nCode
            Else
                cb복수공급자선택.Enabled = False
            End If

            ' `spEXT1` holds the VAT print name, optionally followed by `CATE.XECC` and the
            ' address-option index. Closing omits that second part for index 0 ("업소").
            Dim extStr As String() = drSPLIT(NullToStr(.Item("spEXT1")), CATE.XECC, 2, 1000)
            Me.tbVAT인쇄상호.Text = extStr(0)
            Dim add_index As Integer = drVAL(extStr(1), True)
            Me.cbVAT인쇄주소.SelectedIndex = add_index

            Me.tb주문아이디.Text = NullToStr(.Item("spOPER1"))
            Me.tb주문암호.Text = NullToStr(.Item("spOPER2"))
            ' A blank order password is shown as "0000" and is saved that way on close.
            If Me.tb주문암호.Text.Trim = "" Then Me.tb주문암호.Text = "0000"
            ' Must run after `m_nOnline` is set above, because it uses it to preselect the
            ' category.
            F온라인대분류읽기()

            ' The grid is fixed at 20 rows, and row i reads column `dt거래표입력용` i+1. `ReDim
            ' Preserve` grows short splits to six slots, so a value holding only two fields fills
            ' 직위 and 성명 and leaves the other four cells empty.
            Me.fpS.RowCount = 20
            Dim dtROW() As String
            For i As Int32 = 0 To Me.fpS.RowCount - 1
                dtROW = Split(NullToStr(.Item("dt거래표입력용" & CStr(i + 1))), CATE.XECC)

                ReDim Preserve dtROW(5)
                fpS.Cells(i, fp유.pos("직위", True, True)).Text = dtROW(0)
                fpS.Cells(i, fp유.pos("성명", True, True)).Text = dtROW(1)
                fpS.Cells(i, fp유.pos("전화번호", True, True)).Text = dtROW(2)
                Me.fpS.Cells(i, fp유.pos("휴대폰", True, True)).Text = dtROW(3)
                Me.fpS.Cells(i, fp유.pos("이메일주소", True, True)).Text = dtROW(4)
                Me.fpS.Cells(i, fp유.pos("비    고", True, True)).Text = dtROW(5)
            Next
            Me.tb마감일.Text = NullToNum(.Item("suGUE5"))
        End With
    End Sub
    ''' <summary>
    ''' Only the text boxes follow `bLock`; the two date pickers and the checkbox are disabled
    ''' whatever the argument. The combos and the grid are not locked here, but view mode discards
    ''' their edits because Closing skips the write-back.
    ''' </summary>
    Private Sub F필드사용불가처리(ByVal bLock As Boolean)
        Me.tb카드수수료.ReadOnly = bLock

        Me.tb생일음력.ReadOnly = bLock
        Me.tb영문성명.ReadOnly = bLock
        Me.tb비고1.ReadOnly = bLock
        Me.tb비고2.ReadOnly = bLock

        Me.tb판매율.ReadOnly = bLock
        Me.tb공급률.ReadOnly = bLock
        Me.tb연목표액.ReadOnly = bLock
        Me.tb월목표액.ReadOnly = bLock
        Me.dt생일.Enabled = False
        Me.dt결혼.Enabled = False
        Me.ck거래표입력시전잔액호출.Enabled = False

    End Sub
    ''' <summary>
    ''' Keeps the lunar text in step with the solar date whenever the date changes, including when
    ''' the value is set in code.
    ''' </summary>
    Private Sub dt생일_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt생일.ValueChanged
        Me.tb생일음력.Text = SunToMoon(Me.dt생일.Value)
    End Sub

    ''' <summary>
    ''' Enter converts the typed lunar date to solar and sets the picker. If the date changes, this
    ''' fires `ValueChanged` and rewrites the lunar box in its converted form.
    ''' </summary>
    Private Sub tb생일음력_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb생일음력.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.dt생일.Value = CTOD(MoonToSun(Me.tb생일음력.Text))
        End If
    End Sub

    ''' <summary>
    ''' If either range box has text, both must parse to non-zero and start must not exceed end; for
    ''' example, start 500 with end 100 shows the message. Escape closes through `KeyDown` without
    ''' this check, and Closing then stores a range only when both values are positive.
    ''' </summary>
    Private Sub bt메인으로_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt메인으로.Click
        If (Me.tb전표번호범위시작.Text.Trim & Me.tb전표번호범위끝.Text.Trim).Length > 0 Then
            If drVAL(Me.tb전표번호범위시작.Text, True) > drVAL(Me.tb전표번호범위끝.Text, True) Or drVAL(Me.tb전표번호범위시작.Text, True) = 0 Or drVAL(Me.tb전표번호범위끝.Text, True) = 0 Then
                MsgBox("정확한 전표번호 범위를 지정해 주십시요") : Me.tb전표번호범위끝.Focus() : Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter refocuses the box that raised the event, matched by control name; `tb비고1`, `tb비고2` and
    ''' `tb연목표액` match no case and do nothing.
    ''' </summary>
    Private Sub tb월목표액_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
Handles tb카드수수료.KeyUp, tb생일음력.KeyUp, tb영문성명.KeyUp, tb비고1.KeyUp, tb판매율.KeyUp, tb공급률.KeyUp, tb연목표액.KeyUp, tb월목표액.KeyUp, tb비고2.KeyUp
        If e.KeyCode = Keys.Enter Then
            Select Case sender.Name.ToString
                Case "tb월목표액"
                    Me.tb월목표액.Focus()
                Case "tb공급률"
                    Me.tb공급률.Focus()
                Case "tb판매율"
                    Me.tb판매율.Focus()
                Case "tb생일음력"
                    Me.tb생일음력.Focus()
                Case "tb영문성명"
                    Me.tb영문성명.Focus()
                Case "tb카드수수료"
                    Me.tb카드수수료.Focus()
                Case "bt마침"
                    Me.bt메인으로.Focus()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Runs on every close path, including the button and Escape. Answering No in the e-mail prompt
    ''' cancels the close before anything is written.
    ''' </summary>
    Private Sub GuraeGet2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not fp이메일체크() Then
            e.Cancel = True
            Exit Sub
        End If
        If Not bFIRST Then
            Dim i As Int32
            Dim strROW As String
            With Me.dt레코드.Rows(0)
                ' The range is stored only when both ends are positive, and anything else clears
                ' it; the start-not-above-end rule is checked only in `bt메인으로_Click`.
                If drVAL(Me.tb전표번호범위시작.Text, True) > 0 And drVAL(Me.tb전표번호범위끝.Text, True) > 0 Then
                    .Item("spEXTEND") = drVAL(Me.tb전표번호범위시작.Text, True) & CATE.XECC & drVAL(Me.tb전표번호범위끝.Text, True)
                Else
                    .Item("spEXTEND") = ""
                End If
                .Item("spEXT2") = Me.tb저울바코드.Text
                .Item("suGUE3") = drVAL(Me.tb카드수수료.Text, True)
                ' `drLEFT` caps each text at the length the column accepts, such as 15 characters
                ' for the English name and 255 for notes.
                .Item("dtSTOK1") = drLEFT(Me.tb생일음력.Text, 10)
                .Item("seNAME") = drLEFT(Me.tb영문성명.Text, 15)
                .Item("beSTOK1") = drLEFT(Me.tb비고1.Text, 255)
                .Item("beSTOK2") = drLEFT(Me.tb비고2.Text, 255)
                .Item("suFYUL1") = drVAL(Me.tb판매율.Text, True)
                .Item("suFYUL2") = drVAL(Me.tb공급률.Text, True)
                .Item("suGUE1") = drVAL(Me.tb연목표액.Text, True)
                .Item("suGUE2") = drVAL(Me.tb월목표액.Text, True)
                .Item("dtGREE1") = DTOC4(Me.dt생일.Value, False)
                .Item("dtGREE2") = DTOC4(Me.dt결혼.Value, False)
                If Me.ck거래표입력시전잔액호출.Checked Then
                    .Item("nOPT1") = 0
                Else
                    .Item("nOPT1") = 1
                End If
                ' Encoding: "전체" ticked gives 0, the first combo item gives -1, and any other item
                ' gives its index.
                If Me.ck지점전체.Checked Then
                    .Item("coJIJUM") = 0
                ElseIf Me.cb지점.SelectedIndex = 0 Then
                    .Item("coJIJUM") = -1
                Else
                    .Item("coJIJUM") = Me.cb지점.SelectedIndex
                End If
                .Item("suGUE4") = Me.cb복수공급자선택.SelectedIndex
                .Item("coSAWON") = drVAL(SUBS(Me.cb사원고정.Text, 51, 10000000), True)
                If Me.cbVAT인쇄주소.SelectedIndex = 0 Then
                    .Item("spEXT1") = drLEFT(Me.tbVAT인쇄상호.Text, 50)
                Else
                    .Item("spEXT1") = drLEFT(Me.tbVAT인쇄상호.Text, 50).Trim & CATE.XECC & Me.cbVAT인쇄주소.SelectedIndex
                End If
                .Item("spOPER1") = drLEFT(Me.tb주문아이디.Text, 255)
                .Item("spOPER2") = drLEFT(Me.tb주문암호.Text, 255)
                ' With no selection, `nOnline` keeps its loaded value.
                If Me.cb온라인주문대대분류.SelectedIndex >= 0 Then
                    .Item("nOnline") = Me.mc_spEXTEND(Me.cb온라인주문대대분류.SelectedIndex)
                End If
                For i = 0 To Me.fpS.RowCount - 1
                    strROW = ""
                    ' `CATE.XECC` is removed from each cell so cell text cannot add split points.
                    ' Every field, the last included, is followed by a separator, and `F데이타셋팅`
                    ' reads only the first six parts.
                    strROW = strROW & STRT(Me.fpS.Cells(i, fp유.pos("직위", True, True)).Text, CATE.XECC, "") & CATE.XECC
                    strROW = strROW & STRT(Me.fpS.Cells(i, fp유.pos("성명", True, True)).Text, CATE.XECC, "") & CATE.XECC
                    strROW = strROW & STRT(Me.fpS.Cells(i, fp유.pos("전화번호", True, True)).Text, CATE.XECC, "") & CATE.XECC
                    strROW = strROW & STRT(Me.fpS.Cells(i, fp유.pos("휴대폰", True, True)).Text, CATE.XECC, "") & CATE.XECC
                    strROW = strROW & STRT(Me.fpS.Cells(i, fp유.pos("이메일주소", True, True)).Text, CATE.XECC, "") & CATE.XECC
                    strROW = strROW & STRT(Me.fpS.Cells(i, fp유.pos("비    고", True, True)).Text, CATE.XECC, "") & CATE.XECC
                    .Item("dt거래표입력용" & CStr(i + 1)) = strROW
                Next
                .Item("suGUE5") = drVAL(Me.tb마감일.Text, True)
            End With
        End If
    End Sub

    ''' <summary>
    ''' `KeyPreview`, set in Load, lets Escape close the form from any control.
    ''' </summary>
    Private Sub GuraeGet2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub ck지점전체_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck지점전체.CheckedChanged
        Me.cb지점.Enabled = Not Me.ck지점전체.Checked
    End Sub

#Region " 넷스케이프주소검사 "
    ''' <summary>
    ''' Always passes in view mode. Otherwise it removes spaces from every e-mail cell in place and
    ''' skips blank ones. It asks Yes/No for each address that fails `EmailAddressCheck`, and the
    ''' first No returns False.
    ''' </summary>
    Public Function fp이메일체크() As Boolean
        If pWORK = "보기" Then Return True
        Dim i As Int32
        Dim strE메일 As String
        For i = 0 To fpS.RowCount - 1
            Me.fpS.Cells(i, fp유.pos("이메일주소", True, True)).Text = STRT(Me.fpS.Cells(i, fp유.pos("이메일주소", True, True)).Text, " ", "")
            strE메일 = Me.fpS.Cells(i, fp유.pos("이메일주소", True, True)).Text
            If strE메일.Trim.Length <= 0 Then Continue For '입력되지않았으면 체크루틴스킵
            If EmailAddressCheck(strE메일, True) = False Then
                If MsgBox((i + 1) & "번째행에 오류가잇는 이메일입니다." & vbNewLine & _
                    "저장은 가능하나 이메일확인은안됩니다." & vbNewLine & _
                    "이대로 저장하시겟습니까?(예:저장진행/아니오:확인해주십시오)", MsgBoxStyle.YesNo, strE메일) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Warns right after a cell edit; the result is ignored here, and only Closing acts on it.
    ''' </summary>
    Private Sub fp_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOff
        fp이메일체크()
    End Sub
#End Region

    ''' <summary>
    ''' Entering any cell starts edit mode at once, so typing goes straight into the editor.
    ''' </summary>
    Private Sub fp_EnterCell_1(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Me.fp.EditMode = True
    End Sub


    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn

        ' Casts the editor to `GeneralEditor`, which holds while the columns use the default
        ' general cell type.
        Dim txt As FarPoint.Win.Spread.CellType.GeneralEditor = Me.fp.EditingControl
        txt.BackColor = Color.GreenYellow
        txt.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.End

        ' The e-mail column switches the IME to Latin input; every other column switches to
        ' Hangul.
        Select Case Me.fpS.ActiveColumnIndex
            Case Is = fp유.pos("이메일주소", True, True)
                Me.fp.ImeMode = Windows.Forms.ImeMode.Alpha
            Case Else
                Me.fp.ImeMode = Windows.Forms.ImeMode.Hangul
        End Select
    End Sub

    Private Sub fp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.TextChanged
    End Sub

    Private Sub fp_EditChange_1(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        mDataChanged = True
    End Sub

    ''' <summary>
    ''' Enter counts other partners with online ordering enabled (`nOnline` not 0) whose
    ''' left-trimmed `spOPER1` equals the typed ID, with apostrophes removed from it. Any match
    ''' shows the duplicate message; otherwise focus moves to the password box.
    ''' </summary>
    Private Sub tb주문아이디_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb주문아이디.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim cmd As OleDb.OleDbCommand
            Dim conn As New OleDb.OleDbConnection(ConnStr)
            conn.Open() : cmd = conn.CreateCommand()
            If XDB = "사무실" Then
                cmd.CommandText = "SELECT COUNT(*) FROM gbGURAE WHERE nOnline <> 0 AND coGURAE <> " & Me.c코드 & " AND ltrim(spOPER1) = ?"
            Else
                cmd.CommandText = "SELECT COUNT(*) FROM gbGURAE WHERE nOnline <> 0 AND coGURAE <> " & Me.c코드 & " AND ltrim(spOPER1) = ?"
            End If
            cmd.Parameters.AddWithValue("@spOPER1", STRT(Me.tb주문아이디.Text, "'", ""))
            If cmd.ExecuteScalar > 0 Then
                MsgBox("중복되는 ID가 존재합니다.", MsgBoxStyle.Critical, "중복")
            Else
                Me.tb주문암호.Focus()
            End If
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Loads the categories from `gbSAMPYO` rows whose `sbTABLE` is '온라인', with "미분류" first. Items
    ''' and `mc_spEXTEND` indexes stay aligned.
    ''' </summary>
    Private Sub F온라인대분류읽기()

        Dim DA As OleDb.OleDbDataAdapter
        Dim conn As New OleDb.OleDbConnection(ConnStr)
        Dim DT As DataTable

        Dim cmdT As String = "SELECT * FROM  gbSAMPYO WHERE sbTABLE = '온라인'"
        DA = New OleDb.OleDbDataAdapter(cmdT, conn) : DT = New DataTable : DA.Fill(DT)

        Me.cb온라인주문대대분류.Items.Clear()
        Dim Drw As DataRowView
        Me.cb온라인주문대대분류.Items.Add("미분류")
        Me.mc_spEXTEND.Add(0)
        For rt As Int32 = 0 To DT.DefaultView.Count - 1
            Drw = DT.DefaultView(rt)
            Me.cb온라인주문대대분류.Items.Add(NullToStr(Drw.Item("seBUSUN")))
            Me.mc_spEXTEND.Add(Drw.Item("spLINK"))
        Next
        ' `ArrayList.IndexOf` compares boxed values with `Equals`, so preselection needs a
        ' `spLINK` that boxes to an `Int32` equal to `m_nOnline`. With no match the combo stays
        ' unselected, and Closing keeps the old `nOnline`.
        Dim n As Int32 = Me.mc_spEXTEND.IndexOf(m_nOnline)
        If n > -1 Then
            Me.cb온라인주문대대분류.SelectedIndex = n
        End If
    End Sub

    Private Sub tb저울바코드_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb저울바코드.TextChanged
        ' Shows the barcode text's character count, formatted by `drSTR` with width 2.
        Me.lb저울바코드길이.Text = drSTR(Me.tb저울바코드.Text.Length, 2)
    End Sub

    ''' <summary>뱅크/예금주관리 처리</summary>
    Private Sub btn뱅크예금주관리_Click(sender As Object, e As EventArgs) Handles btn뱅크예금주관리.Click
        ' Opens the bank and account-holder dialog modally for this partner's code; nothing from
        ' it is written into `dt레코드` here.
        Dim frm = New J_guraeBank
        frm.guraeCode = Me.c코드

        frm.ShowDialog()

    End Sub
End Class
