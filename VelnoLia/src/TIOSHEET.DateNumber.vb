Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only while UpDownNO is put back to mJunNo on Cancel, so UpDownNO_ValueChanged ignores the ValueChanged
    ''' raised by that reset.
    ''' </summary>
    Private is전표번호복원중 As Boolean '전표번호
    ''' <summary>
    ''' Set true each time dt날짜_ValueChanged replaces the chosen date with config.x가상시계.
    ''' </summary>
    Private is가상시계날짜 As Boolean '입력일자

    ''' <summary>
    ''' Steps run in order and later ones can overwrite earlier ones, so the labels set for slip
    ''' types 7 and 8 win over the common ones set first.
    ''' </summary>
    Private Sub F입력구분라벨설정()
        Dim 설정문자열 As String
        Dim 항목() As String
        fpS.Columns.Get(f.pos(31078, True, True)).Label = config.SaName(31086)
        fpS.Columns.Get(f.pos(31120, True, True)).Label = systemOK(27232)
        If config.cfgFWORK = 38 Then
            aofi = systemOK(21780)
            fpS.Columns.Get(f.pos(36306, True, True)).Label = systemOK(36314)
            fpS.Columns.Get(f.pos(39333, True, True)).Label = systemOK(39343)
            fpS.Columns.Get(f.pos(39353, True, True)).Label = systemOK(39361)
        Else
            If config.cfgFJUNINP5 = 5 Then '일본식포인트입력일때.
                fpS.Columns.Get(f.pos(31641, True, True)).Label = systemOK(39371)
                fpS.Columns.Get(f.pos(31666, True, True)).HorizontalAlignment = CellHorizontalAlignment.Right
                '오른쪽 정렬
            Else
                fpS.Columns(f.pos(31774, True, True)).Visible = False
                '견적서 단가 숨김
            End If
        End If
        ' These two columns follow the two predicates each time F입력구분라벨설정 runs, so a change of slip
        ' type can show or hide them.
        fpS.Columns(f.pos(31816, True, True)).Visible = is입출고창고용거래()
        fpS.Columns(f.pos(31874, True, True)).Visible = is로트관리()

        ' `And` does not short-circuit, so MainUt.F특수업종(5) is always called. Example: a setting of
        ' 1, InWorkKind 3 and F특수업종 true gives True; InWorkKind 2 gives False whatever the rest.
        is사원수수료입력 = config.cfg사원수수료입력 >= 1 And util.ASCAN(New Integer() {1, 3, 19, 22}, InWorkKind) > -1 And MainUt.F특수업종(5)
        If is사원수수료입력 Then
            fpS.Columns.Get(f.pos(32542, True, True)).Label = systemOK(32550)
            fpS.Columns(f.pos(32574, True, True)).HorizontalAlignment = CellHorizontalAlignment.Right   '오른쪽 정렬 
            fpS.Columns(f.pos(32586, True, True)).Visible = True '수수료양식.
        Else
            ' Example: cfgFJUNINP17 of 2 hides the column, and 3 or more shows it.
            fpS.Columns(f.pos(32614, True, True)).Visible = (config.cfgFJUNINP17 >= 3) '견적인 경우는 수수료양식.
        End If
        ' Slip types 17, 18, 19 and 26 get one label; every other type gets the other.
        Select Case InWorkKind
            Case 17, 18, 19, 26
                fpS.Columns.Get(f.pos(32642, True, True)).Label = systemOK(32652)
            Case Else
                fpS.Columns.Get(f.pos(32662, True, True)).Label = systemOK(32672)
        End Select
        ' Types 7 and 8 relabel three columns and hide two. A third column is shown for type 8, or
        ' for type 7 when the config number is 1, and hidden otherwise.
        If InWorkKind = 7 Or InWorkKind = 8 Then
            aofi = systemOK(32686)
            fpS.Columns.Get(f.pos(32722, True, True)).Label = systemOK(32730)
            fpS.Columns.Get(f.pos(32754, True, True)).Label = systemOK(32762)
            fpS.Columns.Get(f.pos(32784, True, True)).Label = systemOK(32792)
            fpS.Columns.Get(f.pos(32822, True, True)).Visible = False
            fpS.Columns.Get(f.pos(33118, True, True)).Visible = False
            If InWorkKind = 8 Or util.cfg숫자(30086, 30100, "") = 1 Then
                fpS.Columns.Get(f.pos(33248, True, True)).Visible = True
            Else
                fpS.Columns.Get(f.pos(33288, True, True)).Visible = False
            End If
        Else
            설정문자열 = util.cfgRead(33316, "", "").TrimEnd
            If 설정문자열 <> "" Then
                항목 = util.drSPLIT(설정문자열, 33344, 5, 1000)
                ' An item is applied only if it is non-blank after Trim. For example, a second
                ' item made of spaces keeps that column's current label.
                If 항목(0).Trim.Length > 0 Then fpS.Columns.Get(f.pos(33350, True, True)).Label = 항목(0)
                If 항목(1).Trim.Length > 0 Then fpS.Columns.Get(f.pos(33372, True, True)).Label = 항목(1)
                If 항목(2).Trim.Length > 0 Then fpS.Columns.Get(f.pos(33394, True, True)).Label = 항목(2)
                If 항목(3).Trim.Length > 0 Then fpS.Columns.Get(f.pos(33416, True, True)).Label = 항목(3)
                If 항목(4).Trim.Length > 0 Then fpS.Columns.Get(f.pos(33440, True, True)).Label = 항목(4)
            Else
                fpS.Columns.Get(f.pos(33464, True, True)).Label = systemOK(33542)
                fpS.Columns.Get(f.pos(33562, True, True)).Label = systemOK(33600)
                fpS.Columns.Get(f.pos(33620, True, True)).Label = aofi
            End If
            ' This branch always shows these three columns, whichever label source was used.
            fpS.Columns.Get(f.pos(33666, True, True)).Visible = True
            fpS.Columns.Get(f.pos(33686, True, True)).Visible = True
            fpS.Columns.Get(f.pos(33706, True, True)).Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The active cell is restored first. The date is then reset to config.x가상시계, which raises
    ''' ValueChanged and runs dt날짜_ValueChanged if the value actually changes.
    ''' </summary>
    Private Sub bt거래일자_Click(sender As System.Object, e As System.EventArgs) Handles bt거래일자.Click
        F셀내용복구()
        dt날짜.Value = config.x가상시계
    End Sub

    Private Sub dt날짜_GotFocus(sender As System.Object, e As System.EventArgs) Handles dt날짜.GotFocus
        F셀내용복구()
    End Sub

    Private Sub dt날짜_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dt날짜.KeyDown
        ' Enter runs the same F신규전표준비(False) call that dt날짜_ValueChanged makes after loading a date.
        If e.KeyCode = Keys.Enter Then F신규전표준비(False)
    End Sub

    Private Sub Fp달력_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Fp달력.SizeChanged
        '달력의사이즈가 변경되었을때 달력폰트크기 재조정.
        If m폼달력 Is Nothing Then Exit Sub
        m폼달력.F달력SizeChanged()
    End Sub

    ''' <summary>
    ''' The clicked cell's date is checked with F날짜규칙점검. If rejected, the calendar is redrawn at the
    ''' picker's current date. If accepted, the calendar's date event flag is set and the date goes
    ''' to F날짜이동.
    ''' </summary>
    Private Sub Fp달력_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp달력.CellClick
        Dim 선택날짜 As Date
        Dim 열 As Integer
        Dim 행 As Integer
        F셀내용복구()
        행 = e.Row
        열 = e.Column
        선택날짜 = util.CTOD(m폼달력.a날짜(행, 열))
        If F날짜규칙점검(선택날짜) = False Then
            m폼달력.F달력표시(dt날짜.Value, True, False)
        Else
            m폼달력.is날짜이벤트금지 = True
            F날짜이동(선택날짜)
        End If
    End Sub

    Private Sub dt날짜_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dt날짜.ValueChanged
        If is날짜설정중 = True Then Exit Sub '두번들어오는것을 방지.
        is날짜설정중 = True
        ' When F날짜규칙점검 rejects the date of the slip being shown, a notice appears and the edits are
        ' dropped rather than saved.
        If mUpdate = True AndAlso F날짜규칙점검(util.CTOD(mDate)) = False Then
            util.SIGN(31190, 2, "", True, False, True)
            mUpdate = False
        End If

        ' The prompt appears only when the config number is 1. Yes falls through to the save, No
        ' discards the edits, and Cancel restores the date from mDate while is날짜설정중 is still true, so
        ' the nested ValueChanged returns at once.
        If mUpdate = True AndAlso util.cfg숫자(31459, 31485, "") = 1 Then
            Select Case MsgBox(systemOK(31491), MsgBoxStyle.YesNoCancel, "")
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No
                    mUpdate = False
                Case Else
                    MainUt.F작업로그기록(31537, 31614, False, "", 0, "")
                    dt날짜.Value = util.CTOD(util.YEAR4(mDate))
                    m폼달력.F달력표시(dt날짜.Value, False, False)
                    GoNextRow(True, True)
                    is날짜설정중 = False '여러번 들어오는것을 방지.
                    Exit Sub
            End Select
        End If
        ' Edits are saved before another date is loaded. If SaveData fails, the else branch
        ' returns the picker to mDate.
        If SaveData(False, False) Then
            ' Example: with svDAY_OVER of 30, a date 31 days after config.x가상시계, or one in a year
            ' before svSTARTYEAR, is logged, signed and replaced by x가상시계.
            If dt날짜.Value.Date > config.x가상시계.AddDays(config.svDAY_OVER) Or dt날짜.Value.Year < config.svSTARTYEAR Then
                MainUt.F작업로그기록(31624, 31701, False, "", 0, "")
                util.SIGN(31760, 2, "", True, False, True)
                dt날짜.Value = config.x가상시계
                is가상시계날짜 = True
            End If
            Dim cn2 As New OleDbConnection(config.ConnStr)
            cn2.Open()
            ' Only a year exactly one past the clock year runs Make새해IL. Any later year still has
            ' its table checked, under a name built from 31819 and the first two characters of
            ' util.DTOC's text. If that table is missing, a message is shown and the date reverts
            ' to the clock.
            If dt날짜.Value.Year > config.x가상시계.Year Then
                If dt날짜.Value.Year = config.x가상시계.Year + 1 Then DBUtil.Make새해IL(cn2)
                If DBUtil.BeTable전체배열(31819 & util.drLEFT(util.DTOC(dt날짜.Value, False, 0), 2)) = False Then
                    MainUt.F작업로그기록(31845, 31921, False, "", 0, "")
                    MsgBox(systemOK(31678) & util.DTOC4(dt날짜.Value, False) & systemOK(31927), MsgBoxStyle.Critical, systemOK(31983) & util.drLEFT(util.DTOC(dt날짜.Value, False, 0), 2))
                    dt날짜.Value = config.x가상시계
                    is가상시계날짜 = True
                End If
            End If
            ' If aoib fails, the date falls back to the clock, and the calendar redraw and F신규전표준비
            ' still run with that date.
            If aoib(cn2, True) = False Then
                dt날짜.Value = config.x가상시계
                is가상시계날짜 = True
            End If
            cn2.Close()
            m폼달력.F달력표시(dt날짜.Value, False, False)
            ' mDate is written only after every check, so it holds the date actually shown.
            mDate = util.DTOC(dt날짜.Value, False, 0)
            F신규전표준비(False)
        Else
            MainUt.F작업로그기록(32001, 32070, False, "", 0, "")
            dt날짜.Value = util.CTOD(util.YEAR4(mDate))
            m폼달력.F달력표시(dt날짜.Value, False, False)
            GoNextRow(True, True)
        End If
        is날짜설정중 = False '여러번 들어오는것을 방지.
    End Sub

    ''' <summary>
    ''' Copies the active row's product code, quantity, box, total and unit price cells into row
    ''' F논리행둘째줄(행) at other columns, then redisplays with GF_DISP. Every focus and change handler on
    ''' this form calls it first.
    ''' </summary>
    Public Sub F셀내용복구()
        Dim 수량 As Decimal
        Dim 합계금액 As Decimal
        Dim 상품코드 As Integer
        Dim 단가 As Decimal
        Dim 구성박스 As Decimal
        Dim 행 As Integer = fpS.ActiveRowIndex
        Dim 열 As Integer = fpS.ActiveColumnIndex
        ' The active row and column are read before these guards. A form that is not yet loaded,
        ' or an empty sheet, returns without touching any cell.
        If isFormLoad = False Then Exit Sub '로드되지 않았으면.
        If fpS.RowCount = 0 Then Exit Sub
        상품코드 = CInt(fpS.Cells(행, f.pos(32125, True, True)).Value)
        수량 = fpS.Cells(행, f.pos(32137, True, True)).Value
        구성박스 = fpS.Cells(행, f.pos(32151, True, True)).Value
        합계금액 = fpS.Cells(행, f.pos(32167, True, True)).Value
        단가 = fpS.Cells(행, f.pos(32181, True, True)).Value
        ' For a product code of 0 or less, quantity and box are not copied, but total and unit
        ' price always are.
        If 상품코드 > 0 Then
            fpS.Cells(F논리행둘째줄(행), f.pos(32199, True, True)).Text = 수량
            fpS.Cells(F논리행둘째줄(행), f.pos(32213, True, True)).Text = 구성박스
        End If
        fpS.Cells(F논리행둘째줄(행), f.pos(32227, True, True)).Text = 합계금액
        fpS.Cells(F논리행둘째줄(행), f.pos(32241, True, True)).Text = 단가
        GF_DISP(행, True, True)
    End Sub

    Private Sub UpDownNO_GotFocus(sender As System.Object, e As System.EventArgs) Handles UpDownNO.GotFocus
        F셀내용복구() '셀내용복귀.
    End Sub

    ''' <summary>
    ''' Same order as dt날짜_ValueChanged: guard, F날짜규칙점검 check, optional prompt, then save. After a successful save,
    ''' mJunNo takes the new number and F빈전표초기화 loads it on a fresh connection.
    ''' </summary>
    Private Sub UpDownNO_ValueChanged(sender As System.Object, e As System.EventArgs) Handles UpDownNO.ValueChanged
        If is전표번호복원중 = True Then Exit Sub '두번들어오는것을 방지.
        If mUpdate = True AndAlso F날짜규칙점검(util.CTOD(mDate)) = False Then
            util.SIGN(32295, 2, "", True, False, True)
            mUpdate = False
        End If

        If mUpdate = True AndAlso util.cfg숫자(32450, 32473, "") = 1 Then
            Select Case MsgBox(systemOK(32479), MsgBoxStyle.YesNoCancel, "")
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No
                    mUpdate = False
                Case Else
                    is전표번호복원중 = True '여러번 들어오는것을 방지.
                    UpDownNO.Value = mJunNo
                    UpDownNO.Text = mJunNo
                    GoNextRow(True, True)
                    is전표번호복원중 = False
                    Exit Sub
            End Select
        End If
        ' The lookup button and the three entry boxes are hidden before the save, and this handler
        ' does not show them again.
        bt상호.Enabled = False '상호조회버튼
        tb상호.Visible = False '상호입력 텍스트박스
        tb사원.Visible = False '사원입력 텍스트박스
        tb지판.Visible = False '지판입력 텍스트박스
        If SaveData(False, False) Then
            mJunNo = UpDownNO.Value
            Dim cn2 As New OleDbConnection(config.ConnStr)
            cn2.Open()
            F빈전표초기화(cn2, False)
            cn2.Close()
            UpDownNO.Focus()
        Else
            ' On a failed save, the number goes back to mJunNo and GoNextRow runs.
            is전표번호복원중 = True '여러번 들어오는것을 방지.
            UpDownNO.Value = mJunNo
            UpDownNO.Text = mJunNo
            GoNextRow(True, True)
            is전표번호복원중 = False
        End If
    End Sub

    Private Sub UpDownNO_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles UpDownNO.KeyUp
        ' Example: 0 or 100000 calls F신규전표준비(True). At 99999 a message is shown, and Enter (key value
        ' 13) then still passes to bt불러오기_Click.
        If UpDownNO.Value < 1 Or UpDownNO.Value > 99999 Then
            F신규전표준비(True)
        Else
            If UpDownNO.Value >= 99999 Then
                MsgBox(systemOK(32560))
            End If
            If (UpDownNO.Value >= 1 Or UpDownNO.Value <= 99999) AndAlso e.KeyValue = Keys.Enter AndAlso (UpDownNO.Value >= 1 Or UpDownNO.Value <= 99999) Then
                bt불러오기_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cb입력구분_GotFocus(sender As System.Object, e As System.EventArgs) Handles cb입력구분.GotFocus
        F셀내용복구()
    End Sub

    Private Sub cb입력구분_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb입력구분.SelectedIndexChanged
        Dim 전표분류 As Integer
        Dim 콤보텍스트 As String
        Dim 원본콤보인덱스 As Integer
        F셀내용복구() '셀내용복귀.
        If aode = False Then Exit Sub
        원본콤보인덱스 = util.ASCAN(ILUTIL.aInWorkKind, InWorkKind)
        콤보텍스트 = ILUTIL.aComKind원본(원본콤보인덱스)
        전표분류 = util.StrASCAN(ILUTIL.aComKind제품별콤보, 콤보텍스트)
        ' 전표분류 is the combo index of the previous slip type. It is found by looking up InWorkKind
        ' in aInWorkKind, taking the same index in aComKind원본, then finding that text in
        ' aComKind제품별콤보. Cancel or a failed save puts the combo back to this index.
        aode = True
        Cursor = Cursors.WaitCursor
        ' The save and the F빈전표초기화 reload both run before aogs reads the new combo text into
        ' InWorkKind.
        If isFormLoad Then
            If mUpdate = True AndAlso F날짜규칙점검(util.CTOD(mDate)) = False Then
                util.SIGN(32682, 2, "", True, False, True)
                mUpdate = False
            End If

            If mUpdate = True AndAlso util.cfg숫자(32837, 32860, "") = 1 Then
                Select Case MsgBox(systemOK(32866), MsgBoxStyle.YesNoCancel, "")
                    Case MsgBoxResult.Yes
                    Case MsgBoxResult.No
                        mUpdate = False
                    Case Else
                        aode = False '여러번 들어오는것을 방지.
                        cb입력구분.SelectedIndex = 전표분류
                        GoNextRow(True, True)
                        Cursor = Cursors.Arrow
                        aode = True
                        Exit Sub
                End Select
            End If
            If SaveData(False, False) = False Then
                aode = False '여러번 들어오는것을 방지.
                cb입력구분.SelectedIndex = 전표분류
                GoNextRow(True, True)
                Cursor = Cursors.Arrow
                aode = True
                Exit Sub
            End If
            Dim cn2 As New OleDbConnection(config.ConnStr)
            cn2.Open()
            F빈전표초기화(cn2, False)
            cn2.Close()
        End If
        ' When aogs refuses the type, the combo and the type are put back here, and
        ' aode stays false so F신규전표준비(False) is skipped. F신규전표준비(False) runs whenever aode is true.
        If aogs() = False Then
            aode = False '여러번 들어오는것을 방지.
            cb입력구분.SelectedIndex = 전표분류
            InWork = ILUTIL.aInWork(원본콤보인덱스)
            InWorkKind = ILUTIL.aInWorkKind(원본콤보인덱스)
            F창제목(False)
        End If
        If aode Then
            F신규전표준비(False)
        Else
            aode = True
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Finds the combo text in ILUTIL.aComKind원본 and takes InWork and InWorkKind from the same
    ''' index of the parallel arrays. InWorkKind is therefore already changed before either refusal
    ''' below returns False.
    ''' </summary>
    Private Function aogs() As Boolean
        '입력구분 변경시 변수및 폼설정
        Dim i As Integer
        '콤보박스에 쓰여진 원본의 위치를확인
        i = util.StrASCAN(ILUTIL.aComKind원본, cb입력구분.Text)
        InWork = ILUTIL.aInWork(i)
        InWorkKind = ILUTIL.aInWorkKind(i)

        F창제목(False)
        ' The empty Then branch lets the type through when svFJIJOM is 1 or the ASCAN result is
        ' below 0. Only otherwise is the message shown.
        If config.svFJIJOM = 1 Or util.ASCAN(ILUTIL.a지점관련전표, InWorkKind) < 0 Then
        Else
            MsgBox(systemOK(32900))
            aogs = False
            Exit Function
        End If
        ' Types 15, 16 and 20 are refused unless svFJEJO is 1.
        If config.svFJEJO <> 1 And util.ASCAN(New Integer() {15, 16, 20}, InWorkKind) > -1 Then
            MsgBox(systemOK(32994))
            aogs = False
            Exit Function
        End If
        F입력구분색상()
        aogs = True
    End Function

    ''' <summary>
    ''' Reads MainUt.xKindColor(InWorkKind). Element 0 is the back colour of both buttons, 1 is
    ''' their fore colour, and 2 is the fore colour of the three total labels.
    ''' </summary>
    Private Sub F입력구분색상()
        '폼색변경
        bt입력구분.BackColor = MainUt.xKindColor(InWorkKind)(0)
        bt거래일자.BackColor = bt입력구분.BackColor()
        lb출고액값.ForeColor = MainUt.xKindColor(InWorkKind)(2)
        lb합계금액값.ForeColor = MainUt.xKindColor(InWorkKind)(2)
        lb총수량합계.ForeColor = MainUt.xKindColor(InWorkKind)(2)
        bt입력구분.ForeColor = MainUt.xKindColor(InWorkKind)(1)
        bt거래일자.ForeColor = MainUt.xKindColor(InWorkKind)(1)
    End Sub

End Class
