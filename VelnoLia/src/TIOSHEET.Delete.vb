Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Partial Public Class TIOSHEET
	Inherits System.Windows.Forms.Form

	Private Sub bt지판_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt지판.Click

		Dim Cnn As OleDb.OleDbConnection
		Dim IsSv As Boolean

		Me.Cursor = Cursors.WaitCursor

		IsSv = True

		Dim blRtn As Boolean
		' G_EDIT returns a string array: element 0 is the numeric customer code and element 1 its
		' name; a code of 0 or less leaves mJi at 0 and exits with the text box still open.
		Dim aa() As String = CType(G_EDIT(0, tb지판.Text, True, aodg, False, False), String())
		aodg = True
		If CDbl(aa(0)) > 0 Then
			mJi = CInt(aa(0))
			mJiName = aa(1)
			bt지판.Enabled = False
			tb지판.Visible = False

			lb지판.Visible = True
			tb지판.Text = aa(1)
			lb지판.Text = tb지판.Text
		Else
			mJi = 0
			Me.Cursor = Cursors.Arrow
			Exit Sub
		End If

		' A failed check here only sets IsSv; the popup and remark notice below still run before
		' the reset at the IsSv test.
		If UTIL.ASCAN(New Integer() {20, 26}, InWorkKind) > -1 AndAlso UTIL.ASCAN(config.OUTARR, mJi) < 0 Then
			SIGN("[출고]=> 거래형태가 매출 또는 반품되는 [거래처]가 아닙니다.", 2, "", True, False, True)

			IsSv = False
		End If

		If InWorkKind = 22 AndAlso cfg숫자("사용자지정환경", "공장정보", "") = 1 Then
			Dim kc As New ValraTraPopUp
			kc.p거래처코드 = mJi

			kc.ShowDialog()
		End If

		Cnn = New OleDb.OleDbConnection(config.ConnStr)


		Try
		Cnn.Open()

		Call F거래처비고알림창(Cnn, InWorkKind, mJi, True)


		' Kinds 19 and 22 warn only when the stop setting is 2, kind 23 only when it is 1;
		' answering No cancels the customer choice.
		If cfg숫자("금액설정env", "거래처미수금확인", "") = 1 Then
			Dim cs As Integer

			cs = CInt(DBUtil.GuraeReadFast(Cnn, "거래처.출고정지", mJi, False, False))

			Select Case InWorkKind
				Case 19, 22
					If cs = 2 Then
						If MsgBox("거래처의 출고정지설정이 완벽정지입니다." & vbCrLf & "계속 진행하시겠습니까 ?", vbYesNo, "경고창") = MsgBoxResult.No Then IsSv = False
					End If
				Case 23
					If cs = 1 Then
						If MsgBox("거래처의 출고정지설정이 저장정지입니다." & vbCrLf & "계속 진행하시겠습니까 ?", vbYesNo, "경고창") = MsgBoxResult.No Then IsSv = False
					End If
			End Select
		End If

		' Undoes the customer choice so the user can enter another one.
		If IsSv = False Then
			mJi = 0
			Me.Cursor = Cursors.Arrow
			bt지판.Enabled = True
			tb지판.Visible = True

			lb지판.Visible = False
			tb지판.Focus()
			Me.Cursor = Cursors.Arrow
			Exit Sub
		End If

		'20070716 중복체크 전 거래처 체크
		Call F거래처라벨표시(Cnn)

		blRtn = True
		' With cfgJUNPO_REP = 1, looks for a slip with the same date and number in the table named
		' from DrLeft(mDate, 2); purchase kinds match on mJi, the others on mCust.
		If config.cfgJUNPO_REP = 1 Then
			cmd공용 = Cnn.CreateCommand()

			With cmd공용
				If (InWorkKind = 22) Or (InWorkKind = 23) Or ((InWorkKind = 19) And (config.cfgFJUNINP10 = 2)) Then
					.CommandText = "Select 매입전표번호" & " FROM 전표." & DrLeft(mDate, 2) & " Where 입력날짜 =?" & " and 매입전표번호=" & CStr(mJunNo) & " and 거래처코드=" & CStr(mJi) & " and 반품거래처코드=" & CStr(mJi) & ""
				Else
					.CommandText = "Select 전표번호" & " FROM 전표." & DrLeft(mDate, 2) & " Where 입력날짜 =?" & " and 전표번호=" & CStr(mJunNo) & " and 거래처코드=" & CStr(mCust) & " and 반품거래처코드=" & CStr(mCust) & ""
				End If
				.Parameters.AddWithValue("@입력날짜", mDate)

				' Any result above zero is treated as an existing slip with that number.
				Dim i As Integer = Convert.ToInt32(NullToNum(.ExecuteScalar()))
				If i > 0 Then

					Dim an As Ask중복전표 = New Ask중복전표
					an.lb안내.Text = mJiName & "에서 입력된 전표번호" & CStr(i) & "번의 전표가 이미 존재합니다."
					an.Text = "당해년도" & YEAR4(mDate) & "년의 동일한 전표번호" & CStr(i)

					an.ShowDialog()

					Dim li As Integer = an.nResult
					an.Dispose()
					' 1 goes on to salesperson assignment, 0 and 2 drop the customer, and 3 and 4
					' load the existing slip instead; a value with no Case also goes on.
					Select Case li

						Case 1
						Case 0, 2
							mJi = 0
							Me.Cursor = Cursors.Arrow
							bt지판.Enabled = True
							tb지판.Visible = True

							lb지판.Visible = False
							tb지판.Focus()
							Exit Sub
						Case 3, 4

							UpDownNO.Value = i
							mUpdate = False

							' If F전표보호 fails, the method stops with the connection closed and the
							' customer fields left as chosen.
							If F전표보호(Cnn, False) = False Then Me.Cursor = Cursors.Arrow : Exit Sub

							Cnn.Close()

							If F전표열기(True, False) = False Then cb입력구분_SelectedIndexChanged(New Object, New System.EventArgs)


							F합계줄표시()

							Me.Cursor = Cursors.Arrow
							' Only choice 3 also opens bt입출금_Click, and only while bt입출금 is enabled and
							' the kind is 1, 2, 3, 4, 22 or 23.
							If li = 3 Then
								If bt입출금.Enabled = True Then
									Select Case InWorkKind
										Case 1, 3, 22
											bt입출금_Click(New Object, New System.EventArgs)
										Case 2, 4, 23
											bt입출금_Click(New Object, New System.EventArgs)
									End Select
								End If
							End If

							Exit Sub
					End Select
				End If
			End With
		End If


		' Runs only when cfgFJUNINP17 = 2 and no salesperson is set yet. The order is: the
		' customer's own salesperson, then config.x사원고정, then the salesperson of the linked
		' customer chosen by cfgFGURJI_SA 1 to 5, then the fixed sales code if ctm영업란고정 is
		' checked. Modes 4 and 5 read mCust, not mJi.
		If (config.cfgFJUNINP17 = 2) And (mSa = 0) Then
			mSa = 0

			Dim lngToday As Integer
			lngToday = CInt(DBUtil.GuraeRead("GURAE.사원", mJi, False, False))
			If lngToday > 0 Then
				mSa = lngToday
			Else
				If config.x사원고정 > 0 Then
					mSa = config.x사원고정
				ElseIf (config.cfgFGURJI_SA = 1) AndAlso DBUtil.GuraeRead("GURAE.출고처", mJi, False, False) <> "" Then
					cmd공용 = Cnn.CreateCommand()
					cmd공용.CommandText = "Select 사원번호" & " From GURAE.거래처 Where 거래처코드=?"
					cmd공용.Parameters.AddWithValue("@거래처코드", CStr(DBUtil.GuraeRead("GURAE.출고처", mJi, False, False)))
					mSa = Convert.ToInt32(NullToNum(cmd공용.ExecuteScalar()))
				ElseIf (config.cfgFGURJI_SA = 2) AndAlso DBUtil.GuraeRead("GURAE.입금처", mJi, False, False) <> "" Then
					cmd공용 = Cnn.CreateCommand()
					cmd공용.CommandText = "Select 사원번호" & " From GURAE.거래처 Where 거래처코드=?"
					cmd공용.Parameters.AddWithValue("@거래처코드", CStr(DBUtil.GuraeRead("GURAE.입금처", mJi, False, False)))
					mSa = Convert.ToInt32(NullToNum(cmd공용.ExecuteScalar()))
				ElseIf (config.cfgFGURJI_SA = 3) AndAlso DBUtil.GuraeRead("GURAE.출금처", mJi, False, False) <> "" Then
					cmd공용 = Cnn.CreateCommand()
					cmd공용.CommandText = "Select 사원번호" & " From GURAE.거래처 Where 거래처코드=?"
					cmd공용.Parameters.AddWithValue("@거래처코드", CStr(DBUtil.GuraeRead("GURAE.출금처", mJi, False, False)))
					mSa = Convert.ToInt32(NullToNum(cmd공용.ExecuteScalar()))
				ElseIf (config.cfgFGURJI_SA = 4) AndAlso DBUtil.GuraeRead("GURAE.지판", mCust, False, False) <> "" Then
					cmd공용 = Cnn.CreateCommand()
					cmd공용.CommandText = "Select 사원번호" & " From GURAE.거래처 Where 거래처코드=?"
					cmd공용.Parameters.AddWithValue("@거래처코드", CStr(DBUtil.GuraeRead("GURAE.지판", mCust, False, False)))
					mSa = Convert.ToInt32(NullToNum(cmd공용.ExecuteScalar()))
				ElseIf (config.cfgFGURJI_SA = 5) AndAlso DBUtil.GuraeRead("GURAE.대행사", mCust, False, False) <> "" Then
					cmd공용 = Cnn.CreateCommand()
					cmd공용.CommandText = "Select 사원번호" & " From GURAE.거래처 Where 거래처코드=?"
					cmd공용.Parameters.AddWithValue("@거래처코드", CStr(DBUtil.GuraeRead("GURAE.대행사", mCust, False, False)))
					mSa = Convert.ToInt32(NullToNum(cmd공용.ExecuteScalar()))
				ElseIf ctm영업란고정.Checked Then
					mSa = config.cfg영업고정코드
				End If
			End If

			' When no salesperson is found, EditMode is skipped and focus goes to tb사원, so the
			' slip cannot be entered until one is picked.
			If mSa > 0 Then
				mSaName = CStr(DBUtil.SaRead("거래처.사원번호", mSa, False))
				bt사원.Enabled = False
				tb사원.Visible = False

				lb사원.Visible = True
				tb사원.Text = mSaName
				lb사원.Text = mSaName
			Else
				bt사원.Enabled = True
				tb사원.Visible = True

				lb사원.Visible = False
				tb사원.Focus()
				Me.Cursor = Cursors.Arrow
				Exit Sub
			End If
		End If


		Call EditMode(Cnn, True, blRtn)
		Me.Cursor = Cursors.Arrow
		Finally
			Cnn.Close()
		End Try


		Exit Sub

	End Sub

	Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
		F삭제()
	End Sub

	''' <summary>
	''' is처음부터 deletes rows 0 to the active row whatever the selection; is전체 clears every row;
	''' is잘라내기 or is경고권한창 = False skips the confirmation; p강제삭제줄 of 0 or more adds that row to the
	''' selection.
	''' </summary>
	Public Sub F삭제(Optional ByVal is처음부터 As Boolean = False, Optional ByVal is전체 As Boolean = False, Optional ByVal is잘라내기 As Boolean = False, Optional ByVal is경고권한창 As Boolean = True, Optional ByVal p강제삭제줄 As Integer = -1)

		Dim sr As ArrayList
		Dim B() As Integer
		Dim myRowNo As Integer
		Dim dt() As Object
		myRowNo = fpS.ActiveRowIndex
		Dim aa As Integer
		' Without permission 26, one selected row with 자료형식 above zero blocks the whole deletion.
		If is경고권한창 = True Then
			If config.ChkPass("전표입력", 26, "") = False Then
				For aa = 0 To fpS.RowCount - 1
					If fpS.IsSelected(aa, 0) = True Then
						If fpS.Cells(aa, f.pos("자료형식", True, True)).Value > 0 Then
							SIGN("전표입력창 - [거래처전용자료 삭제권한] 이 없습니다.", 2, "", True, False, True)
							Exit Sub
						End If
					End If
				Next
			End If
		End If
		If p강제삭제줄 > -1 Then
			fpS.AddSelection(p강제삭제줄, 0, 1, 1)
		Else
			' The active row is added when nothing selects it, so a plain delete always removes at
			' least the current row.
			If is전체 = False Then
				If fpS.IsSelected(myRowNo, 0) = False Then
					fpS.AddSelection(myRowNo, 0, 1, 1)
				End If
			End If
		End If

		If is잘라내기 = True Or is경고권한창 = False Then
		Else
			If MsgBox("선택된 행을 삭제하시겠습니까?", vbYesNo, "확인") = MsgBoxResult.No Then Exit Sub
		End If


		Me.Cursor = Cursors.WaitCursor


		ReDim B(-1)

		Dim aa22 As Integer

		Dim bbRow As Integer = 0
		Dim eRow As Integer

		If is처음부터 = True Then
			eRow = myRowNo
		Else
			eRow = fpS.RowCount - 1
		End If


		' dt is one shared buffer; Clone puts a separate array for each row into al되돌리기행, so later
		' rows do not overwrite earlier ones.
		ReDim dt(fpS.ColumnCount - 1)
		al되돌리기행 = New ArrayList
		Dim h As Integer
		Dim aa2 As Integer = bbRow
		Dim aa5 As Integer = eRow
		For h = aa2 To aa5
			If is처음부터 = False Then
				If is전체 = False Then
					If fpS.IsSelected(h, 0) = False Then Continue For
				End If
			End If
			For aa22 = 0 To fpS.ColumnCount - 1
				dt(aa22) = fpS.Cells(F논리행첫줄(h), aa22).Value
			Next
			al되돌리기행.Add(dt.Clone)
			bt되돌리기.Visible = True

		Next
		' Indices are collected from the bottom up, so each RemoveRows leaves the lower rows still
		' to be removed in place. Example: with rows 2 and 5 selected, 5 is removed first;
		' removing 2 first would move row 5 to index 4.
		sr = New ArrayList
		Dim aa21 As Integer = bbRow
		For h = eRow To aa21 Step -1
			If is처음부터 = False Then
				If is전체 = False Then
					If fpS.IsSelected(h, 0) = False Then Continue For
				End If
			End If

			sr.Add(h)

		Next
		Dim aass As Integer
		Dim aa6 As Integer = sr.Count - 1
		For aass = 0 To aa6
			h = sr(aass)
			If fpS.Cells(h, f.pos("ID", True, True)).Value > 0 Then
				aDelete.Add(New Integer() {fpS.Cells(h, f.pos("전표번호", True, True)).Value, fpS.Cells(h, f.pos("전표라인", True, True)).Value, fpS.Cells(h, f.pos("ID", True, True)).Value})
			End If

			If is전체 = False Then
				fpS.RemoveRows(h, 1)
			End If

		Next
		fpS.ClearSelection()

		' In the whole-slip case rows were only queued, so the totals are reset and the grid is
		' emptied in one step.
		If is전체 = True Then
			initSum(False)
			fpS.RowCount = 0
			myRowNo = 0
		End If

		' Keeps at least one input row, added through Row증가 with m라인증가수.
		If (fpS.RowCount = 0) Then Row증가(m라인증가수, True)

		fpS.ClearSelection()

		' Marks the slip as changed and recalculates totals after removing the rows.
		mUpdate = True
		SCR_SUM전체재계산()
		SumDisp(False)

		Me.Cursor = Cursors.Arrow
		F처리후커서이동(myRowNo)
	End Sub


	Public Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
		F저장실행()
	End Sub

	Private Function F저장실행() As Boolean

		' An edited slip must pass F날짜규칙점검 for its date; otherwise the function exits before saving
		' and returns False.
		If mUpdate = True Then
			If F날짜규칙점검(CTOD(mDate)) = False Then
				SIGN("현재선택된 [년도]에서는 수정할 수 없습니다.", 2, "", True, False, True)
				Exit Function
			End If

		End If

		If SaveData(False, False) = True Then

			Dim aa As System.Data.OleDb.OleDbConnection
			Dim bb As Integer


			'저장후처리
			aa = New System.Data.OleDb.OleDbConnection(config.ConnStr)
			aa.Open()
			' The saved slip is reloaded on a new connection; bb is passed in and then used as the
			' number of loaded rows to lock.
			Call F전표읽기(aa, "", bb, -1)


			EditMode(aa, True, False)

			If bb > 0 Then
				' Without permission 26, the saved rows are locked in every column. Example: bb =
				' 3 locks rows 0 to 2, while rows added later stay editable.
				If config.ChkPass("전표입력", 26, "") = False Then
					With fpS
						.Cells(0, 0, bb - 1, .ColumnCount - 1).Locked = True
					End With
				End If
			End If
			F전표합계표시(aa)
			aa.Close()
		End If
		' Runs whether or not SaveData succeeded, so the grid always returns to editing on the
		' next row and the function returns True.
		fp.EditMode = True
		GoNextRow(True, True)

		Return True
	End Function
End Class
