Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row that was active when editing started; the GUBUN cursor check in fp_EditModeOn reads the
    ''' YBon cell of this row.
    ''' </summary>
    Dim m편집시작행 As Int32
    ''' <summary>
    ''' mIme입새 to mIme규격 hold the last IME mode used in the IPSAE1/IPSAE2, GUBUN, ITEM and SPEC columns.
    ''' fp_EditModeOff stores a mode only when the matching cfgFHAN setting is 3, and fp_EditModeOn
    ''' applies it again.
    ''' </summary>
    Private mIme입새 As System.Windows.Forms.ImeMode
    Private mIme구분 As System.Windows.Forms.ImeMode
    Private mIme품목 As System.Windows.Forms.ImeMode
    Private mIme규격 As System.Windows.Forms.ImeMode


    ''' <summary>
    ''' Enter acts on the active column and runs that column's lookup or recalculation routine. If
    ''' cfgFARROW_MOV is 1, the Up and Down arrows do the same. Before that, the handler returns
    ''' early for a one-shot suppression request, for IME process keys, and while the save button is
    ''' disabled.
    ''' </summary>
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Dim mCheck As Boolean
        Dim mRow As Int32, mCol As Int32
        mRow = fpS.ActiveRowIndex
        mCol = fpS.ActiveColumnIndex
        ' The request is cleared as it is used, so it swallows exactly one key-up.
        If config.x스프레드_키_무력화요청 Then
            config.x스프레드_키_무력화요청 = False
            Exit Sub
        End If

        If e.KeyCode = Keys.LControlKey Then
        End If

        ' IME composition sends ProcessKey. Leaving edit mode here keeps those keystrokes from
        ' triggering column actions.
        If e.KeyCode = Keys.ProcessKey Then
            fp.EditMode = False
            Exit Sub
        End If
        If bt저장.Enabled = False Then Exit Sub

        ' Example: with cfgFARROW_MOV = 1, key code 38 gives mCheck = True and is handled like
        ' Return. With any other setting, only Return gets through.
        mCheck = (config.cfgFARROW_MOV = 1) And (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down)
        If e.KeyCode = Keys.Return Or mCheck = True Then
            Dim mCurCol As Int32
            mCurCol = fpS.ActiveColumnIndex


            ' Work kinds 7 and 8 always call bt품목_Click here. Otherwise, if spec search is checked, the
            ' cursor jumps to the SPEC cell of the same row. If not, bt품목_Click runs only when the row's
            ' ITEMCODE cell is unlocked.
            If mCurCol = f.pos(INSA, True, True) Then
                If InWorkKind = 7 Or InWorkKind = 8 Then
                    aodh = False
                    bt품목_Click(sender, e)
                    fp.EditMode = True
                Else
                    If ctm규격검색.Checked = True Then
                        F셀편집이동(fpS.ActiveRowIndex, f.pos(SPEC, True, True))
                    Else
                        If fpS.Cells(fpS.ActiveRowIndex, f.pos(ITEMCODE, True, True)).Locked = False Then
                            aodh = False
                            If aods = False Then
                                bt품목_Click(sender, e)
                            End If
                            aods = False
                            fp.EditMode = True
                        End If
                    End If
                End If

            ElseIf mCurCol = f.pos(GESAN, True, True) Then
                If InWorkKind = 7 Or InWorkKind = 8 Then
                    F바코드입력처리()
                ElseIf fpS.Cells(fpS.ActiveRowIndex, f.pos(MIDUNG, True, True)).Locked = False Then
                    aodh = False
                    bt품목_Click(sender, e)
                    fp.EditMode = True
                End If

            ElseIf mCurCol = f.pos(MONEY, True, True) Then
                MONEY셀엔터()
            ElseIf mCurCol = f.pos(JINE, True, True) Then
                JINE셀엔터()
            ElseIf mCurCol = f.pos(NABG, True, True) Then
                NABG셀엔터()
            ElseIf mCurCol = f.pos(VANDIS, True, True) Then
                VANDIS셀엔터()
            ElseIf mCurCol = f.pos(SUNIQ, True, True) Then
                SUNIQ셀엔터()
            ElseIf mCurCol = f.pos(DCGUM, True, True) Then
                DCGUM셀엔터()
            ElseIf mCurCol = f.pos(VAT, True, True) Then
                VAT셀엔터()
            ElseIf mCurCol = f.pos(SANRAY, True, True) Then
                SANRAY셀엔터()
            ElseIf mCurCol = f.pos(SACONNO, True, True) Then
                SACONNO셀엔터()
            ElseIf mCurCol = f.pos(SAINNO, True, True) Then
                SAINNO셀엔터()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Each edit session starts with a GreenYellow editor and a fixed cursor position. The IME mode
    ''' is then chosen per column group: a setting of 2 gives Alpha, 3 gives the mode remembered for
    ''' that group, and any other value gives Hangul. Example: if cfgFHAN_ON3 is 3 and GUBUN was
    ''' last left in Alpha, GUBUN reopens in Alpha.
    ''' </summary>
    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        Dim d As FarPoint.Win.Spread.CellType.GeneralEditor
        Dim mCol As Int32

        m편집시작행 = fpS.ActiveRowIndex

        d = fp.EditingControl
        CType(d, FarPoint.Win.SuperEditBase).BackColor = Color.GreenYellow
        d.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)

        mCol = fpS.ActiveColumnIndex

        If mCol = f.pos(IPSAE1, True, True) OrElse mCol = f.pos(IPSAE2, True, True) Then
            Select Case config.cfgFHAN_ON2
                Case 2 : fp.ImeMode = Windows.Forms.ImeMode.Alpha
                Case 3 : fp.ImeMode = mIme입새
                Case Else : fp.ImeMode = Windows.Forms.ImeMode.Hangul
            End Select

        ElseIf mCol = f.pos(GUBUN, True, True) Then
            Select Case config.cfgFHAN_ON3
                Case 2 : fp.ImeMode = Windows.Forms.ImeMode.Alpha
                Case 3 : fp.ImeMode = mIme구분
                Case Else : fp.ImeMode = Windows.Forms.ImeMode.Hangul
            End Select

            ' The cursor position set above is overridden only when the PANEL17 setting is 1 and
            ' the YBon cell of the editing row has non-blank text.
            If util.cfg숫자(PANEL17, "", "") = 1 Then
                If fpS.Cells(m편집시작행, f.pos(YBon, True, True)).Text.Trim.Length > 0 Then
                    d.EditModeCursorPosition = CType(2, FarPoint.Win.EditModeCursorPosition)
                End If
            End If

        ElseIf mCol = f.pos(ITEM, True, True) Then
            ' ITEM and SPEC are both governed by cfgFHAN_ON1, but each keeps its own remembered
            ' mode.
            Select Case config.cfgFHAN_ON1
                Case 2 : fp.ImeMode = Windows.Forms.ImeMode.Alpha
                Case 3 : fp.ImeMode = mIme품목
                Case Else : fp.ImeMode = Windows.Forms.ImeMode.Hangul
            End Select

        ElseIf mCol = f.pos(SPEC, True, True) Then
            Select Case config.cfgFHAN_ON1
                Case 2 : fp.ImeMode = Windows.Forms.ImeMode.Alpha
                Case 3 : fp.ImeMode = mIme규격
                Case Else : fp.ImeMode = Windows.Forms.ImeMode.Hangul
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Saves the current IME mode only for column groups whose setting is 3, so fp_EditModeOn can
    ''' restore it next time. F줄폭조정(True) then runs for every column.
    ''' </summary>
    Private Sub fp_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOff
        Dim mCol As Int32
        mCol = fpS.ActiveColumnIndex
        If (mCol = f.pos(IPSAE1, True, True)) OrElse (mCol = f.pos(IPSAE2, True, True)) Then
            If config.cfgFHAN_ON2 = 3 Then mIme입새 = fp.ImeMode
        ElseIf mCol = f.pos(GUBUN, True, True) Then
            If config.cfgFHAN_ON3 = 3 Then mIme구분 = fp.ImeMode
        ElseIf mCol = f.pos(ITEM, True, True) Then
            If config.cfgFHAN_ON1 = 3 Then mIme품목 = fp.ImeMode
        ElseIf mCol = f.pos(SPEC, True, True) Then
            If config.cfgFHAN_ON1 = 3 Then mIme규격 = fp.ImeMode
        End If
        F줄폭조정(True)
    End Sub

    ''' <summary>
    ''' When the spread loses focus, the active cell goes through the same per-column leave
    ''' processing that LeaveCell uses.
    ''' </summary>
    Private Sub fp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.Leave
        Dim mRow As Int32, mCol As Int32, mJun As Integer
        mRow = fpS.ActiveRowIndex
        mCol = fpS.ActiveColumnIndex
        ' A negative row index means there is no active row, so nothing is processed.
        If mRow < 0 Then Exit Sub
        mJun = fpS.Cells(mRow, f.pos(JUNNO, True, True)).Value
        ProcessCellLeave(mRow, mCol)
    End Sub

    ''' <summary>
    ''' Each column's routine runs only if the cell it checks is unlocked. GESAN checks the MIDUNG
    ''' cell, MAEOUT checks MAUP, and SAINNO also requires is사원수수료입력. Every other column redraws the row
    ''' through GF_DISP.
    ''' </summary>
    Private Sub ProcessCellLeave(ByVal row As Int32, ByVal col As Int32)
        ' Select Case runs only the first matching case, so if two names resolve to the same
        ' column, the earlier case wins.
        Select Case col
            Case f.pos(GESAN, True, True)

                If fpS.Cells(row, f.pos(MIDUNG, True, True)).Locked = False Then
                    Call GESAN셀이탈()
                End If
            Case f.pos(JINE, True, True)
                If fpS.Cells(row, f.pos(JINE, True, True)).Locked = False Then F행금액계산()
            Case f.pos(SANRAY, True, True)
                If fpS.Cells(row, f.pos(SANRAY, True, True)).Locked = False Then SANRAY셀이탈()
            Case f.pos(MAEOUT, True, True)
                If fpS.Cells(row, f.pos(MAUP, True, True)).Locked = False Then MAEOUT셀이탈()
            Case f.pos(VAT, True, True)
                If fpS.Cells(row, f.pos(VAT, True, True)).Locked = False Then VAT셀이탈()
            Case f.pos(NABG, True, True)
                If fpS.Cells(row, f.pos(NABG, True, True)).Locked = False Then NABG셀이탈()
            Case f.pos(SAINNO, True, True)
                If is사원수수료입력 = True And fpS.Cells(row, f.pos(SAINNO, True, True)).Locked = False Then SAINNO셀이탈()
            Case Else : GF_DISP(row, True, True)
        End Select
    End Sub

    ''' <summary>
    ''' e.Column is the column being left, not the active column, so the routine matches the cell
    ''' the user just finished with. The row still comes from the active row.
    ''' </summary>
    Private Sub fp_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        Dim mRow As Int32, mCol As Int32, mJun As Integer
        mRow = fpS.ActiveRowIndex
        mCol = fpS.ActiveColumnIndex
        If mRow < 0 Then Exit Sub
        mJun = fpS.Cells(mRow, f.pos(JUNNO, True, True)).Value

        ProcessCellLeave(mRow, e.Column)
    End Sub

    ''' <summary>
    ''' Sets the active cell, calls F줄폭조정 with True and then False, and reopens edit mode so typing
    ''' can continue in the new cell.
    ''' </summary>
    Private Sub F셀편집이동(ByVal row As Int32, ByVal col As Int32)
        fpS.SetActiveCell(row, col)

        F줄폭조정(True)
        F줄폭조정(False)
        fp.EditMode = True

        If (InWorkKind = 15 Or InWorkKind = 10 Or InWorkKind = 7 Or InWorkKind = 8) And col = f.pos(IPSAE2, True, True) Then
            is상호확인완료 = True
        End If

    End Sub

    ''' <summary>
    ''' A column width change re-runs GoNextRow(True, True).
    ''' </summary>
    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        GoNextRow(True, True)
    End Sub


    ''' <summary>
    ''' A1 comes from the clicked item's name through SUBS and drVAL. Values 1 to 7 check the
    ''' matching item; any other value leaves all seven unchecked, but it is still saved below.
    ''' </summary>
    Private Sub ctm금액환경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm금액환경1.Click, ctm금액환경2.Click, ctm금액환경3.Click, ctm금액환경4.Click, ctm금액환경5.Click, ctm금액환경6.Click, ctm금액환경7.Click
        Dim A1 As Int32
        Dim mErr As Exception
        A1 = drVAL(SUBS(sender.Name, 2, 1), True)
        ctm금액환경1.Checked = False
        ctm금액환경2.Checked = False
        ctm금액환경3.Checked = False
        ctm금액환경4.Checked = False
        ctm금액환경5.Checked = False
        ctm금액환경6.Checked = False
        ctm금액환경7.Checked = False

        Select Case A1
            Case 1 : ctm금액환경1.Checked = True
            Case 2 : ctm금액환경2.Checked = True
            Case 3 : ctm금액환경3.Checked = True
            Case 4 : ctm금액환경4.Checked = True
            Case 5 : ctm금액환경5.Checked = True
            Case 6 : ctm금액환경6.Checked = True
            Case 7 : ctm금액환경7.Checked = True
        End Select

        ' If writing the change log fails, the error is swallowed and the new price mode is still
        ' saved and applied.
        Try
            Using Cn As New OleDb.OleDbConnection(config.ConnStr)
                Cn.Open()
                F작업로그기록(Cn, mDate & "-" & mJunNo, CStr("금액환경변경=>" & sender.Name), False, "", 0, mId)
            End Using
        Catch mErr
        End Try

        ' The mode is stored both in PANEL12 and in config.cfgFJUN_GUM. The sheet is then relocked
        ' from the JINE column and redrawn, so cell locks follow the new mode.
        cfg(PANEL12, A1)
        config.cfgFJUN_GUM = A1
        Call Lock쉬트(-1, -1, f.pos(JINE, True, True))
        Call GoNextRow(True, True)

    End Sub

    ''' <summary>
    ''' Same pattern as the price menu, with values 0 to 2 stored in PANEL6 and cfgFJUNINP18, and a
    ''' relock from the BIGO column.
    ''' </summary>
    Private Sub ctm비고환경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm비고환경0.Click, ctm비고환경1.Click, ctm비고환경2.Click
        Dim mNo As Int32

        mNo = drVAL(SUBS(sender.Name, 2, 1), True)

        ctm비고환경0.Checked = False
        ctm비고환경1.Checked = False
        ctm비고환경2.Checked = False

        Select Case mNo
            Case 0 : ctm비고환경0.Checked = True
            Case 1 : ctm비고환경1.Checked = True
            Case 2 : ctm비고환경2.Checked = True
        End Select

        cfg(PANEL6, mNo)
        config.cfgFJUNINP18 = mNo

        Call Lock쉬트(-1, -1, f.pos(BIGO, True, True))
        Call GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' The representative and per-line items are mutually exclusive. PANEL8 gets 2 for
    ''' representative, 3 for per-line, and 1 when neither is checked. Example: clicking
    ''' representative while it is checked unchecks it, both items are then off, and the stored
    ''' value becomes 1.
    ''' </summary>
    Private Sub ctm영업란대표입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm영업란대표입력.Click
        ctm영업란대표입력.Checked = Not ctm영업란대표입력.Checked
        If ctm영업란대표입력.Checked = True Then
            cfg(PANEL8, 2)
            config.cfgFJUNINP17 = 2
            ctm영업란라인별입력.Checked = False
        End If
        If ctm영업란대표입력.Checked = False And ctm영업란라인별입력.Checked = False Then
            cfg(PANEL8, 1)
            config.cfgFJUNINP17 = 1
        End If
        Dim mTF As Boolean
        ' The SACODE column is shown only for per-line entry (3 or above) or when employee
        ' commission entry is 1 or above.
        mTF = (config.cfgFJUNINP17 >= 3) Or (config.cfg사원수수료입력 >= 1)
        fpS.Columns(f.pos(SACODE, True, True)).Visible = mTF
        SIGN(PANEL9, 2, "", True, False, True)
        Call GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' Mirror of the representative handler: checking per-line stores 3 and unchecks
    ''' representative, and unchecking it with representative off falls back to 1.
    ''' </summary>
    Private Sub ctm영업란라인별입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm영업란라인별입력.Click
        ctm영업란라인별입력.Checked = Not ctm영업란라인별입력.Checked
        If ctm영업란라인별입력.Checked = True Then
            cfg(PANEL8, 3)
            config.cfgFJUNINP17 = 3
            ctm영업란대표입력.Checked = False
        End If
        If ctm영업란대표입력.Checked = False And ctm영업란라인별입력.Checked = False Then
            cfg(PANEL8, 1)
            config.cfgFJUNINP17 = 1
        End If
        Dim mTF As Boolean
        mTF = (config.cfgFJUNINP17 >= 3) Or (config.cfg사원수수료입력 >= 1)
        fpS.Columns(f.pos(SACODE, True, True)).Visible = mTF
        SIGN(PANEL9, 2, "", True, False, True)
        Call GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' Turning this on stores 1 and the current mSa. Turning it off resets both PANEL13 and PANEL14
    ''' to 0.
    ''' </summary>
    Private Sub ctm영업란고정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm영업란고정.Click
        ctm영업란고정.Checked = Not ctm영업란고정.Checked
        If ctm영업란고정.Checked Then
            cfg(PANEL13, 1)
            config.cfg영업란고정 = 1
            cfg(PANEL14, mSa)
            config.cfg영업고정코드 = mSa
        Else
            cfg(PANEL13, 0)
            config.cfg영업란고정 = 0
            cfg(PANEL14, 0)
            config.cfg영업고정코드 = 0
        End If

    End Sub

    ''' <summary>
    ''' Switches cfgFITEMCODE between item_code.itemJung and item_code.item. fp_KeyUp reads this
    ''' item's checked state to decide whether Enter on INSA jumps to SPEC.
    ''' </summary>
    Private Sub ctm규격검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm규격검색.Click
        If isFormLoad = False Then Exit Sub
        ctm규격검색.Checked = Not ctm규격검색.Checked
        If ctm규격검색.Checked = True Then
            cfg(PANEL15, item_code.itemJung)
            config.cfgFITEMCODE = item_code.itemJung
        Else
            cfg(PANEL15, item_code.item)
            config.cfgFITEMCODE = item_code.item
        End If
        Call Lock쉬트(-1, -1, f.pos(SPEC, True, True))
        Call GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' Checking the item clears PANEL16. Unchecking it stores "X" in PANEL16 and the active row's
    ''' SUYANG value in PANEL1, then shows that value in the menu text.
    ''' </summary>
    Private Sub ctm수량입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm수량입력.Click
        If isFormLoad = False Then Exit Sub
        ctm수량입력.Checked = Not ctm수량입력.Checked
        If ctm수량입력.Checked = True Then
            cfg(PANEL16, "")
            ctm수량입력.Text = "수량입력(&Q)"
        Else
            ' If the active row has no quantity, the item stays unchecked but neither PANEL16 nor
            ' PANEL1 is written.
            If fpS.Cells(fpS.ActiveRow.Index, f.pos(SUYANG, True, True)).Value Is Nothing Then
            Else
                cfg(PANEL16, "X")
                cfg(PANEL1, fpS.Cells(fpS.ActiveRow.Index, f.pos(SUYANG, True, True)).Value)
                ctm수량입력.Text = "수량입력(0" + CStr(cfg숫자(PANEL1, "", ""))
            End If
        End If
        ' The relock starts at the EIUP column so cell locking follows the new quantity setting.
        Call Lock쉬트(-1, -1, f.pos(EIUP, True, True))
        Call GoNextRow(True, True)
    End Sub

End Class
