Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True by fp_EditChange and fp_ComboSelChange whenever a row's contents or category change; neither handler
    ''' here resets it.
    ''' </summary>
    Private m변경됨 As Boolean
    ''' <summary>
    ''' Holds the cell text read back at the end of fp_ComboSelChange, after the row was either reloaded or
    ''' restored.
    ''' </summary>
    Private wms As String
    ''' <summary>
    ''' The category number last applied by fp_ComboSelChange, taken after any remapping to 3.
    ''' </summary>
    Private wmt As Integer

    ''' <summary>
    ''' Runs on each change in a grid editor. F줄번호 maps the active grid row to a record index. Even
    ''' grid rows (mChk1 True) are addressed through f and L1, and odd rows through f2 and L2, the
    ''' same split that F셀이탈처리 uses.
    ''' </summary>
    Private Sub fp_EditChange(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
		If VBECryptedString.StringTable.Check(9860) Then Exit Sub
        Dim mC2, mfk, mG As Integer, mChk1 As Boolean
        Dim mV2 As String
        Dim mI As Integer
        ' Any exception is swallowed, so a failed lookup leaves the edit exactly as typed.
        Try
            mfk = F줄번호(fpS.ActiveRowIndex)
            mC2 = fpS.ActiveColumnIndex
            ' A positive value here marks the record as already holding data, so any edit stamps a
            ' fixed text into the row and sets m변경됨.
            mG = fpS.Cells.Item(L1(mfk), f.pos(VBECryptedString.StringTable.Decrypt(1854396), True, True)).Value
            mI = fpS.ActiveRowIndex
            mChk1 = BooIF(drMOD(mI, 2) = 0, True, False)
            '// has data
            If mG > 0 Then
                fpS.Cells.Item(L1(mfk), f.pos(VBECryptedString.StringTable.Decrypt(1854408), True, True)).Text = VBECryptedString.StringTable.Decrypt(1854420)
                Me.m변경됨 = True
            End If
            ' Even rows need nothing more; the text test below applies only to the four listed
            ' columns of an odd row.
            If mChk1 Then
            Else
                Select Case fpS.ActiveColumnIndex
                    Case f2.pos(VBECryptedString.StringTable.Decrypt(1854432), True, True), f2.pos(VBECryptedString.StringTable.Decrypt(1854440), True, True), f2.pos(VBECryptedString.StringTable.Decrypt(1854448), True, True), f2.pos(VBECryptedString.StringTable.Decrypt(1854456), True, True)
                        ' The current cell text is tested with drAT for two strings. When either
                        ' gives a positive result, five keystroke sequences are sent one after
                        ' another, and their order matters.
                        mV2 = fpS.Cells.Item(L2(mfk), mC2).Text
                        '    FL = 계정, 금액, 부가세, 합계, 거래처, 거래처, 적요
                        If drAT(VBECryptedString.StringTable.Decrypt(1854466), mV2, False) > 0 _
                            OrElse drAT(VBECryptedString.StringTable.Decrypt(1854472), mV2, False) > 0 Then
                            SendKey(VBECryptedString.StringTable.Decrypt(1854478))
                            SendKey(VBECryptedString.StringTable.Decrypt(1854490))
                            SendKey(VBECryptedString.StringTable.Decrypt(1854496))
                            SendKey(VBECryptedString.StringTable.Decrypt(1854502))
                            SendKey(VBECryptedString.StringTable.Decrypt(1854508))
                        End If
                End Select
            End If
        Catch ex As Exception
        End Try
	End Sub

	''' <summary>
	''' Runs when a category combo selection changes. The row's previous text (mO1) and value (mV)
	''' are captured first, so every rejection path can write them back.
	''' </summary>
	Private Sub fp_ComboSelChange(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ComboSelChange
		If Not VBECryptedString.StringTable.Check(9864) Then Exit Sub
		Dim mR2, mV As Integer
		Dim mC2 As Decimal
		Dim mSu, m계정 As Integer, mO1 As String
		Dim mOSu As Decimal
		mR2 = fpS.ActiveRowIndex '스프레드 활성 Row
		mR2 = F줄번호(mR2)
		mO1 = fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854514), True, True)).Text
		mV = fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854522), True, True)).Value

		mOSu = fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854534), True, True)).Value
		mC2 = fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854544), True, True)).Value '(구분 콤보)
		' SelectedIndex is 0-based, so the first entry gives mSu = 1. ASCAN returns the position
		' of mSu in aInWorkKind, or -1 when it is absent.
		mSu = CType(b.EditingControl, FarPoint.Win.FpCombo).SelectedIndex + 1
		m계정 = ASCAN(aInWorkKind, mSu)
		'// PassageWord Function
		Select Case m계정 + 1 ' PassageWord 진입전 계정처리를 ***
			' m계정 + 1 turns the position into a 1-based case. Position 4 becomes case 5 and is
			' checked with ChkPass level 5. A value that is not found (-1) becomes 0 and skips
			' every password check.
			Case 1 To 20
				If Not ChkPass(VBECryptedString.StringTable.Decrypt(1854554), m계정 + 1, "") Then
					MsgBox(VBECryptedString.StringTable.Decrypt(1854562))
					MsgBox(VBECryptedString.StringTable.Decrypt(1854598))
					' Writing back the saved text and value undoes the selection before leaving.
					fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854634), True, True)).Text = mO1
					fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854642), True, True)).Text = CStr(mV)
					Exit Sub
				End If
			' Position 20 is checked with ChkPass level 16, and positions 21 and 22 with level 3.
			Case 21
				If Not ChkPass(VBECryptedString.StringTable.Decrypt(1854654), 16, "") Then
					MsgBox(VBECryptedString.StringTable.Decrypt(1854662))
					MsgBox(VBECryptedString.StringTable.Decrypt(1854698))
					fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854734), True, True)).Text = mO1
					fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854742), True, True)).Text = CStr(mV)
					Exit Sub
				End If
			Case 22, 23
				If Not ChkPass(VBECryptedString.StringTable.Decrypt(1854754), 3, "") Then
					MsgBox(VBECryptedString.StringTable.Decrypt(1854762))
					MsgBox(VBECryptedString.StringTable.Decrypt(1854798))
					fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854834), True, True)).Text = mO1
					fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1854842), True, True)).Text = CStr(mV)
					Exit Sub
				End If
		End Select
		'---------------------------------------------------------------------------------
		If config.MAINWORK = VBECryptedString.StringTable.Decrypt(1854854) Then
			' In this mode, categories 13 and 15 upward are replaced by 3 after two warnings; for
			' example, 16 becomes 3. As a result, the 15/16/20 warning below can never fire in
			' this mode.
			If mSu = 13 Or mSu >= 15 Then
				MsgBox(VBECryptedString.StringTable.Decrypt(1854860), MsgBoxStyle.Critical, VBECryptedString.StringTable.Decrypt(1854906))
				MsgBox(VBECryptedString.StringTable.Decrypt(1854922), MsgBoxStyle.Critical, VBECryptedString.StringTable.Decrypt(1854968))
				mSu = 3
			End If
		ElseIf config.MAINWORK = VBECryptedString.StringTable.Decrypt(1854984) Then
			'// 1.진료비수입 2.부대수입 3.건진수입 4.기타수입 5.위탁검사입고(제품) 6.후원금수입(현물)
			'// 16.z매출 19.이월총계정원장(외부) 22.B적요 23.B계약금수입(초음파) 28.계약금수입(인도료) 31.z계약금수입(네트워크)
			If ASCAN({19, 22, 23, 28, 31}, mSu) > -1 Then
				' In the other mode, only the five listed categories are replaced by 3.
				MsgBox(VBECryptedString.StringTable.Decrypt(1854990), MsgBoxStyle.Critical, VBECryptedString.StringTable.Decrypt(1855056))
				MsgBox(VBECryptedString.StringTable.Decrypt(1855072), MsgBoxStyle.Critical, VBECryptedString.StringTable.Decrypt(1855138))
				mSu = 3
			End If
		End If

		'//-------------------------------------------------------------------------------------
		If ASCAN({15, 16, 20}, mSu) > -1 Then '// 1.진료비수입 2.부대수입 3.건진수입 4.기타수입 5.위탁검사입고(제품) 6.후원금수입(현물)
			'// 15.a매출  16.z매출 19.이월총계정원장(외부) 20.매출채권 22.B적요 23.B계약금수입(초음파) 28.계약금수입(인도료)
			'// 29.A수정분(-)(할인할증) 30.A수정분(할인) 31.z계약금수입(네트워크)
			MsgBox(VBECryptedString.StringTable.Decrypt(1855154), MsgBoxStyle.Critical, VBECryptedString.StringTable.Decrypt(1855400))
			' Both warnings are shown, but mSu is left unchanged, unlike the remaps above.
			MsgBox(VBECryptedString.StringTable.Decrypt(1855428), MsgBoxStyle.Critical, VBECryptedString.StringTable.Decrypt(1855674))
		End If
		' A move to a category for which isACC holds, from an m계정 for which it does not, asks for
		' confirmation only when mOSu or mC2 is nonzero. Answering No on the second dialog
		' restores the row and stops.
		If isACC(mSu) And Not isACC(m계정) Then
			If mOSu <> 0 Or mC2 <> 0 Then
				If True OrElse MsgBox(VBECryptedString.StringTable.Decrypt(1855702), MsgBoxStyle.YesNo,
					   VBECryptedString.StringTable.Decrypt(1855736)) = MsgBoxResult.No Then
					If MsgBox(VBECryptedString.StringTable.Decrypt(1855754), MsgBoxStyle.YesNo,
						   VBECryptedString.StringTable.Decrypt(1855788)) = MsgBoxResult.No Then
						fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1855806), True, True)).Text = mO1
						fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1855814), True, True)).Text = CStr(mV)
						Exit Sub
					Else
					End If
				End If
			End If
		End If
		'// A계정(대체) >> 금전차입금 등 (예수금수입 제외)
		If isACC(m계정) And Not isACC(mSu) Then
			' The reverse move, from an isACC m계정 to a non-isACC category, asks in the same way
			' when either amount is nonzero.
			If mOSu <> 0 Or mC2 <> 0 Then
				If True OrElse MsgBox(VBECryptedString.StringTable.Decrypt(1855826), MsgBoxStyle.YesNo,
					   VBECryptedString.StringTable.Decrypt(1855860)) = MsgBoxResult.No Then
					If MsgBox(VBECryptedString.StringTable.Decrypt(1855878), MsgBoxStyle.YesNo,
						   VBECryptedString.StringTable.Decrypt(1855912)) = MsgBoxResult.No Then
						fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1855930), True, True)).Text = mO1
						fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1855938), True, True)).Text = CStr(mV)
						Exit Sub
					End If
				End If
			End If
			' Once accepted, the row is reset: two odd-row cells are emptied, the even-row pair is
			' set to 1 and 0, and two more odd-row cells are set to text 1 and 0.
			fpS.Cells.Item(L2(mR2), f2.pos(VBECryptedString.StringTable.Decrypt(1855950), True, True)).Text = ""
			fpS.Cells.Item(L2(mR2), f2.pos(VBECryptedString.StringTable.Decrypt(1855958), True, True)).Text = ""
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1855966), True, True)).Value = 1
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1855974), True, True)).Value = 0
			fpS.Cells.Item(L2(mR2), f2.pos(VBECryptedString.StringTable.Decrypt(1855988), True, True)).Text = CStr(1)
			fpS.Cells.Item(L2(mR2), f2.pos(VBECryptedString.StringTable.Decrypt(1855996), True, True)).Text = CStr(0)
		End If

		' A row whose two amounts are both zero, switched between two different isACC categories,
		' has two odd-row cells cleared and two even-row values zeroed without any question.
		If mOSu = 0 And mC2 = 0 And mSu <> m계정 And isACC(m계정) And isACC(mSu) Then '// 1과 2 외는 미등록필수인 경우
			fpS.Cells.Item(L2(mR2), f2.pos(VBECryptedString.StringTable.Decrypt(1856004), True, True)).Text = ""
			fpS.Cells.Item(L2(mR2), f2.pos(VBECryptedString.StringTable.Decrypt(1856012), True, True)).Text = ""
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856020), True, True)).Value = 0
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856028), True, True)).Value = 0
		End If
		'// 발행번호
		If (mSu = 10 Or mSu = 15) And (mCustKey = VBECryptedString.StringTable.Decrypt(1856042) Or mCustKey = VBECryptedString.StringTable.Decrypt(1856048)) Then
			' For categories 10 and 15 under the two listed customer keys, the selection is
			' discarded by writing back the saved text and value.
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856062), True, True)).Text = mO1
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856070), True, True)).Text = CStr(mV)
		Else
			' Otherwise the row is marked as changed and stamped with a fixed text and the new
			' category. It is then reloaded through wno for the single record mR2 and redrawn by
			' F행계산.
			Me.m변경됨 = True
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856082), True, True)).Text = VBECryptedString.StringTable.Decrypt(1856094)
			fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856114), True, True)).Value = mSu

			' The connection lives only for the wno call, and wno receives it already open.
			Dim cn As New OleDbConnection(config.ConnStr)
			Try
				cn.Open()
				wno(cn, mR2, mR2, False)
			Finally
				cn.Close()
			End Try

			F행계산(mR2, True)
		End If
		' Every path that reaches this point records wms and wmt and runs F줄이동 on mR2, including
		' the path that restored the old values.
		Me.wms = fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856126), True, True)).Text

		wmt = mSu
		F줄이동(mR2)
	End Sub

	''' <summary>
	''' Dispatches follow-up work for record a after leaving column b. When c is True, the f layout
	''' and the L1 row are used; when False, the f2 layout and the L2 row. A listed column calls its
	''' worker only when the checked cell is unlocked, and any other column redraws the row with
	''' F행계산. d is passed through, and both callers here pass False.
	''' </summary>
	Private Sub F셀이탈처리(ByVal a As Integer, ByVal b As Integer, ByVal c As Boolean, _
		Optional ByVal d As Boolean = True)
		If VBECryptedString.StringTable.Check(9868) Then Exit Sub
		If c Then
			Select Case b
				Case f.pos(VBECryptedString.StringTable.Decrypt(1856134), True, True)
					If Not fpS.Cells.Item(L1(a), f.pos(VBECryptedString.StringTable.Decrypt(1856142), True, True)).Locked Then wqf(d, False)
				Case Else
					F행계산(a, True)
			End Select
		Else
			Select Case b
				Case f2.pos(VBECryptedString.StringTable.Decrypt(1856150), True, True)
					If Not fpS.Cells.Item(L2(a), f2.pos(VBECryptedString.StringTable.Decrypt(1856158), True, True)).Locked Then F금액부가세재계산(d)
				Case f2.pos(VBECryptedString.StringTable.Decrypt(1856166), True, True)
					If Not fpS.Cells.Item(L2(a), f2.pos(VBECryptedString.StringTable.Decrypt(1856174), True, True)).Locked Then F재료단가적용(d)
				Case f2.pos(VBECryptedString.StringTable.Decrypt(1856182), True, True)
					If Not fpS.Cells.Item(L2(a), f2.pos(VBECryptedString.StringTable.Decrypt(1856190), True, True)).Locked Then wqd(d)
				Case f2.pos(VBECryptedString.StringTable.Decrypt(1856198), True, True)
					If Not fpS.Cells.Item(L2(a), f2.pos(VBECryptedString.StringTable.Decrypt(1856208), True, True)).Locked Then F부가세재계산(d)
				Case Else
					F행계산(a, True)
			End Select
		End If
	End Sub

	''' <summary>
	''' b.Column is the column being left. A negative record index from F줄번호 skips everything, and
	''' F현재줄표시(True) and F현재줄표시(False) bracket the dispatch.
	''' </summary>
	Private Sub fp_LeaveCell(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
		Dim mR2 As Integer, mChk1 As Boolean
		mR2 = F줄번호(fpS.ActiveRowIndex)
		If mR2 < 0 Then Exit Sub
		mChk1 = BooIF(drMOD(fpS.ActiveRowIndex, 2) = 0, True, False)
		F현재줄표시(True)
		F셀이탈처리(mR2, b.Column, mChk1, False)
		F현재줄표시(False)
	End Sub

	''' <summary>
	''' When the grid itself loses focus, the active cell gets the same dispatch as LeaveCell, but
	''' without the F현재줄표시 bracket.
	''' </summary>
	Private Sub fp_Leave(ByVal a As System.Object, ByVal b As System.EventArgs) Handles fp.Leave
		If VBECryptedString.StringTable.Check(9872) Then Exit Sub
		Dim mR2, mV, mC2 As Integer, mChk1 As Boolean
		mR2 = F줄번호(fpS.ActiveRowIndex)
		If mR2 < 0 Then Exit Sub
		mC2 = fpS.ActiveColumnIndex  'col
		mV = fpS.Cells.Item(L1(mR2), f.pos(VBECryptedString.StringTable.Decrypt(1856218), True, True)).Value
		mChk1 = BooIF(drMOD(fpS.ActiveRowIndex, 2) = 0, True, False)
		F셀이탈처리(mR2, mC2, mChk1, False)
	End Sub

	''' <summary>
	''' Clicks only control edit mode. Nothing happens while bt저장 is disabled, and a click on a row
	''' header or on the one listed column switches edit mode off.
	''' </summary>
	Private Sub fp_CellClick(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
		If VBECryptedString.StringTable.Check(9876) Then Exit Sub
		Dim mR2, mC2, m계정, m구분 As Integer, mChk1 As Boolean
		mC2 = fpS.ActiveColumnIndex  'col
		mR2 = fpS.ActiveRowIndex
		mChk1 = BooIF(drMOD(mR2, 2) = 0, True, False)
		m계정 = F줄번호(mR2)
		m구분 = fpS.Cells.Item(L1(m계정), f.pos(VBECryptedString.StringTable.Decrypt(1856230), True, True)).Value
		F현재줄표시(True)
		With fp
			If Not Me.bt저장.Enabled Then Exit Sub
			If b.RowHeader Then
				.EditMode = False
				Exit Sub
			End If
			If b.ColumnHeader Then Exit Sub
			If b.Column = f.pos(VBECryptedString.StringTable.Decrypt(1856242), True, True) Then
				.EditMode = False '// fpPER 제목
				Exit Sub
			End If
		End With
		F현재줄표시(False)
	End Sub

	''' <summary>
	''' Row values are read from the record of the active row, while the even/odd test uses b.Row,
	''' the cell being entered.
	''' </summary>
	Private Sub fp_EnterCell(ByVal a As System.Object, ByVal b As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
		If VBECryptedString.StringTable.Check(9880) Then Exit Sub
		Dim mYk, m적요, m계정, mC2, m구분, mCh5, m적용 As Integer, mChk1 As Boolean
		F현재줄표시(True)
		With fpS
			If Not Me.bt저장.Enabled Then Exit Sub
			mYk = F줄번호(fpS.ActiveRowIndex) '선택된 행
			mC2 = fpS.ActiveColumnIndex 'col
			mChk1 = BooIF(drMOD(b.Row, 2) = 0, True, False)
			'-------------------------------------------------------
			m구분 = fpS.Cells.Item(L1(mYk), f.pos(VBECryptedString.StringTable.Decrypt(1856250), True, True)).Value
			m계정 = fpS.Cells.Item(L1(mYk), f.pos(VBECryptedString.StringTable.Decrypt(1856268), True, True)).Value
			mCh5 = fpS.Cells.Item(L1(mYk), f.pos(VBECryptedString.StringTable.Decrypt(1856280), True, True)).Value
			m적요 = fpS.Cells.Item(L1(mYk), f.pos(VBECryptedString.StringTable.Decrypt(1856292), True, True)).Value
			m적용 = fpS.Cells.Item(L1(mYk), f.pos(VBECryptedString.StringTable.Decrypt(1856304), True, True)).Value
			' Past the listed column, accounts 5 to 10, 12, 29 and 30 get no further handling on
			' entry.
			If mC2 > f.pos(VBECryptedString.StringTable.Decrypt(1856314), True, True) And ASCAN({5, 6, 7, 8, 9, 10, 12, 29, 30}, m계정) > -1 Then
				F현재줄표시(False)
				Exit Sub
			End If
			' When mCh5 and m적요 are both zero, F줄이동 runs on the record and the rest is skipped.
			If mC2 > f.pos(VBECryptedString.StringTable.Decrypt(1856322), True, True) And mCh5 = 0 And m적요 = 0 Then
				F줄이동(mYk)
				F현재줄표시(False)
				Exit Sub
			End If
			'//부가세
			If Not mChk1 And b.Column = f2.pos(VBECryptedString.StringTable.Decrypt(1856330), True, True) _
				  And config.svFBANOL3 = 2 And config.cfgBI_VAT = 1 And m적용 = 0 Then
				' The VAT default applies only when entering the listed f2 column on an odd row,
				' with svFBANOL3 = 2, cfgBI_VAT = 1 and m적용 = 0.
				Dim msgn As Integer = fpS.Cells.Item(L1(mYk), f.pos(VBECryptedString.StringTable.Decrypt(1856340), True, True)).Value '계좌번호
				' The default is written only when cfgFJUN_GUM is not 2, 4 or 5 and msgn is not 2
				' or 3. For example, cfgFJUN_GUM 1 with msgn 1 fills in config.svFBUGA, while msgn
				' 2 leaves the cell untouched.
				If config.cfgFJUN_GUM <> 2 AndAlso config.cfgFJUN_GUM <> 4 AndAlso config.cfgFJUN_GUM <> 5 _
					AndAlso msgn <> 2 AndAlso msgn <> 3 Then
					fpS.Cells.Item(L2(mYk), f2.pos(VBECryptedString.StringTable.Decrypt(1856358), True, True)).Text = config.svFBUGA
				End If
			End If
		End With
		F현재줄표시(False)
	End Sub
End Class
