Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

#Region "주차이동"

	Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
		Dim ss As Integer
		Dim msgg As Exception
		' DayOfWeek counts from Sunday as 0, so subtracting it lands on this week's Sunday. For
		' example, a Wednesday gives ss=3, and going back 3+7=10 days gives the previous Sunday.
		ss = dt1.Value.DayOfWeek
		Try
			dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * ss - 7), False, 0))
			' The end date is derived from the new start date, so the range is always Sunday
			' through Saturday.
			dt2.Value = dt1.Value.AddDays(6)
		Catch msgg
		End Try
	End Sub
	Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
		Dim msgg As Exception
		Try
			' Moves back one day and collapses the range to that single day.
			dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
			dt2.Value = dt1.Value
		Catch msgg
		End Try
	End Sub
	Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
		Dim ss As Integer
		' Uses config.x가상시계 rather than dt1, so "this week" follows that clock regardless of the
		' current range.
		ss = config.x가상시계.DayOfWeek
		Try
			dt1.Value = CTOD(DTOC(config.x가상시계.AddDays(-1 * ss), False, 0))
			dt2.Value = CTOD(DTOC(config.x가상시계.AddDays(6 - ss), False, 0))
		Catch msgg As Exception
		End Try

	End Sub
	Private Sub 금년설정(ByVal sender As Object, ByVal e As System.EventArgs)
		Try
			' Builds the range from the first four characters of the formatted clock date, followed
			' by "-01-01" for the start and "-12-31" for the end.
			dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계.AddYears(0), False, 0), 4) & ("-01-01"))
			dt2.Value = CTOD(drLEFT(DTOC(config.x가상시계.AddYears(0), False, 0), 4) & ("-12-31"))
		Catch msgg As Exception
		End Try
	End Sub

	Private Sub 전년설정(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim Msgg As Exception
		Try
			dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & ("-01-01"))
			' Reads dt1 after the line above has already moved it back a year, so both dates use
			' that earlier year. Swapping the two lines would break this.
			dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & ("-12-31"))
		Catch Msgg

		End Try
	End Sub

#End Region

#Region "조회"
	Private Sub btDB검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btDB검색.Click
		' When 권한체크 returns True, the search stops before zug(True) runs.
		If 권한체크(권한SUB.주요거래처설정) = True Then Exit Sub
		' Every exit path below calls zug(False) to balance this call.
		zug(True)

		' Credit-source mode requires lb여신아이디 to be filled and runs LoadCardList; card-company mode
		' requires cb카드명 and runs zvg.
		If rb여신.Checked = True Then
			If lb여신아이디.Text = "" Then
				MsgBox("여신사를 선택해 주십시요.")
				Call zun()
				zug(False) : Exit Sub
			End If

			LoadCardList()
		Else
			If cb카드명.Text = "" Then
				MsgBox("카드사를 선택해 주십시요.")
				Call zun()
				zug(False) : Exit Sub
			End If

			zvg()
		End If


		zug(False)

	End Sub


#End Region

	Private Sub btn회사변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn회사변경.Click
		Dim ttt As 기초정보등록_회사선택
		If 권한체크(권한SUB.회사선택) = True Then Exit Sub
		ttt = New 기초정보등록_회사선택
		ttt.ShowDialog()

		If ttt.isSaved Then
			' Clears the grid and every total label so figures from the previous company are not
			' left on screen.
			fpS.RowCount = 0

			Me.lb조회일시.Text = ""
			Me.lb안내.Text = ""

			lb총금액.Text = ""
			lb총_건수.Text = ""
			lb총매입금액.Text = ""
			lb총매입_건수.Text = ""

			lb총취소금액.Text = ""
			lb총취소_건수.Text = ""
			lb총가수금.Text = ""
			lb총가수금_건수.Text = ""

			lb총건수.Text = ""

			' A key of 1 is handed to zue; any other key is stored in zry and zrz and shown in
			' lb회사정보.
			If ttt.send사업자번호Autokey = 1 Then
				zue()
			Else
				zry = ttt.send사업자번호Autokey
				zrz = ttt.send사업자번호

				lb회사정보.Text = ttt.send상호 & "    " & ttt.send사업자번호
			End If

			' Runs in both branches, after the company fields have been set.
			zuj()
			zuk()
			If rb카드사.Checked = True Then
				lb카드내역안내.Visible = True
				lb카드내역안내.Text = "카드사 내역입니다."
			Else
				lb카드내역안내.Visible = True
				lb카드내역안내.Text = "여신사 내역입니다."
			End If
		End If
		ttt.Dispose()

	End Sub

End Class
