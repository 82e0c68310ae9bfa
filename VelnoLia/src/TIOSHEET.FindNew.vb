Imports System.Data.OleDb

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the four partner labels from one 거래처 row, using the caller's open connection and
    ''' leaving it open. A zero mCust means no partner is chosen: the labels are blanked and the
    ''' price grade is set to -1 before returning early.
    ''' </summary>
    Private Sub F거래처라벨표시(ByVal conn As OleDbConnection)
        Dim cmd As OleDbDataAdapter
        Dim svcust As String
        svcust = ""
        If mCust = 0 Then
            lb전화.Text = ""
            lb주소.Text = ""
            lb거래처비고.Text = ""
            lb최근거래.Text = ""
            mCust단가등급 = -1
            Exit Sub
        End If

        Dim dt As DataTable
        Dim getCust변수 As Integer
        ' For the work kinds in this array, or kind 19 when cfgFJUNINP10 is 2, the row looked up
        ' is mJi rather than mCust. The same id is later passed to LASTDATE, so both lookups use
        ' the same partner. Or evaluates both sides every time.
        If util.ASCAN(New Integer() {20, 22, 23, 26}, Me.InWorkKind) > -1 Or _
            (config.cfgFJUNINP10 = 2 And Me.InWorkKind = 19) Then
            getCust변수 = mJi
        Else
            getCust변수 = mCust
        End If
        ' The id is concatenated into the SQL text as an integer. Only the first returned row is
        ' used. Of the C columns fetched, only C짝수5 and C홀수5 are read here.
        cmd = New OleDbDataAdapter("select now요율,전화,전화2,도시,지역,주소,주소2,FAX,비고,최근거래액,최근거래날," & _
                                   "C짝수5,C홀수5,C짝수4,C홀수4,C짝수3,C홀수3,C짝수2,C홀수2,C짝수1,C홀수1 " & _
                                   "from 거래처 where no=" & getCust변수, conn)
        dt = New DataTable
        cmd.Fill(dt)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                ' If no row comes back, the grade keeps whatever value it held before this call,
                ' and the unit-column check at the end uses that value.
                mCust단가등급 = Convert.ToInt32(util.NullToNum(.Item("now요율")))
                ' lb전화 is built in order: the two phone numbers, then city, then region, then a
                ' line break. After that come the fax, the optional supply rate, the address and
                ' the optional branch address.
                lb전화.Text = util.TRIM(util.NullToStr(.Item("전화"))) & util.TRIM("  " & util.NullToStr(.Item("전화2")))
                lb전화.Text &= util.StrIF(util.EMPTY(util.NullToStr(.Item("도시"))), "", util.TRIM(" " & util.NullToStr(.Item("도시"))))
                lb전화.Text &= util.StrIF(util.EMPTY(util.NullToStr(.Item("지역"))), "", util.TRIM(Chr(32) & .Item("지역"))) & vbCrLf
                ' When the numeric FAX value is 0, the trimmed raw FAX text is appended. Otherwise
                ' a new line with "F: " and the number formatted by the mask is appended.
                lb전화.Text &= util.StrIF(util.NullToNum(.Item("FAX")) = 0,
                                util.TRIM(util.NullToStr(.Item("FAX"))), vbCrLf & "F: " & util.LTRIM(util.TRA(util.NullToNum(.Item("FAX")), "@@@,###,###,###")))
                ' For special trade 55, the two rates are kept in form fields p거래처공급률 and p거래처판매율,
                ' where other code can read them. The supply rate is shown multiplied by 100, so
                ' 0.125 appears as 12.5%.
                If MainUt.F특수업종(55) Then
                    p거래처공급률 = util.NullToNum(.Item("C짝수5"))
                    p거래처판매율 = util.NullToNum(.Item("C홀수5"))
                    lb전화.Text &= util.TRIM(vbLf & "공급율: " & util.TRA(p거래처공급률 * 100, "@@@.@")) & "%"
                End If
                lb전화.Text &= util.StrIF(util.EMPTY(util.NullToStr(.Item("주소"))), "", util.TRIM(vbCrLf & util.NullToStr(.Item("주소"))))
                ' For special trade 24, when a branch mSa is set, that branch's address is added
                ' under its configured caption.
                If MainUt.F특수업종(24) Then
                    If mSa > 0 Then
                        lb전화.Text &= vbCrLf & String.Concat(config.SaName("사업장1") & ": ") _
                            & DBUtil.SaReadFast(conn, "주소", mSa, True)
                    End If
                End If
                ' City and 비고 are appended to lb주소 only when 주소 is non-empty, so a partner without
                ' 주소 shows just 주소2.
                lb주소.Text = util.TRIM(util.NullToStr(.Item("주소2"))) & " " & util.TRIM(util.NullToStr(.Item("주소")))
                lb주소.Text &= util.StrIF(util.EMPTY(util.NullToStr(.Item("주소"))), "", util.TRIM(vbCrLf & util.NullToStr(.Item("도시"))))
                lb주소.Text &= util.StrIF(util.EMPTY(util.NullToStr(.Item("주소"))), "", util.TRIM(vbCrLf & util.NullToStr(.Item("비고"))))
                lb거래처비고.Text = util.STRT(util.STRT(util.TRIM(util.NullToStr(.Item("비고"))), "(", ")"), "<", ">")
                ' If nothing is left after the STRT passes, the label falls back to the text
                ' "거래처".
                If lb거래처비고.Text.Trim.Length = 0 Then
                    lb거래처비고.Text = "거래처"
                End If
                ' The "매입" prefix is used only when the stored last amount is 0 and xJIGWON is P2
                ' or P3.
                If util.NullToNum(.Item("최근거래액")) = 0 And (config.xJIGWON = "P2" Or config.xJIGWON = "P3") Then
                    svcust = "매입"
                End If
                ' When the menu item is checked, the latest trade is looked up live through
                ' LASTDATE for the current date and slip number. Otherwise the stored 최근거래액 and
                ' 최근거래날 columns are shown.
                If ctm최근거래일.Checked Then
                    lb최근거래.Text = svcust & MainUt.LASTDATE(conn, getCust변수, mDate, mJunNo) &
                                     util.TRIM(util.NullToStr(.Item("도시"))) &
                                     util.TRIM(" " & util.NullToStr(.Item("지역")))
                Else
                    lb최근거래.Text = svcust & util.TRIM(util.NullToStr(.Item("최근거래액"))) & util.TRIM("  " & util.NullToStr(.Item("최근거래날")))
                End If
                ' Applied after all parts are appended, so every piece of each label passes
                ' through it exactly once.
                lb전화.Text = util.Label_Amp_And(lb전화.Text)
                lb주소.Text = util.Label_Amp_And(lb주소.Text)
                lb거래처비고.Text = util.Label_Amp_And(lb거래처비고.Text)
            End With
        End If
        ' Work kinds 7 and 8, and any grade of 0 or less, skip loading the unit-column layout.
        If mCust단가등급 > 0 And Not (InWorkKind = 7 Or InWorkKind = 8) Then
            m단위컬럼양식 = OilUtil.F단위컬럼양식읽기()
        End If
    End Sub


    ''' <summary>
    ''' Settles unsaved edits, builds a SQL condition for the search dialog and shows it. It then
    ''' opens the chosen slip, starts a new one, or does nothing on cancel. The connection opened
    ''' here is handed to the dialog, so it must stay open until the dialog returns.
    ''' </summary>
    Private Sub bt찾기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt찾기.Click
        If mUpdate Then
            ' The prompt appears only when setting cfgFEE130 reads 1. Yes keeps mUpdate True so
            ' the save below runs, No drops the edits, and Cancel returns to the grid and stops
            ' the search.
            If util.cfg숫자(cfgFEE130, "2", "") = 1 Then 'Tio전표읽어올때저장관련메세지
                Select Case MsgBox("전표가 변경되었습니다." & vbCrLf & "전표를 저장하고 입력을 끝내시겠습니까?",
                                   MsgBoxStyle.YesNoCancel, "확인")
                    Case MsgBoxResult.Yes : '예(Y)
                    Case MsgBoxResult.No
                        mUpdate = False
                    Case Else
                        GoNextRow(True, True)
                        Exit Sub
                End Select
            End If
        End If
        ' With the prompt turned off, pending edits are saved without asking. A failed save
        ' cancels the search.
        If mUpdate = True Then
            If F전표저장() = False Then
                Exit Sub
            End If
        End If
        Dim conn As New OleDbConnection(config.ConnStr)
        conn.Open()
        If F전표확인(conn, True) = False Then
            conn.Close()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        Dim ilI As New Tio전표찾기
        '지점고정
        Dim x지점고정 As Integer
        ' The branch conditions are tried in order and the first match wins. An assigned code must
        ' be found at an ASCAN position above 0. A x지점고정 between 1 and the last OUTARR index
        ' filters by 지점=mCust and 지점2. A value of -1 asks for any branch, and 전체찾기 removes the
        ' filter.
        If MainUt.VIP유료(False) AndAlso ctm지점고정.Checked Then
            x지점고정 = 1
        Else
            x지점고정 = 0
        End If
        If x지점고정 = 1 AndAlso util.ASCAN(config.OUTARR2, config.cfg지점고정코드) > 0 Then
            ilI.psql계정조건 = " and 지점=" & config.cfg지점고정코드 & " "
        ElseIf MainUt.VIP유료(False) AndAlso config.x지점고정 > 0 AndAlso config.x지점고정 <= config.OUTARR.Length - 1 Then
            ilI.psql계정조건 = " and 지점=" & mCust & " and 지점2=" & config.x지점고정 & "  "
        ElseIf MainUt.VIP유료(False) AndAlso config.x지점고정 = -1 Then
            ilI.psql계정조건 = " and 지점>0 "
        ElseIf ctm전체찾기.Checked Then
            '---------- 전체찾기
            ilI.psql계정조건 = ""
        Else
            ' Work kinds in the first list filter on 작업구분 directly. The other cases filter on 종류
            ' codes, the 12A amounts or 제품. A kind not listed leaves psql계정조건 as the dialog
            ' already had it.
            Select Case InWorkKind
                Case 1, 2, 7, 8, 13, 14, 17, 20, 21,
                     9, 10, 18, 19, 24, 25, 26, 32
                    ilI.psql계정조건 = " and 작업구분=" & CStr(Me.InWorkKind) & " "
                Case 3, 5, 11 '영업활동비
                    ilI.psql계정조건 = " and 종류='611008' "
                Case 4, 6, 12 '수금
                    ilI.psql계정조건 = " and (차변12A>0 or 대변12A>0) "
                Case 16, 98 '일반계정대체전표
                    ilI.psql계정조건 = " and (종류='611004' or 종류='611013' or 종류='611016' or 종류='611017') "
                    '611016카드 매출은 세금계산서 같이 계산된다.
                Case 15, 99 '외상매출금
                    ilI.psql계정조건 = " and 거래처 is not null and (종류='611009' or 종류='611003' or 종류='611016') "
                    '611016카드 매출은 세금계산서 같이 계산된다.
                Case 22, 28 '기본전표
                    ilI.psql계정조건 = " and 종류='611100' "
                Case 23, 31 '사원급여, 동물병원
                    ilI.psql계정조건 = " and 제품='000000000000e' "
            End Select
        End If
        '사원고정
        If config.x사원고정 <> 0 And util.cfg숫자(cfgSp사원고정, "1", "") = 0 Then
            If ilI.psql계정조건 = "" Then
                ilI.psql계정조건 = " and 사원=" & config.x사원고정
            Else
                ilI.psql계정조건 &= " and 사원=" & config.x사원고정
            End If
        End If
        ' The dialog starts from the current date, number, kind and branch. On return, its mJunNo
        ' and mDate hold the selection.
        ilI.mDate = mDate
        ilI.mJunNo = mJunNo
        ilI.mKind = InWorkKind
        ilI.mSa = mSa
        ilI.ParamConn = conn
        ilI.MinimizeBox = False
        ilI.ShowDialog()
        ' A returned number of -1 requests a new slip. The connection is closed first because
        ' F신규전표준비 opens its own.
        If ilI.mJunNo = -1 Then
            ilI.Dispose()
            conn.Close()
            Call F신규전표준비(True)
        ElseIf ilI.DialogResult = Windows.Forms.DialogResult.OK Then
            ' If moving to the chosen date fails, a new slip is started with the date check left
            ' on, and the search ends.
            If F날짜변경(util.CTOD(ilI.mDate)) = False Then
                ilI.Dispose()
                conn.Close()
                Call F신규전표준비(False)
                F화면정리()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' The number is set and mUpdate is cleared before protection and loading, so the
            ' loaded slip is not treated as an unsaved edit.
            UpDownNO.Value = ilI.mJunNo
            ilI.Dispose()
            mUpdate = False
            If Not F전표보호(conn, False) Then
                conn.Close()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            conn.Close()
            ' If the slip cannot be read, F전표없음 handles the empty result.
            If F전표읽기(True) = False Then
                F전표없음(New Object, New EventArgs)
            End If
        Else
            ilI.Dispose()
            conn.Close()
        End If
        ' Reached after a load or a cancelled dialog, so the screen is tidied and the cursor reset
        ' on both paths.
        F화면정리()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cell contents are restored before the new slip is prepared. True is passed to skip the date
    ''' check.
    ''' </summary>
    Private Sub bt신규_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt신규.Click
        Call F셀내용복구()
        Me.Cursor = Cursors.WaitCursor
        F신규전표준비(True)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Gatekeeps a new slip before allocating its number. The steps are: settle unsaved edits,
    ''' check the entry kind's right, check branch and fixed-staff limits, and make sure the year's
    ''' IL table exists. It then unlocks input and moves to the partner field.
    ''' </summary>
    Private Sub F신규전표준비(Optional ByVal skipDateCheck As Boolean = False)
        ' If the current date does not allow saving, the user is warned and the edits are dropped,
        ' so no save prompt follows.
        If mUpdate Then
            If F저장가능(util.CTOD(mDate)) = False Then
                util.SIGN(cfgFEE148, 2, cfgFEE149, True)
                mUpdate = False
            End If
        End If
        If mUpdate = True Then 'Tio전표신규입력관련질문
            If util.cfg숫자(cfgFEE135, "1", "") = 1 Then
                Select Case MsgBox("전표가 변경되었습니다." & vbCrLf & "전표를 저장하고 신규입력 하시겠습니까?",
                                   MsgBoxStyle.YesNoCancel, "확인")
                    Case MsgBoxResult.Yes : '예(Y)
                    Case MsgBoxResult.No
                        mUpdate = False
                    Case Else
                        GoNextRow(True, True)
                        Exit Sub
                End Select
            End If
        End If
        ' SaveData(False) runs even when nothing changed. A False result returns focus to the grid
        ' and stops here.
        If Not SaveData(False) Then
            GoNextRow(True, True)
            Exit Sub
        End If
        '기단 사용자권한 관리
        '-------------------------------------------
        Dim x권한카운트번호 As Integer
        Dim nConn As OleDbConnection
        Dim inJunNo As Integer
        ' The right to check comes from the combo text's position in aComKind원본, plus one. Results
        ' up to 20 check "매출매입" with that same number. Result 21 checks "공장이체" right 16, and 22 or
        ' 23 check "일차처리" right 3. A denial resets the combo to initWork - 1.
        x권한카운트번호 = util.StrASCAN(ILUTIL.aComKind원본, Me.cb입력구분.Text)
        Select Case x권한카운트번호 + 1
            Case Is <= 20 '***********전표 입력
                If Not config.ChkPass("매출매입", (x권한카운트번호 + 1), "") Then
                    util.SIGN(cfgFEE229, 2, Me.cb입력구분.Text)
                    cb입력구분.SelectedIndex = initWork - 1
                    Exit Sub
                End If
            Case 21
                If Not config.ChkPass("공장이체", 16, "") Then
                    util.SIGN(cfgFEE229, 2, Me.cb입력구분.Text)
                    cb입력구분.SelectedIndex = initWork - 1
                    Exit Sub
                End If
            Case 22, 23 '- 일차감정전표 , '일차정산전표
                If Not config.ChkPass("일차처리", 3, "") Then
                    util.SIGN(cfgFEE229, 2, Me.cb입력구분.Text)
                    cb입력구분.SelectedIndex = initWork - 1
                    Exit Sub
                End If
        End Select
        '-------------------------------------------
        nConn = New OleDbConnection(config.ConnStr)
        nConn.Open()
        If F전표확인(nConn, True) = False Then
            nConn.Close()
            Exit Sub
        End If
        ' Unless svFJIJOM is 1, kinds found in a지점관련전표 are refused.
        If config.svFJIJOM <> 1 And util.ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 Then
            '본점으로 지정된 경우는 제외  FJIJOM:1
            '지점전표 차단
            nConn.Close()
            MsgBox("지점 사용자는 지점 관련 전표를 입력 할 수 없습니다." & vbCrLf &
                     "본점 관련 전표만 사용 가능합니다. ")
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        ' Unless svFJEJO is 1, the kinds matched in this list are refused.
        If config.svFJEJO <> 1 And util.ASCAN(New Integer() {15, 16, 20}, InWorkKind) > -1 Then
            '고정 사원만 전표입력: cfgFJEJO:1
            '차단
            nConn.Close()
            MsgBox("고정사원 전용전표 사용자는 " & vbCrLf &
                     "일반매출,외상매출, 사원급여 전표 입력이 제한되어 있습니다." & vbCrLf &
                     "고정사원 전용전표 만 사용 가능합니다.")
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        ' The first two characters of mDate give the year. When that year is one past x가상시계's
        ' year, the next year's IL table is created before the existence check.
        If util.nYYYY(util.drLEFT(mDate, 2)) = config.x가상시계.Year + 1 Then
            DBUtil.Make새해IL(nConn)
        End If
        ' The table checked is "IL" plus those two characters. A missing table ends the attempt
        ' with a message.
        If Not DBUtil.BeTable전체배열("IL" & util.drLEFT(mDate, 2)) Then
            nConn.Close()
            MsgBox("IL파일이 없습니다. " & mDate, MsgBoxStyle.Critical, "IL파일 없음" & util.drLEFT(mDate, 2))
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        inJunNo = F신규번호(nConn, mDate)
        ' A -1 from F신규번호 marks a forced end and closes the form.
        If inJunNo = -1 Then nConn.Close() : m강제종료 = True : Me.Cursor = Cursors.Arrow : Me.Close() : Exit Sub
        mJunNo = inJunNo
        ' A number above 99999 is clamped to 99999, and that slip is loaded instead of starting a
        ' new one.
        If mJunNo > 99999 AndAlso 99999 < mJunNo Then
            MsgBox("신규 번호가 존재하지 않습니다.")
            nConn.Close() : mJunNo = 99999
            UpDownNO.Value = mJunNo : Me.Cursor = Cursors.Arrow
            F전표읽기(True)
            Exit Sub
        End If
        UpDownNO.Value = mJunNo
        If config.XDB = "TTTT" Then
            If Not F전표보호(nConn, False) Then nConn.Close() : Me.Cursor = Cursors.Arrow : Exit Sub
        End If
        ' An allocated number of exactly 99999 likewise loads that slip rather than opening input.
        If inJunNo = 99999 Then
            nConn.Close() : Me.Cursor = Cursors.Arrow
            F전표읽기(True) : Exit Sub
        End If
        ' Input is unlocked before the temporary entry and the move to the partner field. The undo
        ' list is reset so undo cannot reach the previous slip.
        Call F입력잠금(False)
        m편집중 = False
        Call F임시입력(nConn, False) '임시입력
        Call F상호칸으로(nConn, skipDateCheck)
        m되돌리기목록 = New ArrayList
        bt되돌리기.Visible = False
        nConn.Close()
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
        End If
    End Sub


    ''' <summary>
    ''' With True, the entry buttons and text boxes are disabled, the grid's context menu is
    ''' removed, and every cell from row 0, column 0 to the last row and column is locked. False
    ''' re-enables only bt기타 and the context menu. The other controls and the cell locks are not
    ''' changed here.
    ''' </summary>
    Private Sub F입력잠금(ByVal 잠금 As Boolean)
        m입력잠금 = 잠금
        If m입력잠금 Then
            bt과거품목검색이력.Enabled = False
            bt품목.Enabled = False
            bt주문찾기.Enabled = False
            bt비고1.Enabled = False
            bt비고2.Enabled = False
            tb비고1.Enabled = False
            tb비고2.Enabled = False
            tb송장.Enabled = False
            bt조회.Enabled = False
            bt기타.Enabled = False
            bt할인.Enabled = False
            bt부가세.Enabled = False
            bt입출금.Enabled = False
            bt삭제.Enabled = False
            bt저장.Enabled = False
            bt셋트판매.Enabled = False
            fp.ContextMenu = Nothing '2011.04
            fpS.Cells(0, 0, fpS.RowCount - 1, fpS.ColumnCount - 1).Locked = True
        Else
            bt기타.Enabled = True
            fp.ContextMenu = ct리스트 '2011.04
        End If
    End Sub

End Class
