Imports System.Data.OleDb

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies sheet rows into al복사읽기, one cloned array of cell values per row, writes a work-log
    ''' entry for each, enables the paste menu items, and then hands the same two flags to F삭제. The
    ''' copy is always taken before the deletion. With a지점고정 the rows scanned are 0 through the
    ''' active row. With bFORCESET every row is scanned. Otherwise only rows selected in column 0
    ''' are kept.
    ''' </summary>
    Private Sub F복사후삭제(Optional ByVal a지점고정 As Boolean = False, Optional ByVal bFORCESET As Boolean = False)
        Dim na As Object()
        Dim sPCODE As String
        Dim nRow As Integer
        Dim srow As Integer
        Dim erow As Integer
        Dim sMessage As String
        nRow = fpS.ActiveRow.Index
        ' Starts at -1 so that it stays -1 when nothing is selected; two selected rows leave it at
        ' 1.
        Dim count As Integer = -1
        For row As Integer = 0 To fpS.RowCount - 1
            If fpS.IsSelected(row, 0) Then count += 1
        Next
        ' In forced mode an empty selection is allowed; in the other modes it shows the sign and
        ' exits before any prompt.
        If bFORCESET = False Then
            If count = -1 Then util.SIGN(일반설정003, 2, 일반설정006, True, False, True) : Exit Sub

        End If


        ' The existing copy list is replaced by a new ArrayList below, so the user must agree to
        ' discard its entries first.
        If al복사읽기.Count > 0 Then
            If MsgBox("복사리스트[ " & al복사읽기.Count & " ]개 존재함 삭제후 추가 할까요?", MsgBoxStyle.YesNo, "복사확인") = MsgBoxResult.No Then Exit Sub

        End If

        If MsgBox(일반설정007, MsgBoxStyle.YesNo, 일반설정008) = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        srow = 0
        If a지점고정 Then
            count = nRow
            erow = nRow
        ElseIf bFORCESET Then
            count = fpS.RowCount - 1
            erow = fpS.RowCount - 1
        Else
            erow = fpS.RowCount - 1
        End If
        ' One buffer is reused for every row; the Clone at the Add gives each stored row its own
        ' array, so later rows do not overwrite earlier entries.
        ReDim na(fpS.ColumnCount - 1)
        kind복사읽기 = InWorkKind
        al복사읽기 = New ArrayList()
        For row As Integer = srow To erow

            ' Only rows whose TI_CHALNO value is greater than zero are copied; this check applies
            ' in all three modes.
            If fpS.Cells(row, f.pos(TI_CHALNO, True, True)).Value > 0 Then
                If a지점고정 = False AndAlso bFORCESET = False Then
                    If fpS.IsSelected(row, 0) = False Then Continue For
                End If

                ' The log prefix holds the text StrIF picks for each flag and the 1-based row
                ' number, so row index 2 appears as "3번째행". The loop below appends each non-empty
                ' cell value, trimmed and followed by "/".
                sMessage = "복사 " & StrIF(a지점고정, "전체", "") & " [" & StrIF(bFORCESET, "확정", "") & "] " & row + 1 & "번째행 : "
                sPCODE = fpS.Cells(row, f.pos(TI_PCODE, True, True)).Text
                For col As Integer = 0 To fpS.ColumnCount - 1
                    na(col) = fpS.Cells(row, col).Value
                    If na(col) IsNot Nothing Then
                        sMessage &= na(col).ToString().Trim & "/"
                    End If


                Next

                al복사읽기.Add(na.Clone)

                ' Each copied row is logged under TRANSDELETE with the current slip date and
                ' number and that row's TI_PCODE text.
                F작업로그기록(sMessage, TRANSDELETE, False, mDate, mJunNo, sPCODE)
            End If
        Next
        If al복사읽기.Count > 0 Then
            ctm화일쓰기.Enabled = True
            ctm복사쓰기앞.Enabled = True
            ctm복사쓰기앞.Text = al복사읽기.Count & "건 [뒤추가]"
            ctm복사쓰기뒤.Enabled = True
            ctm복사쓰기뒤.Text = al복사읽기.Count & "건 [삽입]"
            ' Return-processing paste stays disabled when InWorkKind is 7 or 8, which ASCAN
            ' reports as an index above -1.
            If util.ASCAN(New Integer() {7, 8}, InWorkKind) > -1 Then
                ctm복사쓰기반품처리.Enabled = False
            Else
                ctm복사쓰기반품처리.Enabled = True
                ctm복사쓰기반품처리.Text = al복사읽기.Count & "건 [반품처리]"
            End If
        End If

        Me.Cursor = Cursors.Arrow
        ' The cursor is reset before F삭제 runs, so any prompt it shows appears with a normal
        ' cursor.
        F삭제(a지점고정, bFORCESET, True, True, -1)
    End Sub

    ''' <summary>
    ''' Toggles the check and writes the flag and branch code both to the config store and to the
    ''' cfg fields, keeping the two in step. Turning it on stores mCust; turning it off stores 0 in
    ''' both.
    ''' </summary>
    Private Sub ctm지점고정_Click(sender As Object, e As EventArgs) Handles ctm지점고정.Click

        ctm지점고정.Checked = Not ctm지점고정.Checked

        If ctm지점고정.Checked Then
            util.cfg(최근지점고정, 1)
            cfg지점고정 = 1
            util.cfg(최근지점고정코드, mCust)
            cfg지점고정코드 = mCust
        Else
            util.cfg(최근지점고정, 0)
            cfg지점고정 = 0
            util.cfg(최근지점고정코드, 0)
            cfg지점고정코드 = 0
        End If
    End Sub

    Public Sub F라이트제한()
        ' These restrictions apply only in the "라이트" mode. 금액환경1 and 전체찾기 are forced to checked,
        ' and 전체찾기 is also locked.
        If MAINWORK = "라이트" Then
            ctm셋트판매.Enabled = False
            bt셋트판매.Enabled = False
            ctm수량2입력.Enabled = False
            ctm수량2입력.Checked = False
            ctm영업란고정.Enabled = False
            ctm영업란입력.Enabled = False
            ctm영업란입력.Checked = False
            ctm금액환경1.Enabled = True
            ctm금액환경1.Checked = True
            ctm금액환경2.Enabled = False
            ctm금액환경3.Enabled = True
            ctm금액환경4.Enabled = False
            ctm금액환경5.Enabled = False
            ctm금액환경6.Enabled = False
            ctm전체찾기.Checked = True
            ctm전체찾기.Enabled = False
            ctm공급자등록.Visible = False
            ctm지점고정.Enabled = False
            ctm거래처최근거래로입력.Enabled = False
        End If
    End Sub

    Private Sub bt상세설명_Click(sender As Object, e As EventArgs) Handles bt상세설명.Click
        F셀내용복구()
        Dim owin As QNAhelp = New QNAhelp()
        owin.url = UtilWebService.url_Help(584)
        owin.Show()
    End Sub

    ''' <summary>
    ''' Each flag is a one-shot request: it is cleared when its action runs, so every request is
    ''' handled once. F날짜이동 sets is가상시계날짜 when it rejects a date, so the calendar is redrawn on a later
    ''' tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If is상호확인완료 Then
            fp.EditMode = True

            is상호확인완료 = False
        End If
        If is상호포커스요청 Then
            is상호포커스요청 = False
            tb상호.Focus()
        End If
        If is가상시계날짜 Then
            is가상시계날짜 = False
            m폼달력.F달력표시(Me.dt날짜.Value, True, False)
        End If
    End Sub


    Private Sub 모달창카운트_FormClosed(sender As Object, e As EventArgs) Handles MyBase.FormClosed
        ' Lowers the shared modal-window count by one.
        config.x모달창카운트 -= 1
    End Sub

    ''' <summary>
    ''' Compares the first four entries of original with the three quantities and the amount, in
    ''' that order, and returns True at the first difference. For example, {1,2,3,100} against
    ''' 1,2,3,90 returns True at index 3. original must hold at least four entries.
    ''' </summary>
    Private Function F수량금액다름(ByVal original() As Decimal, ByVal b수량1 As Decimal, ByVal b수량2 As Decimal, ByVal b수량3 As Decimal, ByVal b금액 As Decimal) As Boolean
        Dim b As Decimal()

        Dim i As Integer
        Dim result As Boolean

        b = New Decimal() {b수량1, b수량2, b수량3, b금액}
        result = False

        For i = 0 To b.GetUpperBound(0)
            If original(i) <> b(i) Then
                Return True
            End If
        Next

        Return False
    End Function

    Private Sub ctm거래표출력조건창_Click(sender As Object, e As EventArgs) Handles ctm거래표출력조건창.Click

        ctm거래표출력조건창.Checked = Not ctm거래표출력조건창.Checked
        ' The check state is stored as "1" or "0" in both cfgCONWIN_GPR and the form config.
        cfgCONWIN_GPR = IntIF(ctm거래표출력조건창.Checked, "1", "0")
        util.cfg(FORMCONFIG_CONWIN_GPR, cfgCONWIN_GPR)
    End Sub

    Private Sub ct기타_Popup(sender As Object, e As EventArgs) Handles ct기타.Popup
        ' The label changes only when the stored value lies from 1 to a단가처리법.Length. A value of 2
        ' shows a단가처리법(1); out-of-range values leave the previous text.
        If util.cfg숫자(DONGKI_PRT, "단가처리법", "") >= Decimal.One AndAlso util.cfg숫자(DONGKI_PRT, "단가처리법", "") <= a단가처리법.Length Then
            ctm단가처리법.Text = "단가처리법: " & a단가처리법(CInt(util.cfg숫자(DONGKI_PRT, "단가처리법", "") - 1))
        End If
    End Sub


    Private Sub ToolStrip1_Click(sender As Object, e As EventArgs) Handles ToolStrip1.Click

        ' Works only in update mode with at least one row and a valid active row, then passes the
        ' active cell to F셀재편집.
        If mUpdate = True Then
            Dim i As Integer = fpS.ActiveRowIndex
            Dim j As Integer = fpS.ActiveColumnIndex

            If fpS.RowCount = 0 Or i < 0 Then Exit Sub
            F셀재편집(i, j)
        End If
    End Sub

    Private Sub bt다음달_Click(sender As Object, e As EventArgs) Handles bt다음달.Click

        ' All date buttons go through F날짜이동, which applies the start-year limit and the refresh.
        F날짜이동(dt날짜.Value.AddMonths(1))
    End Sub


    Private Sub bt전월_Click(sender As Object, e As EventArgs) Handles bt전월.Click
        F날짜이동(dt날짜.Value.AddMonths(-1))
    End Sub

    Private Sub bt오늘_Click(sender As Object, e As EventArgs) Handles bt오늘.Click
        F날짜이동(x가상시계)

    End Sub

    Private Sub bt어제_Click(sender As Object, e As EventArgs) Handles bt어제.Click

        ' F날짜이동 calls F셀내용복구 as well, so on this path it runs twice.
        F셀내용복구()
        F날짜이동(dt날짜.Value.AddDays(-1))
    End Sub


    Private Sub bt내일_Click(sender As Object, e As EventArgs) Handles bt내일.Click
        F날짜이동(dt날짜.Value.AddDays(1))

    End Sub

    ''' <summary>
    ''' Moves the sheet to aDate. Dates before svSTARTYEAR are refused: the refusal is logged, a
    ''' sign is shown, the picker resets to x가상시계, is가상시계날짜 is set for Timer2, and False is returned.
    ''' Otherwise the calendar position and the picker are updated and True is returned.
    ''' </summary>
    Private Function F날짜이동(ByVal aDate As Date) As Boolean
        Dim bSameDate As Boolean

        F셀내용복구()

        If aDate.Year < svSTARTYEAR Then
            F작업로그기록("년말설정이후 시작년도 경과!", WORKLOG_QNA_SW메세지_111, False, "", 0)
            util.SIGN(일반설정009, 2, 일반설정010, True, False, True)
            dt날짜.Value = x가상시계
            is가상시계날짜 = True
            Return False
        End If
        ' True when the formatted target date equals the current mDate; in that case dt날짜_ValueChanged is
        ' called directly below to reload the same date.
        bSameDate = BooIF(mDate = DTOC(aDate, False, 0), True, False)

        m폼달력.p현위치날짜 = aDate
        dt날짜.Value = aDate

        If bSameDate Then
            dt날짜_ValueChanged(New Object(), New EventArgs())
        End If
        ' Set on every accepted date.
        x거래표입력_날짜오류창표시 = True
        Return True
    End Function

    ''' <summary>
    ''' These labels and the button only restore the cell content.
    ''' </summary>
    Private Sub 셀내용복구_Click(sender As Object, e As EventArgs) Handles bt입력구분.Click, lb전화제목.Click, lb주소제목.Click, lb전잔액.Click, lb출고액.Click, lb부가세.Click, lb합계금.Click, lb입금액.Click, lb잔액.Click
        F셀내용복구()
    End Sub

    Private Sub ctm공거래표인쇄_Click(sender As Object, e As EventArgs) Handles ctm공거래표인쇄.Click
        ' Without an installed printer the print path is not entered at all.
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("설치된 프린터가 존재하지 않습니다", MsgBoxStyle.Critical, "프린터 확인")
            Return
        End If
        ' Form 4 is written to the print config before TGPR인쇄 runs.
        util.cfg(DONGKI_PRT & "양식", 4)
        OilUtil.TGPR인쇄(False, True)
    End Sub

    Private Sub ctm팩스요금_Click(sender As Object, e As EventArgs) Handles ctm팩스요금.Click
        MainUt.F팩스사용요금조회()
    End Sub

    ''' <summary>
    ''' Records a remote-print request as a new 하나로연동 row keyed by the current slip date and number.
    ''' Fill loads the whole table, which gives NewRow its schema. The command builder then
    ''' generates the INSERT used by Update for the added row. The adapter opens and closes the
    ''' connection itself.
    ''' </summary>
    Private Sub ctm원격프린트로인쇄_Click(sender As Object, e As EventArgs) Handles ctm원격프린트로인쇄.Click
        Dim lnv_conn As OleDbConnection = New OleDbConnection(ConnStr)
        Dim lnv_table As System.Data.DataTable = New System.Data.DataTable()

        Dim LinuxKey As String = mDate
        Dim LinuxMjdRec As Integer = mJunNo
        Dim lnv_da As OleDbDataAdapter
        Dim lnv_cb As OleDbCommandBuilder
        lnv_da = New OleDbDataAdapter("select * from 하나로연동 ", lnv_conn)
        lnv_cb = New OleDbCommandBuilder(lnv_da)
        lnv_table = New System.Data.DataTable()
        lnv_da.Fill(lnv_table)
        Dim lnv_rowad As System.Data.DataRow
        lnv_rowad = lnv_table.NewRow
        lnv_rowad("쇼핑몰키") = LinuxKey
        lnv_rowad("쇼핑몰번호") = LinuxMjdRec
        lnv_table.Rows.Add(lnv_rowad)
        lnv_da.Update(lnv_table)
        F인쇄완료표시(True)
        MsgBox("하나로연동 처리를 하였습니다", MsgBoxStyle.Information, "하나로연동!")
    End Sub


    Private Sub ctm운송장인쇄_Click(sender As Object, e As EventArgs) Handles ctm운송장인쇄.Click
        POSutil.F운송장실행(True)
    End Sub

    Private Sub ctm단위란양식변경_Click(sender As Object, e As EventArgs) Handles ctm단위란양식변경.Click
        Dim owin As frm양식변경 = New frm양식변경(32)
        Dim i As Integer
        ' Only on OK is the layout re-read into aofi and reapplied to every row, so a cancel
        ' leaves the sheet untouched.
        If owin.ShowDialog() = DialogResult.OK Then
            aofi = OilUtil.F단위컬럼양식읽기()
            For i = 0 To fpS.RowCount - 1
                OilUtil.F단위컬럼레코드(i)
            Next
        End If
        owin.Dispose()
    End Sub

    ''' <summary>
    ''' Edits the sender and receiver codes of the current slip. In update mode F날짜규칙점검 must accept the
    ''' slip date, and pending edits must save before the dialog opens. On OK one TIO_RES row, keyed
    ''' by date, serial and cust, is updated. The slip is then logged, protected and reloaded.
    ''' </summary>
    Private Sub ctm발수신변경_Click(sender As Object, e As EventArgs) Handles ctm발수신변경.Click
        Dim oConnection As OleDbConnection
        Dim oCommand As OleDbCommand

        If mUpdate = True Then
            If F날짜규칙점검(util.CTOD(mDate)) = False Then
                util.SIGN(일반설정011, 2, 일반설정012, True, False, True)
                Exit Sub
            End If
        End If

        ' A failed save returns the user to the row being edited and stops here, so the dialog
        ' never sees unsaved data.
        If SaveData(False, False) = False Then
            GoNextRow(True, True)
            Me.Cursor = Cursors.Arrow
            Return
        End If

        Dim owin As LanlaBex = New LanlaBex()
        owin.pkind = InWorkKind
        owin.p청구 = mCust
        owin.p발신 = n헤더거래처
        owin.p수신 = n헤더지점

        If owin.ShowDialog() = DialogResult.OK Then
            oConnection = New OleDbConnection(ConnStr)
            oConnection.Open()
            Try
            oCommand = oConnection.CreateCommand

            oCommand.CommandText = "UPDATE TIO_RES SET TIO_DLVR_NM = ? " & _
                   ", TIO_R_NAME = ?" & _
                   ", TIO_S_NAME = ?" & _
                   ", TIO_ORG_NM = ?" & _
                   ", TAX_SW = ?" & _
                   " WHERE TIO_TR_DATE = ?" & _
                   " AND tio_ser = ?" & _
                   " AND cust = ?"
            ' OleDb binds ? placeholders by position, not by name, so these AddWithValue calls
            ' must stay in the same order as the SET and WHERE columns.
            oCommand.Parameters.AddWithValue("@TIO_DLVR_NM", util.drLEFT(mDate, 2))
            oCommand.Parameters.AddWithValue("@TIO_R_NAME", owin.p청구)
            oCommand.Parameters.AddWithValue("@TIO_S_NAME", owin.p발신)
            oCommand.Parameters.AddWithValue("@TIO_ORG_NM", owin.p수신)
            oCommand.Parameters.AddWithValue("@TAX_SW", owin.pkind)
            oCommand.Parameters.AddWithValue("@TIO_TR_DATE", mDate)
            oCommand.Parameters.AddWithValue("@tio_ser", mJunNo)
            oCommand.Parameters.AddWithValue("@cust", mCust)

            oCommand.ExecuteNonQuery()

            F작업로그기록(oConnection, mDate & "일 " & mJunNo & "번 전표. 건교부 표지 설정", WORKLOG_건교부설정, False, "", 0)

            MISUCHECK("", mDate, Nothing)

            ' Edit mode is cleared before F전표보호. If protection fails, the connection is closed and
            ' the method returns without the reload below.
            mUpdate = False

            If F전표보호(oConnection, False) = False Then
                Me.Cursor = Cursors.Arrow
                Return
            End If

            Finally
                oConnection.Close()
            End Try

            ' When F전표열기(True, False) returns False, cb입력구분_SelectedIndexChanged runs as the fallback; F합계줄표시 runs in both
            ' cases.
            If F전표열기(True, False) = False Then
                cb입력구분_SelectedIndexChanged(New Object(), New EventArgs())
            End If

            F합계줄표시()
        End If
    End Sub

    Private Sub ctm제품라벨일괄_Click(sender As Object, e As EventArgs) Handles ctm제품라벨일괄.Click
        ' cfgFWORK 9 opens the label dialog for the whole slip range (-1); any other value goes to
        ' F바코드라벨발행.
        If cfgFWORK = 9 Then
            aomy(-1)
        Else
            F바코드라벨발행()
        End If
    End Sub

    Private Sub aomy(Optional ByVal a전표범위 As Integer = -1)


        Dim owin As WONJANG_BLIND = New WONJANG_BLIND()

        owin.dt1.Value = dt날짜.Value
        owin.mDate = mDate
        owin.mJunNo = mJunNo
        owin.p전표범위 = a전표범위

        ' Only kinds 21, 14 and 3 have an account entry (indexes 1, 2 and 0); for any other kind
        ' the method returns without showing the dialog.
        Select Case InWorkKind
            Case 21
                owin.cb계정.SelectedIndex = 1
            Case 14
                owin.cb계정.SelectedIndex = 2
            Case 3
                owin.cb계정.SelectedIndex = 0
            Case Else
                Exit Sub
        End Select

        owin.ShowDialog()
    End Sub

    Private Sub ctm초기설정복원_Click(sender As Object, e As EventArgs) Handles ctm초기설정복원.Click

        ' Clears the stored font name and reapplies the spread font from config. It then clears
        ' aoct when the stored style number is 0, or aocv otherwise, and calls F폼크기복원.
        If MsgBox(일반설정065, MsgBoxStyle.YesNo, 일반설정066) = MsgBoxResult.Yes Then
            util.cfg(FORMCONFIG_gt폰트명, "")
            util.fpSpread폰트(fp, fpS, FORMCONFIG_gt폰트명, FORMCONFIG_gt폰트크기)

            If util.cfg숫자(FORMCONFIG_폰트스타일, FORMCONFIG_폰트스타일, "") = 0 Then
                util.cfg(aoct, "")
            Else
                util.cfg(aocv, "")
            End If
            F폼크기복원()
        End If
    End Sub


    Private Sub fp_KeyDown(sender As Object, e As KeyEventArgs) Handles fp.KeyDown
        Dim row As Integer = fpS.ActiveRowIndex
        Dim col As Integer = fpS.ActiveColumnIndex
    End Sub

    Private Sub bt과거품목검색이력_Click(sender As Object, e As EventArgs) Handles bt과거품목검색이력.Click
        ' 최근검색목록만들기 runs before the menu is shown at offset (18, 0) from the button.
        최근검색목록만들기()
        ct최근품목검색열.Show(bt과거품목검색이력, New Point(18, 0))
    End Sub

    Private Sub ctm최근검색_Click(sender As Object, e As EventArgs) Handles ctm최근검색1.Click, ctm최근검색2.Click, ctm최근검색3.Click, ctm최근검색4.Click, ctm최근검색5.Click, ctm최근검색6.Click, ctm최근검색7.Click, ctm최근검색8.Click, ctm최근검색9.Click, ctm최근검색10.Click
        Dim row As Integer = fpS.ActiveRow.Index
        ' Each history item's Tag is read as a row number. A positive number re-runs that search
        ' through F최근검색재실행. Otherwise the item text, taken by SUBS from position 8 on, is written into
        ' the active row's TI_DESC cell, and bt품목_Click is called after aodh is cleared.
        Dim nRow As Integer = CInt(drVAL(sender.Tag, True))

        If nRow > 0 Then
            F최근검색재실행(nRow)
        Else
            aodh = False
            fpS.Cells(row, f.pos(TI_DESC, True, True)).Text = SUBS(sender.Text, 8, 10000000)
            bt품목_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Leaves a five-element a최근검색인자 holding the row number as text in slot 0 and empty strings in the
    ''' rest, then calls bt품목_Click, which reads a최근검색인자, with a placeholder sender.
    ''' </summary>
    Private Sub F최근검색재실행(ByVal nRow As Integer)

        a최근검색인자 = New String(4) {}
        a최근검색인자(0) = nRow
        a최근검색인자(1) = ""
        a최근검색인자(2) = ""
        a최근검색인자(3) = ""
        a최근검색인자(4) = ""
        bt품목_Click(New Object(), New EventArgs())
    End Sub

End Class
