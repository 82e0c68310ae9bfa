Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class J_CustTeltaDex1906
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds the text most recently copied to the clipboard by a cell click.
	''' </summary>
	Dim s메모 As String
	''' <summary>
	''' Set to the current time on every grid cell click.
	''' </summary>
	Dim dt클릭 As Date

	Dim CfgF설정값 As String
	Dim CfgK설정값 As String
	Dim s설정값 As String
	Dim CfgF은행선택 As String
	Dim CfgK은행선택 As String
	Dim s은행선택 As String
	Dim CfgF예비설정값 As String
	Dim CfgK예비설정값 As String
	Dim s예비설정값 As String
	Dim CfgF출금은행 As String
	Dim CfgK출금은행 As String
	Dim s출금은행설정 As String
	Dim CfgF전액합산 As String
	Dim CfgK전액합산 As String
	Dim b전액합산 As Boolean
	Dim CfgF은행별전표 As String
	Dim CfgK은행별전표 As String
	Dim s은행별전표 As String
	Dim arr은행별전표() As String
	Dim CfgF파일닫힘 As String
	Dim CfgK파일닫힘 As String
	Dim s파일닫힘 As String
	''' <summary>
	''' Scratch buffer that 설정값 reuses in turn for the column layout, bank choice, withdrawal bank
	''' and close setting.
	''' </summary>
	Dim s화면기준 As String
	Dim CfgF자료전송 As String
	Dim CfgK자료전송 As String
	Dim s자료전송 As String
	Dim arr자료전송() As String
	Dim fpUtil As fp유틸
	Dim s출금은행 As String
	Dim sp라벨위치 As String
	Dim s사업장순번 As String
	Dim s회사명 As String
	Dim s전액합산 As String
	Dim s추진사업장코드 As String
	Dim s사용자명 As String
	''' <summary>
	''' Column indices: i전표번호 is read by the cell click handler and i계좌번호 by fp전표번호채번.
	''' </summary>
	Dim i전표번호 As Integer
	Dim i계좌번호 As Integer
	''' <summary>
	''' Cells painted this color are the ones a click passes on to WorkBoard_aaa.
	''' </summary>
	Dim Bcolor전표중복 As System.Drawing.Color

	''' <summary>
	''' Each cfgRead pairs a key with a default (CfgK/CfgF), and a blank result falls back to that
	''' default text.
	''' </summary>
	Sub 설정값()
		s설정값 = cfgRead(CfgK설정값, CfgF설정값, "")
		s은행선택 = cfgRead(CfgK은행선택, CfgF은행선택, "")
		s예비설정값 = cfgRead(CfgK예비설정값, CfgF예비설정값, "")
		s출금은행설정 = cfgRead(CfgK출금은행, CfgF출금은행, "")
		s전액합산 = cfgRead(CfgK전액합산, CfgF전액합산, "")
		s은행별전표 = cfgRead(CfgK은행별전표, CfgF은행별전표, "")
		s자료전송 = cfgRead(CfgK자료전송, CfgF자료전송, "")



		If s설정값.Trim = "" Then s설정값 = CfgF설정값
		If s은행선택.Trim = "" Then s은행선택 = CfgF은행선택
		If s예비설정값.Trim = "" Then s예비설정값 = CfgF예비설정값
		If s출금은행설정.Trim = "" Then s출금은행설정 = CfgF출금은행
		If s전액합산.Trim = "" Then s전액합산 = CfgF전액합산
		If s은행별전표.Trim = "" Then s은행별전표 = CfgF은행별전표
		If s자료전송.Trim = "" Then s자료전송 = CfgF자료전송


		' Positions 1, 5, 9 and 14 of the setting string, four or five characters each, are passed
		' as numbers to F폼조정_독립.
		F폼조정_독립(Me, drVAL(SUBS(s설정값, 9, 5), True), drVAL(SUBS(s설정값, 14, 5), True), drVAL(SUBS(s설정값, 5, 4), True), drVAL(SUBS(s설정값, 1, 4), True), False)



		' Everything from position 19 on holds the saved column widths, three characters per
		' column.
		s화면기준 = SUBS(s설정값, 19, 10000000)
		If s화면기준.Trim.Length = 0 Then s화면기준 = SUBS(CfgF설정값, 19, 10000000)


		Dim i As Integer
		For i = 0 To fpS.Columns.Count - 1
			' Column i reads three characters starting at i*3+1; for example, column 2 reads
			' SUBS(s화면기준, 7, 3).
			Dim n As Integer = drVAL(SUBS(s화면기준, i * 3 + 1, 3), True)

			' A width that reads as zero or less, including a missing entry, becomes 30.
			fpS.Columns(i).Width = IIf(n <= 0, 30, n)
		Next

		''추가설정값
		Dim s추가설정값 As String

		' Text after the last column's three-character slot is taken here.
		s추가설정값 = SUBS(s화면기준, fpS.Columns.Count * 3 + 1, 10000000)


		s화면기준 = s은행선택
		Try
			' The first three characters give the bank combo index; an index that does not exist
			' falls back to the first item.
			cb은행명.SelectedIndex = drVAL(SUBS(s화면기준, 1, 3), True)
		Catch ex As Exception
			cb은행명.SelectedIndex = 0
		End Try

		' The withdrawal bank and label printer location are loaded only when x사원고정 is 0 and
		' setting S1010 is not 1.
		If x사원고정 = 0 And cfg숫자("St00", "S1010", "") <> 1 Then
			s화면기준 = s출금은행설정
			Dim nNo As Integer = drVAL(s화면기준, True)
			Try
				If drVAL(s화면기준, True) > 0 Then
					sp라벨위치 = SaRead(CD라벨프린터, CInt(drVAL(s화면기준, True)), False)
					s출금은행 = drVAL(s화면기준, True)
				Else
					sp라벨위치 = ""
					s출금은행 = 0
				End If
			Catch ex As Exception
				sp라벨위치 = ""
				s출금은행 = 0
			End Try
		End If



		arr은행별전표 = drSPLIT(s은행별전표, "#", 5, 1000)


		Dim arrT() As String
		Try
			' The value has the form "[전액합산=period"; the word after "=" selects how far back the
			' start date goes.
			If s전액합산.Contains("[전액합산=") Then
				b전액합산 = True

				arrT = drSPLIT(s전액합산, "=", 2, 1000)

				s전액합산 = arrT(1)

				If s전액합산 = "금일" Then
					' Only "금일" uses Today(); the other periods count back from x가상시계, and any
					' unmatched word gives one year back.
					s전액합산 = J_DTOC(Today(), True, 0)
				ElseIf s전액합산 = "금주" Then
					s전액합산 = J_DTOC(x가상시계.AddDays(-7), True, 0)
				ElseIf s전액합산 = "금월" Then
					s전액합산 = J_DTOC(x가상시계.AddMonths(-1), True, 0)
				ElseIf s전액합산 = "3개월" Then
					s전액합산 = J_DTOC(x가상시계.AddMonths(-3), True, 0)
				ElseIf s전액합산 = "6개월" Then
					s전액합산 = J_DTOC(x가상시계.AddMonths(-6), True, 0)
				Else '' 1년
					s전액합산 = J_DTOC(x가상시계.AddYears(-1), True, 0)
				End If
			Else
				b전액합산 = False
			End If

		Catch ex As Exception
			' On failure the text reverts to the default, while b전액합산 keeps whatever was set
			' before the error.
			s전액합산 = CfgF전액합산
		End Try


		Try
			s파일닫힘 = cfgRead(CfgK파일닫힘, CfgF파일닫힘, "")
			s화면기준 = cfgRead(CfgK파일닫힘, CfgF파일닫힘, "")
			If s화면기준.Trim = "" Then s화면기준 = CfgF파일닫힘
		Catch ex As Exception
			s화면기준 = CfgF파일닫힘
		End Try

		' Only the exact value "숨김" ticks the hide checkbox; any other value leaves it unchanged.
		If s화면기준 = "숨김" Then chk전표입력숨기기.Checked = True


		arr자료전송 = drSPLIT(s자료전송, "#", 2, 1000)

	End Sub

	''' <summary>
	''' Reads the user, company and 관리 entries from USRUB and makes sure a CDBAN row with Y='2'
	''' exists for the company.
	''' </summary>
	Sub 최초화면설정()
		Dim oAdapter As OleDbDataAdapter
		Dim oBuilder As OleDbCommandBuilder
		Dim oCon As OleDbConnection
		Dim oTable As DataTable
		Dim sSql As String

		Dim O명령 As OleDb.OleDbCommand

		Dim s사용자ID As String
		Dim s관리 As String

		s사용자ID = ""

		oAdapter = New OleDbDataAdapter
		oCon = New OleDbConnection(ConnStr)

		sSql = "SELECT * FROM USRUB"
		oAdapter = New OleDbDataAdapter(sSql, oCon)

		'어댑터와 연결된 Command 개체를 파라메터로 지정

		oBuilder = New OleDbCommandBuilder(oAdapter)
		oTable = New DataTable
		oAdapter.Fill(oTable)

		If oTable.DefaultView.Count > 0 Then
			Dim D As Integer
			For D = 0 To oTable.DefaultView.Count - 1 Step 1
				Dim drv As DataRowView

				drv = oTable.DefaultView.Item(D)

				' The 기능 column tags each row's role; if several rows share a role, the last one
				' read wins.
				If NullToStr(drv("기능")) = "사용자" Then

					s사용자ID = NullToStr(drv("사용자ID"))
					s사용자명 = NullToStr(drv("사용자명"))

				ElseIf NullToStr(drv("기능")) = "회사" Then
					s회사명 = NullToStr(drv("사용자ID"))


					' The stripped name is used both as 추진사업장코드 and as the D3 lookup key below.
					s회사명 = s회사명.Replace("㈜", "")

					s추진사업장코드 = s회사명

				ElseIf NullToStr(drv("기능")) = "관리" Then
					s관리 = NullToStr(drv("관리사원코드"))

				End If
				drv = Nothing
			Next
		End If

		sSql = "SELECT * FROM CDBAN WHERE Y='2' AND D3=?"

		oAdapter = New OleDbDataAdapter(sSql, oCon)
		oAdapter.SelectCommand.Parameters.AddWithValue("?", s회사명 & "")
		oBuilder = New OleDbCommandBuilder(oAdapter)
		oTable = New DataTable
		oAdapter.Fill(oTable)


		' The inserted row stores the company name in D3, the column the query above matches, so a
		' later load finds it and skips the insert.
		If oTable.DefaultView.Count = 0 Then
			' The connection is opened only for the insert; Fill opens and closes it on its own.
			oCon.Open()
			O명령 = oCon.CreateCommand
			O명령.CommandText = "INSERT INTO CDBAN(Y,B,BP,E1,E2,P1,P2,T,D1,D2,D3,D4) VALUES(" _
			 & "'2'," & "'0'," & "'0'," & "'0'," & "'0'," & "'0'," & "'2000/01/01'," & "'0'," & "'0'," & "?,?,?" _
			 & ")"
			' Appending "" makes a variable that was never assigned go in as an empty string.
			O명령.Parameters.AddWithValue("?", s사용자ID & "")
			O명령.Parameters.AddWithValue("?", s회사명 & "")
			O명령.Parameters.AddWithValue("?", s관리 & "")
			O명령.ExecuteNonQuery()
			oCon.Close()
		End If


		s사업장순번 = 1


		lb회사정보.Text = s사용자ID & "/" & SUBS(s회사명, 0, 3) & "." & SUBS(s회사명, 4, 2) & "." & SUBS(s회사명, 6, 5)
	End Sub



	''' <summary>
	''' True shows the busy picture while a load runs; False hides it again.
	''' </summary>
	Sub fpS_화면조정_시디(a As Boolean)

		pb시디.Visible = a
		If a = True Then
			Me.Cursor = Cursors.Arrow
		Else
			Me.Cursor = Cursors.Default
		End If

	End Sub

	''' <summary>
	''' Loads the transaction list: hides the duplicate legend, checks the version gate and bank
	''' choice, then runs fp자료체크 before fp화면설정.
	''' </summary>
	Private Sub bt계좌거래내역_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt계좌거래내역.Click

		lbColor거래처중복.Visible = False
		lb거래처중복.Visible = False


		Dim s마지막버전 As String = ""

		If dt_drconfig.Rows.Count > 0 Then
			Dim dv As DataView = dt_drconfig.DefaultView

			' The configuration row with 관리='100' carries the newest version number in its 한줄
			' column.
			dv.RowFilter = "관리='100'"

			If dv.Count > 0 Then
				s마지막버전 = NullToStr(dv(0)("한줄"))
			End If

			dv = Nothing
		End If


		If s마지막버전 <> "" Then
			' The two versions are compared as strings; a newer one stops the load before any data
			' is read.
			If s마지막버전 > VER_NO_SUB Then
				MsgBox("프로그램이 대폭 수정 개선되었기에" & vbCrLf & "Self업데이트로 갱신해 주세요")
				Exit Sub
			End If
		End If

		Me.Cursor = Cursors.Arrow
		fpS_화면조정_시디(True)

		' Every exit path after the busy picture is shown clears it again.
		If cb은행명.Text = "선택안함" Then
			MsgBox("선택하세요")
			fpS_화면조정_시디(False)
			Exit Sub
		End If

		isErrorExist = False


		fp자료체크()


		fp화면설정()


		' The deposit/withdrawal filter is reset to its first item after each load.
		cb입출금.SelectedIndex = 0

		fpS_화면조정_시디(False)

	End Sub

	Sub fp체크()

		fp화면설정()

		fpS_화면조정_시디(False)

	End Sub


	Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click

		dt1.Value = Today
		dt2.Value = Today

	End Sub

	''' <summary>
	''' The first eight characters of the formatted clock date plus "01" are parsed as the month
	''' start, and ENDDAY gives the month end.
	''' </summary>
	Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click

		Try
			dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
			dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
		Catch ex As Exception
		End Try
	End Sub

	Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
		Try
			' dt1 moves first and dt2 is derived from the new dt1, so the order of these two lines
			' matters.
			dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddMonths(-1), False, 0), 8) & "01")
			dt2.Value = CTOD(ENDDAY(DTOC(dt1.Value, False, 0)))
		Catch ex As Exception
		End Try
	End Sub

	Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
		Dim 요일 As Integer

		요일 = dt1.Value.DayOfWeek

		Try
			' DayOfWeek counts Sunday as 0, so going back 요일+7 days lands on the Sunday of the
			' previous week; for example, a Wednesday (3) goes back 10 days.
			dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * 요일 - 7), False, 0))
			dt2.Value = dt1.Value.AddDays(6)
		Catch ex As Exception
		End Try
	End Sub

	Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click

		Try
			dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
			' The range becomes that single day.
			dt2.Value = dt1.Value
		Catch ex As Exception
		End Try

	End Sub

	Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click

		Dim 요일 As Integer

		요일 = x가상시계.DayOfWeek
		Try
			' The range runs from Sunday to Saturday of the week holding x가상시계.
			dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * 요일), False, 0))
			dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - 요일), False, 0))

		Catch ex As Exception
		End Try
	End Sub

	Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs)

		Try
			' The first four characters of the formatted date are joined with "-01-01" and "-12-31" to
			' form the year bounds.
			dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
			dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")

		Catch ex As Exception
		End Try
	End Sub

	Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs)

		Try
			' As in the previous-month button, dt2 relies on dt1 already having moved.
			dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
			dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")

		Catch ex As Exception
		End Try
	End Sub


	Sub fp전표번호채번()
		Dim i As Integer
		Dim n전표번호전, n전표번호후 As Integer
		Dim s전표번호전 As String
		Dim s인터넷전송여부_전, s인터넷전송여부_후 As String
		Dim s은행명_전, s은행명_후 As String
		Dim s계좌번호_전 As String

		s전표번호전 = ""
		s계좌번호_전 = ""
		s인터넷전송여부_전 = ""
		s인터넷전송여부_후 = ""

		' Each row is paired with every later row, and the columns are found by header name
		' through fpUtil.pos.
		For i = 0 To fpS.RowCount - 1
			n전표번호전 = drVAL(fpS.Cells(i, fpUtil.pos("전표번호", True, True)).Text, True)

			s은행명_전 = drLEFT(fpS.Cells(i, fpUtil.pos("은행명", True, True)).Text, 10)
			s계좌번호_전 = drLEFT(fpS.Cells(i, i계좌번호).Text, 10)

			s인터넷전송여부_전 = fpS.Cells(i, fpUtil.pos("전송실패사유", True, True)).Text

			Dim k As Integer
			For k = i + 1 To fpS.RowCount - 1
				n전표번호후 = drVAL(fpS.Cells(k, fpUtil.pos("전표번호", True, True)).Text, True)

				s인터넷전송여부_후 = fpS.Cells(k, fpUtil.pos("전송실패사유", True, True)).Text

				s은행명_후 = drLEFT(fpS.Cells(k, fpUtil.pos("은행명", True, True)).Text, 10)


				If n전표번호전 > 0 AndAlso s인터넷전송여부_전 <> s인터넷전송여부_후 AndAlso s계좌번호_전 <> "" AndAlso s은행명_전 = s은행명_후 AndAlso n전표번호전 = n전표번호후 Then


				End If

			Next
		Next
	End Sub


	''' <summary>
	''' A click copies the cell text, hands a row with a duplicate-colored cell to WorkBoard_aaa,
	''' and in column 0's header toggles the selection of all rows.
	''' </summary>
	Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick

		dt클릭 = Now

		Dim c As Integer
		c = e.Column

		Dim n행 As Integer
		n행 = e.Row


		If fpS.RowCount = 0 Then Exit Sub

		If e.ColumnHeader = False Then
			Try
				Dim s입력값 As String
				s입력값 = fpS.Cells(n행, e.Column).Text

				' Column 0 holds the row checkboxes, so its clicks are never copied.
				If s입력값.Length > 0 And c <> 0 Then
					Clipboard.SetText(s입력값)
					s메모 = s입력값
					lb안내.Text = "복사완료! [" & s입력값
					lb안내.ForeColor = Drawing.Color.Green
				End If
			Catch ex As Exception
			End Try

			' Only rows with a positive slip number in column i전표번호 are checked for the duplicate
			' color.
			If drVAL(fpS.Cells(n행, i전표번호).Text, True) > 0 Then
				Try
					If fpS.Cells(n행, c).BackColor = Bcolor전표중복 Then
						WorkBoard_aaa(n행)
					End If
				Catch ex As Exception
					lb안내.Text = "색삭제 에러 * :" & ex.Message
					lb안내.ForeColor = Drawing.Color.Red
				End Try
			End If
		End If


		' Header cell (1, 0) holds the select-all state; an empty value counts as not selected.
		Dim b그리드전체선택 As Boolean = fpS.ColumnHeader.Cells(1, 0).Value IsNot Nothing AndAlso CBool(fpS.ColumnHeader.Cells(1, 0).Value)

		If e.Column <> 0 Then Exit Sub

		' Clicking the header flips that state and copies it to every row's checkbox in column 0.
		If e.ColumnHeader = True Then
			If b그리드전체선택 = True Then
				fpS.ColumnHeader.Cells(1, 0).Value = False
				Dim i As Integer

				For i = 0 To fpS.RowCount - 1
					fpS.Cells(i, 0).Value = False
				Next
			Else
				fpS.ColumnHeader.Cells(1, 0).Value = True

				Dim i As Integer
				For i = 0 To fpS.RowCount - 1
					fpS.Cells(i, 0).Value = True
				Next
			End If
		End If
	End Sub

End Class
